''' <summary>
''' A plain pair of an integer code and a description, with data only and no control behaviour.
''' </summary>
Public Class ComboBox

    Public Property Codigo As Integer
    Public Property Descricao As String

End Class

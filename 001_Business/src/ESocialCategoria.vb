''' <summary>
''' Holds an integer category code, its description and a Grupo text label.
''' </summary>
Public Class ESocialCategoria

    Public Property Codigo As Integer
    Public Property Descricao As String
    Public Property Grupo As String

End Class

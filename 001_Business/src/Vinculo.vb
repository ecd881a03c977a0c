''' <summary>
''' Pairs an integer code and description with a Boolean selection flag.
''' </summary>
Public Class Vinculo

    Public Property Codigo As Integer
    Public Property Descricao As String
    Public Property Selecionado As Boolean

End Class

''' <summary>
''' Pairs an integer code with a text description, unlike the string-coded tables beside it.
''' </summary>
Public Class Tabela7
    Public Property Codigo() As Integer
    Public Property Descricao() As String
End Class

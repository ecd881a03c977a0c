''' <summary>
''' Pairs a movement identifier, held as a string, with its description and type.
''' </summary>
Public Class MovimentoCadastro
    Public Property Movimento As String
    Public Property Descricao As String
    Public Property Tipo As String
End Class

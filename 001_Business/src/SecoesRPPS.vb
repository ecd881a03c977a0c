''' <summary>
''' Maps an entity's CNPJ and text code to an integer Secao with a Status.
''' </summary>
Public Class SecoesRPPS
    Public Property CNPJEntidade As String
    Public Property CodigoNaEntidade As String
    Public Property NomeDaSecao As String
    Public Property Secao As Integer
    Public Property Status As Integer
End Class

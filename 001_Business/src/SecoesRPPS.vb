Public Class SecoesRPPS
    Public Property CNPJEntidade As String
    Public Property CodigoNaEntidade As String
    Public Property NomeDaSecao As String
    Public Property Secao As Integer
End Class

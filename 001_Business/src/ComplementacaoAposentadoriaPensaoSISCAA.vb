''' <summary>
''' Property-only record. DataDemissao and RegraAposentadoriaSisCAA are nullable and stay Nothing
''' when absent, while Exercicio, Codigo and Status are plain Integers defaulting to 0, and PIS,
''' NumeroProcesso and NumeroRegistro are held as strings.
''' </summary>
Public Class ComplementacaoAposentadoriaPensaoSISCAA
    Public Property Exercicio As Integer
    Public Property Elaborador As String
    Public Property Responsavel As String
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property PIS As String
    Public Property DataDemissao As Date?
    Public Property RegraAposentadoriaSisCAA As Integer?
    Public Property NumeroProcesso As String
    Public Property NumeroRegistro As String
    Public Property Observacao As String
    Public Property Status As Integer
End Class

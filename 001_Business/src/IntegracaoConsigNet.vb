''' <summary>
''' Holds one row of values as auto-properties, with no logic. ParcelaAtual and ParcelaTotal are
''' strings rather than numbers. The dates and ValorDescontoCalculo are nullable and can be Nothing,
''' while ValorDescontar is a plain Decimal that defaults to 0.
''' </summary>
Public Class IntegracaoConsigNet
    Public Property ParcelaAtual As String
    Public Property ParcelaTotal As String
    Public Property Matricula As String
    Public Property NOME As String
    Public Property CPF As String
    Public Property DataNascimento As Date?
    Public Property DataAdmissao As Date?
    Public Property DataDemissao As Date?
    Public Property TIPMOVTO As Integer
    Public Property SituacaoFuncional As String
    Public Property PROVIMENTO As String
    Public Property Vinculo As String
    Public Property Unidade As String
    Public Property CodigoEvento As String
    Public Property ValorDescontoCalculo As Decimal?
    Public Property ITEM As Integer
    Public Property ValorDescontar As Decimal
    Public Property NRContrato As String
End Class

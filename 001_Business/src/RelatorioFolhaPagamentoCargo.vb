''' <summary>
''' Holds one row of data for a year, month and CGFUNCAO: a description plus nullable amounts,
''' headcount and percentage, with no logic.
''' </summary>
Public Class RelatorioFolhaPagamentoCargo
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property CGFUNCAO As Integer
    Public Property DescricaoCargo As String
    Public Property liquido As Decimal?
    Public Property vencimento As Decimal?
    Public Property desconto As Decimal?
    Public Property quantidadeFuncionario As Integer?
    Public Property porcentagem As Decimal?
End Class

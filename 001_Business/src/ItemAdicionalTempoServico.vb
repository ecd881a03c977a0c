''' <summary>
''' A plain data holder with no behaviour. The counts are integers while PARCELA is text, and the
''' current period's bounds are nullable so a record can lack them. Unlike
''' ResultadoAdicionalTorrorix, QuantidadeAdicionais here is freely settable.
''' </summary>
Public Class ItemAdicionalTempoServico

    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property DataAdmissao As DateTime
    Public Property CGFUNCAO As Integer
    Public Property Item As Integer
    Public Property DescricaoItem As String
    Public Property MESES_RECEBIDOS As Integer
    Public Property TOTAL_PARCELA As Integer
    Public Property PARCELAS_FALTANTES As Integer
    Public Property PARCELA As String
    Public Property QuantidadeAdicionais As Integer

    Public Property InicioPeriodoAtual As Date?
    Public Property FimPeriodoAtual As Date?
    Public Property ParcelaAtual As Integer
End Class

''' <summary>
''' Utilizada também para atendimento a consulta Lançamento por Banco
''' </summary>
Public Class ConsultaCalculo 'Utilizada no resultado de consulta tb
    Public Property Codigo As String   'Utiizada para codigo da consulta, resultado, identificação
    ''' <summary>
    ''' Digito and Firma default to 0 when not set; the text fields default to Nothing.
    ''' </summary>
    Public Property Digito As Int32
    Public Property Firma As Int32
    Public Property Nome As String
    ''' <summary>
    ''' Hours and amounts are text, not numbers; parse before adding or comparing, since text order
    ''' puts "10,00" before "9,00".
    ''' </summary>
    Public Property Horas As String
    Public Property Vencimento As String
    Public Property Desconto As String
    Public Property Liquido As String
    Public Property Item As String  'Utilizada cálculo definitivo (item de despesa)
    Public Property Descricao As String
    Public Property Valor As String
    Public Property FaixaINSS As String
    Public Property FaixaIRRF As String
    Public Property TIPO As String
    Public Property LETRA As String
    Public Property CODTAB As String    'Utilizado no detalhamento codigo da tabela e digito da tabela
    Public Property CodTabela As String
    Public Property Ocultohollerith As String
    Public Property INCINSS As String
    Public Property INCIRRF As String
    Public Property INCFGTS As String
    Public Property SalarioBase As String
    Public Property IncRPPS As String
    Public Property Rescisao As String
End Class

' Flat record with one property per column: identity, period, bank, account and agreement data,
' plus monetary amounts for a single item. It has no logic, so every consistency rule between its
' fields must be kept by whatever code fills it.
Imports System.ComponentModel.DataAnnotations

Public Class Liquidos
    Public Property Codigo As Integer
    Public Property Digito As Integer
    Public Property IDTipoCalculo As Integer
    Public Property DescricaoTipocalculo As String
    Public Property Nome As String
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property Movimento As Integer
    Public Property VinculoRais As Integer
    ''' <summary>
    ''' Kept as String, so leading zeros in the number survive, unlike in the Integer fields.
    ''' </summary>
    Public Property CPF As String
    ''' <summary>
    ''' Plain Date, not nullable, so an unset value reads as Date.MinValue rather than Nothing.
    ''' </summary>
    Public Property DataNascimento As Date
    Public Property CGFUNCAO As String
    Public Property FUNCDESCR As String
    Public Property SECAO As Integer
    Public Property DescricaoSecao As String
    Public Property PensaoJudicial As String
    Public Property COD_BANCO As String
    Public Property BancoDescricao As String
    Public Property BancoCodigo As Integer
    Public Property BCOPAGTO As String
    Public Property FANTASIA As String
    Public Property Banco As String
    Public Property COD_AGENCIA As String
    Public Property AGENCIA As String
    Public Property NROCONTA As String
    Public Property IDConvenios As Integer
    Public Property NomeConvenio As String
    Public Property VincRais As String
    Public Property TipoConta As String
    Public Property Item As Integer
    ''' <summary>
    ''' Nullable amounts let Nothing mean "no value", which is different from zero, so callers must
    ''' handle Nothing before summing.
    ''' </summary>
    Public Property Valor As Nullable(Of Decimal)
    Public Property Horas As String
    Public Property Vencimento As Nullable(Of Decimal)
    Public Property Desconto As Nullable(Of Decimal)
    ''' <summary>
    ''' Not computed from Vencimento and Desconto here, so it holds whatever the loader sets.
    ''' </summary>
    Public Property Total As Nullable(Of Decimal)
  
End Class

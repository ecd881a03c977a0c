' Carries one log entry: its type, description, company and period keys, the person and machine
' involved, and an optional value and item. It has no behavior, so it works only as a data
' carrier.
Imports System.ComponentModel.DataAnnotations
Public Class Log

    Public Property Tipo As Integer
    Public Property Descricao As String
    Public Property CodEmp As Integer
    Public Property CodFirma As Integer
    Public Property Movimento As String
    Public Property Ano As Int32
    Public Property Mes As Int32
    Public Property Valor As Nullable(Of Decimal)
    ''' <summary>
    ''' Data and Hora are both nullable DateTime values, so either one may be Nothing on its own.
    ''' </summary>
    Public Property Data As Nullable(Of DateTime)
    Public Property Hora As Nullable(Of DateTime)
    Public Property Chapa As Int32
    Public Property Digito As Int32
    Public Property Nome As String
    Public Property NomeMaquina As String
    Public Property Usuario As String
    Public Property TipoCalculo As String
    Public Property CodVendes As Int32
    Public Property ItemDescricao As String
    Public Property HVendes As String
    ''' <summary>
    ''' Nullable like Valor, so an unset amount stays Nothing rather than zero.
    ''' </summary>
    Public Property Valvendes As Nullable(Of Decimal)
End Class

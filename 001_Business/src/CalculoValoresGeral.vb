' Holds a calculation's code, name, type and status with its CalculoValores02 detail rows.
Imports System.ComponentModel.DataAnnotations

Public Class CalculoValoresGeral

    Public Property Codigo As Int32
    Public Property Nome As String
    Public Property TipoCalculo As String
    Public Property Status As String
    ''' <summary>
    ''' Not initialized here, so this stays Nothing until a caller assigns a list.
    ''' </summary>
    Public Property DetalheView As List(Of CalculoValores02)
End Class

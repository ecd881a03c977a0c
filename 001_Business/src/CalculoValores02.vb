''' <summary>
''' Property-only record with no behaviour. Data, Valor, ValorLiquido and ValorAnterior are
''' nullable, so a missing value stays Nothing instead of a default date or zero, and Hora is held
''' as text apart from Data.
''' </summary>
Public Class CalculoValores02
    Public Property Codigo As Integer
    Public Property Data As Date?
    Public Property Hora As String
    Public Property item As Integer
    Public Property ItemDescricao As String
    Public Property Valor As Decimal?
    Public Property ValorLiquido As Decimal?
    Public Property Usuario As String
    Public Property NomeMaquina As String
    Public Property ValorAnterior As Decimal?
    Public Property Status As String
End Class

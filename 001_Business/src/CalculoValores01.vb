''' <summary>
''' Property-only record holding an Integer Codigo and three String fields: Nome, TipoCalculo and
''' Status.
''' </summary>
Public Class CalculoValores01
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property TipoCalculo As String
    Public Property Status As String
End Class

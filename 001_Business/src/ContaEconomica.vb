''' <summary>
''' Holds Codigo, Grau and Nome as settable strings, with no validation or behaviour.
''' </summary>
Public Class ContaEconomica
    Public Property Codigo As String
    Public Property Grau As String
    Public Property Nome As String
End Class

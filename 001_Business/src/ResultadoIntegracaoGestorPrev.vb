''' <summary>
''' Plain data holder with seven settable properties and no logic; the two integer properties are
''' nullable, so either may be Nothing.
''' </summary>
Public Class ResultadoIntegracaoGestorPrev
    Public Property Tipo As String
    Public Property CodigoGestorPrev As Integer?
    Public Property Matricula As Integer?
    Public Property Nome As String
    Public Property CPF As String
    Public Property Situacao As String
    Public Property Observacao As String
End Class

''' <summary>
''' Pairs previous and current band and salary for a code and function; nullable dates and amounts
''' let missing values stay Nothing instead of zero.
''' </summary>
Public Class Progressao
    Public Property Codigo As Integer
    Public Property Funcao As Integer
    Public Property DataProgressao As Date?
    Public Property FaixaAnterior As String
    Public Property FaixaAtual As String
    Public Property SalarioAnterior As Decimal?
    Public Property SalarioAtual As Decimal?
    Public Property DataRegistro As Date?
    Public Property Motivo As String
End Class

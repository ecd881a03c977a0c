''' <summary>
''' A plain data holder with an integer code, year and account, plus four text fields, and no logic
''' or validation.
''' </summary>
Public Class SubElementoDespesa
    Public Property Codigo() As Integer
    Public Property Ano() As Integer
    Public Property NomeCodigo() As String
    Public Property Natureza() As String
    Public Property Sistema() As String
    Public Property Conta() As Integer
    Public Property Funcao() As String
End Class

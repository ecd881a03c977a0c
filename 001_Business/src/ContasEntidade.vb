''' <summary>
''' Holds eight settable string properties, Id through ContaDV, with no methods, so each value is
''' Nothing until assigned.
''' </summary>
Public Class ContasEntidade
    Public Property Id As String
    Public Property Banco As String
    Public Property NomeBanco As String
    Public Property CodBanco As String
    Public Property Agencia As String
    Public Property Operacao As String
    Public Property Conta As String
    Public Property ContaDV As String

End Class

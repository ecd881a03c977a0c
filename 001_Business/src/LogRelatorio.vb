Public Class LogRelatorio
    Public Property Codigo As Integer
    Public Property Status As Integer
    Public Property StatusFuncionario As String
End Class

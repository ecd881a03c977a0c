Public Class SESMT
    Public Property Codigo As Integer
    Public Property Nome As String
End Class

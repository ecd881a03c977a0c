''' <summary>
''' String Codigo and Nome, integer Tipo, string Sexo, no validation.
''' </summary>
Public Class Cid

    Public Property Codigo As String
    Public Property Nome As String
    Public Property Tipo As Integer
    Public Property Sexo As String
End Class

''' <summary>
''' Holds a code, a Digito string, a name and CNH number and category, with a nullable validity
''' date.
''' </summary>
Public Class CNH

    Public Property Codigo As Integer
    Public Property Digito As String
    Public Property Nome As String
    Public Property CNHNumero As String
    Public Property CNHValidade As Nullable(Of Date)
    Public Property CNHCategoria As String

End Class

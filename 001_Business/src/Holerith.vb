''' <summary>
''' A plain data holder made of two Integer and four String auto-properties.
''' </summary>
Public Class Holerith
    Public Property Codigo As Integer
    Public Property Digito As Integer
    Public Property CPF As String
    Public Property Nome As String
    Public Property Mensagem As String
    Public Property SENHA As String
End Class

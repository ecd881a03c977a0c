''' <summary>
''' Holds an exam record: integer code and type, plus name and reason strings.
''' </summary>
Public Class CadastroExame
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property Tipo As Integer
    Public Property Motivo As String
End Class

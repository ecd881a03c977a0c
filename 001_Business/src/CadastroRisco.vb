''' <summary>
''' Holds a risk record: activity code and name, risk code, description and type, plus free-text
''' source, path, harm, measures and notes.
''' </summary>
Public Class CadastroRisco
    Public Property Cod_Atuacao As Integer
    Public Property Atuacao As String
    Public Property Codigo As Integer
    Public Property Descricao As String
    Public Property Tipo As Integer
    Public Property Fonte As String
    Public Property Trajetoria As String
    Public Property Danos As String
    Public Property Medidas As String
    Public Property Obs As String
End Class

''' <summary>
''' Holds an integer code and a text description, with no validation.
''' </summary>
Public Class PrevidenciariaTrabalhador
    Public Property Codigo() As Integer
    Public Property Descricao() As String
End Class

''' <summary>
''' Pairs a text code with a description through plain properties, with no checks.
''' </summary>
Public Class Tabela26
    ' Biênio
    Public Property Codigo() As String
    Public Property Descricao() As String
End Class

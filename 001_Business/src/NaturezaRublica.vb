''' <summary>
''' Holds one entry with an integer code, a name and a description.
''' </summary>
Public Class NaturezaRublica
    Public Property CODIGO As Integer
    Public Property NOME As String
    Public Property DESCRICAO As String
End Class

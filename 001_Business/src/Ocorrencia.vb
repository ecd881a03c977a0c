''' <summary>
''' Pairs a string code with its description as a plain data record.
''' </summary>
Public Class Ocorrencia
    Public Property Codigo As String
    Public Property Descricao As String
End Class

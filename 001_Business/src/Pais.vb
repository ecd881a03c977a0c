''' <summary>
''' Pairs a string code with its description, holding data without any behavior.
''' </summary>
Public Class Pais
    Public Property Codigo As String
    Public Property Descricao As String
End Class

''' <summary>
''' Pairs an integer code with a text description, stored without any checks.
''' </summary>
Public Class RegrasAposentadoria
    Public Property Codigo() As Integer
    Public Property Descricao() As String
End Class

''' <summary>
''' Pairs an integer code with its description text and has no behaviour.
''' </summary>
Public Class Admissao
    Property Codigo As Integer
    Property Descricao As String
End Class

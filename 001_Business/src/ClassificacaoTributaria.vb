''' <summary>
''' Pairs a code with a description; the code is a String, not numeric.
''' </summary>
Public Class ClassificacaoTributaria

    Public Property Codigo As String
    Public Property Descricao As String

End Class

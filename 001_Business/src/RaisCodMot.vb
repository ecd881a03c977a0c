''' <summary>
''' Pairs an integer code with a text description; it carries no logic.
''' </summary>
Public Class RaisCodMot
    Public Property CODIGO As Integer
    Public Property DESCRICAO As String
End Class

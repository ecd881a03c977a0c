''' <summary>
''' Plain data holder that pairs a string Codigo with its Descricao.
''' </summary>
Public Class CarreirasPublicas
    Public Property Codigo As String
    Public Property Descricao As String
End Class

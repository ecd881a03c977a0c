''' <summary>
''' Holds an integer code paired with a text description, with no behaviour.
''' </summary>
Public Class PagamentoGPS
    Public Property Codigo As Integer
    Public Property Descricao As String
End Class

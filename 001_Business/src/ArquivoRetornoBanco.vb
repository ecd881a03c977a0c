''' <summary>
''' Pairs a name with a nullable Decimal payment value, which stays Nothing until set.
''' </summary>
Public Class ArquivoRetornoBanco
    Public Property Nome As String
    Public Property ValorPagamento As Decimal?
End Class

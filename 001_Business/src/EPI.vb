''' <summary>
''' Carries an integer Codigo, a Descricao and four Nullable values that stay Nothing until
''' assigned.
''' </summary>
Public Class EPI
    Public Property Codigo As Integer
    Public Property Descricao As String
    Public Property Certificado As Nullable(Of Integer)
    Public Property ValidadeCertificado As Nullable(Of Date)
    Public Property ValidadeUtilizacao As Nullable(Of Integer)
    Public Property SaldoInicial As Nullable(Of Decimal)
End Class

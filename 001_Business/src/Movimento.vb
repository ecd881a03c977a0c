''' <summary>
''' Holds one movement record as plain data, with most fields, including ID, year and month, kept as
''' strings. Fechamento and Pagamento are nullable dates, left Nothing when absent, while Movimento
''' is a non-nullable integer.
''' </summary>
Public Class Movimento
    Public Property imageEncerrado As Image
    Public Property ID As String
    Public Property Encerrado As String
    Public Property Exercicio As String
    Public Property Ano As String
    Public Property Mes As String
    Public Property bpf As String
    Public Property Descricao As String
    Public Property TipoCalculo As String
    Public Property Fechamento As Nullable(Of Date)
    Public Property Pagamento As Nullable(Of Date)
    Public Property Trabalhadores As String
    Public Property Natureza As String
    Public Property Empenho As String
    Public Property PortalTransparencia As String
    Public Property Movimento As Integer
End Class

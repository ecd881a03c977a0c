''' <summary>
''' Entry for an Ano and Mes with its own ID and an optional IdTomador; Fatura, Retido and
''' SalarioFamilia are held as text rather than numbers.
''' </summary>
Public Class TomadorObraMovimento
    Public Property IdTomador As Integer?
    Public Property ID As Integer
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property Fatura As String
    Public Property Retido As String
    Public Property SalarioFamilia As String
    Public Property DataServico As Date?
    Public Property Descricao As String
End Class

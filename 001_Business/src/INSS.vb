''' <summary>
''' Holds one record of period, code, description and company fields; BaseINSS and ValorINSS are
''' nullable, so a missing amount stays distinct from zero.
''' </summary>
Public Class INSS

    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property Vinculo As Integer
    Public Property Codigo As Integer
    Public Property BaseINSS As Decimal?
    Public Property ValorINSS As Decimal?
    Public Property Descricao As String
    Public Property CNPJ As String
    Public Property RAZAO As String
    Public Property CATEGORIA As Integer
    Public Property IndMV As Integer?
End Class

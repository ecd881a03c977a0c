''' <summary>
''' Holds one EPI usage entry; the code, quantity, Subtituicao date and Chapa are nullable, so each
''' may be left unset.
''' </summary>
Public Class MovimentoUsoEpi
    Public Property CodigoEpi As Nullable(Of Integer)
    Public Property NomeEpi As String
    Public Property Quantidade As Nullable(Of Decimal)
    Public Property Subtituicao As Nullable(Of Date)
    Public Property Chapa As Nullable(Of Integer)
End Class

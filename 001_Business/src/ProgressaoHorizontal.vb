''' <summary>
''' Holds a code, an optional decimal VALOR, and two free-text notes.
''' </summary>
Public Class ProgressaoHorizontal
    Public Property CODIGO As Integer
    Public Property VALOR As Decimal?
    Public Property LeiReferencia As String
    Public Property Observacao As String
End Class

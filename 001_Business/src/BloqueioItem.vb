''' <summary>
''' Holds one row of fields; Quantidade and Parcela are nullable, so unset values stay Nothing
''' rather than zero.
''' </summary>
Public Class BloqueioItem
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property Digito As Integer
    Public Property Item As Integer
    Public Property DescricaoItem As String
    Public Property DESDET As String
    Public Property AntigoCODIVENDES As Integer
    Public Property Quantidade As Integer?
    Public Property Parcela As Integer?

End Class

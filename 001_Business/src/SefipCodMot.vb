''' <summary>
''' Code and description pair whose CODIGO is text, not an integer as in RaisCodMot.
''' </summary>
Public Class SefipCodMot
    Public Property CODIGO As String
    Public Property DESCRICAO As String
End Class

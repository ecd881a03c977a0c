''' <summary>
''' Data holder with no logic; ID, Numero and Ano are strings, and DataVigencia is a non-nullable
''' DateTime that defaults to DateTime.MinValue, unlike the nullable DataPublicacao and Audesp.
''' </summary>
Public Class AtoNormativo
    Public Property ID As String
    Public Property Tipo As String
    Public Property TipoDescricao As String
    Public Property Descricao As String
    Public Property Numero As String
    Public Property Ano As String
    Public Property DataPublicacao As DateTime?
    Public Property DataVigencia As DateTime
    Public Property Audesp As DateTime?
End Class

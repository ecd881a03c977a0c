''' <summary>
''' Pairs a String Codigo with a Descricao, both Nothing until set.
''' </summary>
Public Class ESocialCodMot
    Public Property Codigo As String
    Public Property Descricao As String
End Class

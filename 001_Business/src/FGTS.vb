''' <summary>
''' Pairs a code with a description, both kept as text.
''' </summary>
Public Class FGTS
    Public Property Codigo As String
    Public Property Descricao As String
End Class

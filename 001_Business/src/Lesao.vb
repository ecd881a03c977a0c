''' <summary>
''' Plain code and description pair, both kept as strings.
''' </summary>
Public Class Lesao
    Public Property Codigo As String
    Public Property Descricao As String
End Class

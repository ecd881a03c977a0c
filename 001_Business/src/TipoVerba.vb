''' <summary>
''' Integer code and description with an extra Tipo text classifier.
''' </summary>
Public Class TipoVerba
    Public Property Codigo As Integer
    Public Property Descricao As String
    Public Property Tipo As String
End Class

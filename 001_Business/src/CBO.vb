''' <summary>
''' Plain record with String Codigo, so leading zeros are kept.
''' </summary>
Public Class CBO

    Public Property Codigo As String
    Public Property Descricao As String
    Public Property Tipo As String
End Class

''' <summary>
''' Plain data holder: integer code, description, responsible name and selection flag.
''' </summary>
Public Class RHControle

    Public Property Codigo As Integer
    Public Property Descricao As String
    Public Property Responsavel As String
    Public Property Selecionado As Boolean

End Class

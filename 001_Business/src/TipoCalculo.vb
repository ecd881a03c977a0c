''' <summary>
''' Two String properties, ID and Descricao, with no behavior.
''' </summary>
Public Class TipoCalculo

    Public Property ID As String

    Public Property Descricao As String


End Class

''' <summary>
''' Codigo and Descricao, both strings, with no logic attached.
''' </summary>
Public Class TipoAcidenteeSocial

    Public Property Codigo As String

    Public Property Descricao As String

End Class

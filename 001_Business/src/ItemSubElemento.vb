''' <summary>
''' A data holder carrying TipMovto alongside TipMovtoAnterior, both as strings, with integer Item
''' and SubElemento.
''' </summary>
Public Class ItemSubElemento
    Public Property Item As Int32
    Public Property SubElemento As Int32
    Public Property Descricao As String
    Public Property TipMovto As String
    Public Property TipMovtoAnterior As String
End Class

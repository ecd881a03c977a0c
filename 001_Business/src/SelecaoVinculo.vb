''' <summary>
''' Carries only an integer Codigo, without the shared Selecao key fields.
''' </summary>
Public Class SelecaoVinculo
    Public Property Codigo As Integer
End Class

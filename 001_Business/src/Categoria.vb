''' <summary>
''' Integer Codigo and Descricao pair, with no logic or validation.
''' </summary>
Public Class Categoria

    Public Property Codigo As Integer
    Public Property Descricao As String
End Class

''' <summary>
''' Integer Codigo and Descricao plus an integer TipoCategoria that is unchecked.
''' </summary>
Public Class CategoriaProfissional

    Public Property Codigo As Integer
    Public Property Descricao As String
    Public Property TipoCategoria As Integer
End Class

''' <summary>
''' Plain Codigo and Descricao holder with no behavior attached.
''' </summary>
Public Class Tabela29

    Public Property Codigo As string
    Public Property Descricao As String

End Class

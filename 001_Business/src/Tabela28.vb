''' <summary>
''' Two-string Codigo/Descricao record; both stay Nothing until set.
''' </summary>
Public Class Tabela28

    Public Property Codigo As string
    Public Property Descricao As String

End Class

''' <summary>
''' Holds a Codigo and Descricao string pair, with no validation.
''' </summary>
Public Class Tabela27

    Public Property Codigo As string
    Public Property Descricao As String

End Class

''' <summary>
''' Holds a string code, a description, an observation and an integer CodAtivo value.
''' </summary>
Public Class CodigoTabela

    Public Property Codigo As String
    Public Property Descricao As String
    Public Property Observacao As String
    Public Property CodAtivo As Integer

End Class

''' <summary>
''' Holds a string code, a description and Obs notes, plus an integer Tipo with its DescricaoTipo
''' text.
''' </summary>
Public Class CodigoReceitaDIRF

    Public Property Codigo As String
    Public Property Descricao As String
    Public Property Obs As String
    Public Property Tipo As Integer
    Public Property DescricaoTipo As String

End Class

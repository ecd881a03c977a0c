''' <summary>
''' Pairs a string code with a description as a plain data holder.
''' </summary>
Public Class ParametrizacaoRais
    Public Property Codigo As String
    Public Property Descricao As String
End Class

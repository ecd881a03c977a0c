''' <summary>
''' Holds an integer code and its description, with no other state.
''' </summary>
Public Class SituacaoGeradoraAcidente
    Public Property Codigo As Integer
    Public Property Descricao As String
End Class

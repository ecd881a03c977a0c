''' <summary>
''' Plain property bag for a course record with nullable start and end dates. Horas and Pontos are
''' held as text, not numbers.
''' </summary>
Public Class CadastroCurso
    Public Property Codigo As Integer
    Public Property Digito As Integer
    Public Property Cod As Integer
    Public Property Exercicio As Integer
    Public Property Natureza As String
    Public Property DtIni As Date?
    Public Property DtFim As Date?
    Public Property Horas As String
    Public Property Descricao As String
    Public Property Pontos As String
    Public Property NaturezaDescricao As String
    Public Property NOME As String
End Class

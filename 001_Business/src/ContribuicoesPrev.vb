''' <summary>
''' Carries one monthly contribution record for a person: entity, cargo, year and month,
''' remuneration, patronal and funcional bases and values, administrative fee, additional
''' contribution, and a status code with its text. It has only auto-properties. Every amount is an
''' unparsed string, unset Integer fields read 0, and the nullable dates read Nothing.
''' </summary>
Public Class ContribuicoesPrev
    Public Property Contribuicao As String
    Public Property CNPJEntidade As String
    Public Property CodigoSegurado As Integer
    Public Property Nome As String
    Public Property CodigoCargo As Integer
    Public Property DataPosseCargo As Nullable(Of DateTime)
    Public Property Exercicio As Integer
    Public Property Mes As Integer
    Public Property Origem As String
    Public Property TipoCalculo As String
    Public Property CodigoIndentificador As String
    Public Property Remuneracao As String
    Public Property BasePatronal As String
    Public Property ValorPatronal As String
    Public Property TaxaAdministrativa As String
    Public Property ContribuicaoAdicional As String
    Public Property BaseFuncional As String
    Public Property ValorFuncional As String
    Public Property Status As Integer
    Public Property StatusDescricao As String
    Public Property CPF As String
    Public Property DataNascimento As Nullable(Of DateTime)

End Class

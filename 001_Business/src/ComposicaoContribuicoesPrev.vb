''' <summary>
''' Carries one contribution line per event: entity, person, year and month, event code with
''' description, reference, value and a status code with its text. It holds only auto-properties and
''' no logic. Valor stays an unparsed string, and both dates are nullable, so an absent date is
''' Nothing.
''' </summary>
Public Class ComposicaoContribuicoesPrev
    Public Property ComposicaoContribuicoes As String
    Public Property CNPJEntidade As String
    Public Property Nome As String
    Public Property CodigoVinculo As Integer
    Public Property CodigoCargo As Integer
    Public Property DataPosseCargo As Nullable(Of DateTime)
    Public Property Exercicio As Integer
    Public Property Origem As String
    Public Property TipoCalculo As String
    Public Property CodigoIndentificador As String
    Public Property Mes As Integer
    Public Property Evento As String
    Public Property DescricaoEvento As String
    Public Property Referencia As String
    Public Property Valor As String
    Public Property Status As Integer
    Public Property StatusDescricao As String
    Public Property CPF As String
    Public Property DataNascimento As Nullable(Of DateTime)
    Public Property TipoRubrica As Integer
    Public Property RPPS As Integer
End Class

''' <summary>
''' Plain data holder with no logic: it groups a person's identifiers, link and position codes, a
''' year, month and event entry, and a status code with its description. Amounts stay strings, and
''' absent dates stay Nothing.
''' </summary>
Public Class BaseContribuicaoRPPS

    Public Property BaseContribuicao As String
    Public Property CNPJEntidade As String
    Public Property Nome As String
    Public Property CodigoVinculo As Integer
    Public Property CodigoCargo As Integer
    Public Property DataPosseCargo As Date?

    Public Property Exercicio As Integer
    Public Property Mes As Integer
    Public Property Evento As String
    Public Property DescricaoEvento As String
    Public Property Referencia As String
    Public Property Valor As String

    Public Property Status As Integer
    Public Property StatusDescricao As String

    Public Property CPF As String
    Public Property DataNascimento As Date?
End Class

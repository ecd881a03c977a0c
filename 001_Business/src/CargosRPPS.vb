''' <summary>
''' Property-only record whose fields are mostly strings, including Acumulavel, Especial and
''' JornadaTrabalhoSemanal. RegimeJuridico is a nullable Integer and can be absent, while Status and
''' DedicacaoExclusiva are plain Integers that default to 0, with StatusDescricao as a separate
''' String.
''' </summary>
Public Class CargosRPPS
    Public Property CNPJEntidade As String
    Public Property CodigoCarreiraEntidade As String
    Public Property NomeCarreira As String
    Public Property CodigoCargoEntidade As String
    Public Property NomeCargo As String
    Public Property Acumulavel As String
    Public Property JornadaTrabalhoSemanal As String
    Public Property RegimeJuridico As Integer?
    Public Property Especial As String
    Public Property Cargo As String
    Public Property Status As Integer
    Public Property StatusDescricao As String
    Public Property DedicacaoExclusiva As Integer
End Class

''' <summary>
''' Carries the same properties as Processo plus the suspension fields of ProcessoSuspensao, without
''' imageDelete and DescricaoIndSuspensao. IDProcesso is a String here but an Integer in
''' ProcessoSuspensao, and DataDecisao defaults to Date.MinValue.
''' </summary>
Public Class ProcessoEProcessoSuspencao
    Public Property ID As String
    Public Property TipoProcesso As String
    Public Property NumeroProcesso As String
    Public Property IndAutoria As String
    Public Property IndMateria As String
    Public Property Observacao As String
    Public Property UF As String
    Public Property CodigoMunicipio As String
    Public Property IdVara As String
    Public Property IDProcesso As String
    Public Property IndSuspensao As String
    Public Property IndSuspensaoDescricao As String
    Public Property CodigoSuspensao As String
    Public Property DataDecisao As Date
    Public Property IndDeposito As String

End Class

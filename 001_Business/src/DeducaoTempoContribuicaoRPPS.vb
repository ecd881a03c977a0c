''' <summary>
''' Property-only record. DataFinal is its only non-nullable date, so when unset it holds Date's
''' default instead of Nothing, unlike DataPosseCargo, DataInicio and DataNascimento. Dias is an
''' Integer, while DeducaoTempo and every Tempo field are strings. CodigoTipoDeducao has
''' DescricaoTipoDeducao beside it, and Status has StatusDescricao.
''' </summary>
Public Class DeducaoTempoContribuicaoRPPS
    Public Property CodigoVinculo As Integer
    Public Property CNPJEntidade As String
    Public Property NOME As String
    Public Property CodigoCargo As Integer
    Public Property DataPosseCargo As Date?
    Public Property DataInicio As Date?
    Public Property DataFinal As Date
    Public Property CodigoTipoDeducao As Integer
    Public Property DescricaoTipoDeducao As String
    Public Property CPF As String
    Public Property DataNascimento As Date?
    Public Property DeducaoTempo As String
    Public Property Dias As Integer
    Public Property TipoDeducaoSIPREV As String
    Public Property TempoContribuicaoGeral As String
    Public Property TempoMagisterio As String
    Public Property TempoEspecial As String
    Public Property TempoDeficiencia As String
    Public Property TempoCargo As String
    Public Property TempoServicoPublico As String
    Public Property TempoCarreira As String
    Public Property Status As Integer
    Public Property StatusDescricao As String
End Class

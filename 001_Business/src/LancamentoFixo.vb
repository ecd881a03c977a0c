''' <summary>
''' Holds one fixed entry as plain auto-properties with no logic of its own, so any checking or
''' conversion is left to the code that fills or reads it.
''' </summary>
Public Class LancamentoFixo

    Public Property Funcionario As Integer

    Public Property Codigo As Integer

    Public Property Nome As String

    Public Property Digito As Integer

    Public Property Item As Integer

    Public Property AntigoCODIVENDES As Integer

    Public Property DescricaoItem As String

    ''' <summary>
    ''' Nullable, so a missing start date stays Nothing rather than a default date; DataFinal,
    ''' Limite and DataAto work the same way.
    ''' </summary>
    Public Property DataInicio As Date?

    Public Property DataFinal As Date?

    Public Property Limite As Date?

    Public Property Tipo As String
    Public Property Classe As String

    Public Property DecimoTerceiro As String

    ''' <summary>
    ''' Kept as text, unlike the Decimal Valor of LancamentoMensal, so callers must parse it before
    ''' using it in arithmetic.
    ''' </summary>
    Public Property Valor As String


    Public Property Movimento As Integer

    Public Property Pensao As Integer?

    Public Property NomePencionista As String

    Public Property DigPensao As Integer

    Public Property CodigoPensao As Integer?

    Public Property DescricaoPencao As String

    Public Property DigitoPensao As Integer?

    Public Property Quantidade As Decimal?

    Public Property Parcelas As Decimal?

    Public Property Observacao As String

    Public Property CodigoDependente As Integer?

    Public Property TipoAto As Integer

    Public Property NroAto As String

    Public Property AnoAto As Integer

    Public Property DataAto As Date?
    Public Property Secao As Integer?

    Public Property ReferenciaItem As String

    Public Property ContratoConsignado As String
    Public Property Percentual13 As String

End Class

''' <summary>
''' Holds one record of payroll-related values as public auto-properties, with no logic of its own,
''' so whatever fills it sets every value and nothing here checks or derives any of them. Properties
''' declared with ? or Nullable start as Nothing, so an unset value differs from zero. Plain Integer
''' and Decimal properties start at 0, so an unset value looks like zero.
''' </summary>
Public Class Valores
    Public Property Funcionario As Int32?
    ''' <summary>
    ''' Unlike the nullable Funcionario, Codigo reads 0 when never assigned.
    ''' </summary>
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property CPF As String
    Public Property Digito As Int32?
    Public Property Secao As Int32?
    Public Property DescricaoSecao As String
    Public Property VinculoRAIS As Int32?
    ''' <summary>
    ''' Nullable arithmetic in VB yields Nothing if either operand is Nothing, so BaseFGTS + FGTS is
    ''' Nothing when one is unset.
    ''' </summary>
    Public Property BaseFGTS As Decimal?
    Public Property FGTS As Decimal?
    Public Property BasePrevidencia As Decimal?
    Public Property ValorPatronal As Decimal?
    Public Property ValorFuncional As Decimal?
    Public Property ValorTaxaAdministrativa As Decimal?
    Public Property TipoPrevidencia As Int32?
    ''' <summary>
    ''' The 13-suffixed amounts are separate properties from their unsuffixed counterparts; nothing
    ''' links each pair.
    ''' </summary>
    Public Property BasePrevidencia13 As Decimal?
    Public Property ValorPatronal13 As Decimal?
    Public Property ValorFuncional13 As Decimal?
    Public Property ValorTaxaAdministrativa13 As Decimal?
    Public Property Deducao As Decimal?
    Public Property DEDUCAO_13 As Decimal?
    Public Property Rescisao As String
    Public Property TaxaAtuarial As Decimal?
    Public Property TaxaAtuarial13 As Decimal?
    Public Property VALOR_TXADM As Decimal?
    Public Property VALOR_TXADM13 As Decimal?
    Public Property BasePrevidenciaFunc As Decimal?
    Public Property BasePrevidenciaFunc13 As Decimal?
    Public Property FuncaoComissao As Integer
    Public Property CGFUNCAO As Integer
    Public Property DEDUCAO_FMSS As String
    Public Property LocalTrabalho As Integer
    Public Property Especialidade As Integer
    Public Property VINCRAIS As Integer
    Public Property DescricaoVinculoRais As String
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property descricaoMes As String
    Public Property TpPlanRP As Integer
    Public Property DescricaoSegregacao As String
    Public Property Categoria As Integer
    Public Property DescricaoCategoria As String
    Public Property Ocorrencia As String
    ''' <summary>
    ''' Ocorrencia and OcorrenciaInt are independent; nothing converts one into the other.
    ''' </summary>
    Public Property OcorrenciaInt As Integer
    Public Property DescricaoOcorrencia As String
    Public Property CODFPAS As Integer
    Public Property CODEMPSAT As Decimal
    Public Property TXAtuarial As Decimal
    Public Property DescTipoCalc As String
    Public Property IPCA As Integer
    Public Property QtdMes As Integer
    Public Property OutroValor As Integer
    ''' <summary>
    ''' Nothing marks a missing date, rather than the DateTime default.
    ''' </summary>
    Public Property Vencimento As Nullable(Of DateTime)
    Public Property Juros As Decimal
    Public Property Multa As Decimal
    Public Property Arrecadacao As Decimal
    Public Property AtualizacaoMonetaria As Decimal
    ''' <summary>
    ''' TotalArrecadacao is stored, not summed from Juros, Multa, Arrecadacao or
    ''' AtualizacaoMonetaria, and defaults to 0 like them.
    ''' </summary>
    Public Property TotalArrecadacao As Decimal
    Public Property Terceiro As Decimal
    Public Property Recolher As Decimal
    Public Property VrSalMat As Decimal?
    Public Property VrSalFam As Decimal?
    Public Property VALVENDES As Decimal?
    Public Property RemuneracaoBruta As Decimal
    Public Property BaseIR As Decimal?
    Public Property RATAjustado As Decimal
    Public Property CategoriaEsocial As Integer
    Public Property TetoConstitucional As Decimal?
    Public Property INSS As Integer
    ''' <summary>
    ''' These four non-nullable Decimals read 0 when never assigned.
    ''' </summary>
    Public Property BasePrevComplementarFunc As Decimal
    Public Property BaseprevComplementarPatro As Decimal
    Public Property ValorPrevComplementarFunc As Decimal
    Public Property ValorPrevComplementarPatro As Decimal
End Class

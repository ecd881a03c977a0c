''' <summary>
''' Holds one record's values as a plain set of public, auto-implemented read/write properties, with
''' no methods, constructor logic or validation, so any combination of values can be assigned and
''' callers decide what is consistent. Properties declared as Nullable(Of T) start as Nothing, so
''' "not set" can be told apart from zero or False. The other value-type properties start at 0 or
''' False, and String properties start as Nothing. Several properties with similar names are
''' separate storage, and nothing in the class keeps them in step.
''' </summary>
Public Class Item
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property Codigo As Integer
    Public Property bpe As Integer
    Public Property CODTAB As String
    Public Property CODFIRMA As Integer
    Public Property Remuneracao As String
    Public Property CodigoDescricao As String
    Public Property Descricao As String
    Public Property DescricaoResumida As String
    Public Property DescricaoDetalhada As String
    Public Property NovoCodigo As Integer
    Public Property Lancamento As String
    Public Property Geral As String
    Public Property CodigoTabela As String
    Public Property Variavel As String
    Public Property VariavelLicencaPremio As String
    Public Property VariavelFerias As String
    Public Property Ferias As String
    Public Property ValorIntegral As Boolean
    Public Property CalculaAniversario As String
    ''' <summary>
    ''' These incidence flags are Strings, not Booleans, so the class accepts any text, including
    ''' Nothing, and callers must agree on the values they use.
    ''' </summary>
    Public Property IncideINSS As String
    Public Property IncideRPPS As String
    Public Property IncideIRRF As String
    Public Property IncideFGTS As String
    Public Property codIncPisPasep As String
    Public Property BREMUN As String
    Public Property RecalcularBP As Boolean
    Public Property Operador As String
    Public Property Divisor As String
    Public Property VariavelFormula As String
    Public Property Porcentagem As String
    ''' <summary>
    ''' Being nullable, Nothing here means no reference value, which is distinct from a stored 0.
    ''' </summary>
    Public Property ValorReferencia As Nullable(Of Decimal)
    Public Property Parametro As String
    Public Property AuxDoencaAcidTrabalho As Boolean
    Public Property UnificaAuxilioDoenca As Boolean
    Public Property UnificaLicencaMaternidade As Boolean
    Public Property ProporcionalTempoServico As Boolean
    Public Property ProporcionalFeriasLicencaPremio As Boolean
    Public Property Horas_Mes13 As Boolean
    Public Property Calcular99 As Integer
    Public Property SalarioMaternidade As String
    Public Property CalculaAfastado As String
    Public Property OP13 As String
    Public Property Rescisao As String
    Public Property CalculaLicencaMaternidade As Boolean
    Public Property CalculaAuxilioDoenca As Boolean
    Public Property Proporcional As Integer
    Public Property BaseAnterior As Integer
    Public Property BaseCargoEfetivo As Boolean
    Public Property CalculaJaneiroFevereiro As Boolean
    Public Property CalculaNovembroDezembro As Boolean
    ''' <summary>
    ''' Nullable(Of Boolean) gives three states: Nothing when unset, True, or False.
    ''' </summary>
    Public Property Admissao As Nullable(Of Boolean)
    Public Property ANIV_VINCULO_01 As Nullable(Of Integer)
    Public Property ANIV_VINCULO_02 As Nullable(Of Integer)
    Public Property ANIV_VINCULO_03 As Nullable(Of Integer)
    Public Property ReferenciaSalarial As Nullable(Of Decimal)

    Public Property Recalcular As Boolean
    ''' <summary>
    ''' This and TetoConstitucional further down are separate auto-properties, so assigning one
    ''' leaves the other unchanged and readers must use the one that was filled.
    ''' </summary>
    Public Property TetoConsitucional As Nullable(Of Integer)
    Public Property Prioridade As Nullable(Of Integer)
    Public Property Selecionado As Boolean
    Public Property DataItem As String


    Public Property Valor As Nullable(Of Decimal)
    Public Property Subelemento As Integer
    Public Property ContaFinanceira As Integer
    Public Property QTD As String

    Public Property CODVENDES As Integer
    Public Property DESDET As String
    Public Property DESRES As String
    Public Property Natureza As Nullable(Of Integer)
    Public Property NatRubr As String
    Public Property TipoVerba As Nullable(Of Integer)
    Public Property Ativo As Integer
    Public Property GeraAudesp As Nullable(Of Integer)
    Public Property LANC As String
    Public Property ANIV_CALC As String
    Public Property OPCAO13 As String
    ''' <summary>
    ''' Jan_Fev and Nov_Dez are stored apart from CalculaJaneiroFevereiro and
    ''' CalculaNovembroDezembro, so copying between the two pairs is the caller's job.
    ''' </summary>
    Public Property Jan_Fev As Boolean
    Public Property Nov_Dez As Boolean
    Public Property OcultoHollerith As Boolean

    Public Property Propts As Boolean

    Public Property Transparencia As Boolean
    Public Property TransparenciaBruto As Boolean
    Public Property MargemCons As Boolean
    Public Property MargemComp As Boolean
    Public Property Atuarial As Boolean
    Public Property Siope As Nullable(Of Integer)
    Public Property SalarioBase As Boolean
    ''' <summary>
    ''' INCINSS, Incrpps, INCFGTS, INCIRRF and REMUN are independent of IncideINSS, IncideRPPS,
    ''' IncideFGTS, IncideIRRF and BREMUN above, so setting one member of a pair never changes the
    ''' other.
    ''' </summary>
    Public Property INCINSS As String
    Public Property Incrpps As String
    Public Property INCFGTS As String
    Public Property INCIRRF As String
    Public Property REMUN As String
    Public Property TetoConstitucional As Nullable(Of Integer)
    Public Property CodIncSIND As Boolean
    ''' <summary>
    ''' VariavelLP and CALC_AFASTADO are likewise stored apart from VariavelLicencaPremio and
    ''' CalculaAfastado.
    ''' </summary>
    Public Property VariavelLP As String
    Public Property CALC_AFASTADO As String
    Public Property BaseSalarioMinimo As Nullable(Of Integer)
    Public Property CancelaEmpenho As String
    Public Property RECEITA As String
    Public Property CLASSIFICA As Integer
    Public Property Observacao As String
    Public Property ItemSistema As Boolean
    Public Property IncorporarSB As Boolean
    Public Property NaoCalcula12 As Boolean
    Public Property eConsignadoBanco As String
    Public Property ItemPensao As Boolean
End Class

''' <summary>
''' Holds one retiree record with no behaviour of its own, grouped into leiaute sections A, B and D.
''' Other code sets and reads the properties. Only Ano and Mes are Int32, and every other field is a
''' String, including dates, amounts and counts. Nothing here parses, validates or formats a value.
''' </summary>
Public Class AtuarialAposentados
#Region "Propriedades"

    ''' <summary>
    ''' Ano and Mes are value types, so they read as zero when never assigned, while unset String
    ''' properties stay Nothing.
    ''' </summary>
    Public Property Ano As Int32
    Public Property Mes As Int32

    'Start Leiaute -> A 
    Public Property CodigoEnteIBGE As String
    Public Property NomeEnte As String
    Public Property UFEnte As String 'Sigla da UF do ente em letras maiúsculas

    Public Property TipoPrevidencia As String
    Public Property ComposicaoMassa As String
    Public Property ComposicaoMassa2 As String

    Public Property CNPJ As String
    Public Property NomeEntidade As String
    Public Property Poder As String
    Public Property Tipo As String


    'Start Leiaute -> B (Aposentados) 
    Public Property PopulacaoCobertaA As String
    Public Property PopulacaoCobertaB As String


    Public Property EspecificacaoTipoCargoB As String
    Public Property NomeAposentado As String
    Public Property PopulacaoCobertaC As String
    Public Property TipoBeneficio As String
    Public Property Matricula As String
    Public Property CPF As String
    Public Property PISPASEP As String
    Public Property Sexo As String
    Public Property EstadoCivil As String
    ''' <summary>
    ''' Dates are kept as text in whatever format the caller supplies, and no conversion or range
    ''' check happens here.
    ''' </summary>
    Public Property DataNascimento As String
    Public Property DataAposentadoria As String
    Public Property DataIngressoServicoPublico As String
    Public Property DataIngressoEnte As String
    ''' <summary>
    ''' Amounts are strings, so decimal separator and rounding are up to whoever fills or reads
    ''' them.
    ''' </summary>
    Public Property ValorAposentadoria As String
    Public Property ValorContribuicao As String
    Public Property IdentificadorParidade As String
    Public Property CondicaoAposentado As String
    Public Property ValorMensalCompensacao As String

    'Support De 12.2.2.1 a 12.2.2.46
    Public Property ValorProRataMensal As String
    ''' <summary>
    ''' NumeroDependentes is free text and is not tied to how many dependent properties below are
    ''' filled.
    ''' </summary>
    Public Property NumeroDependentes As String

    Public Property DataNascimentoConjuge As String
    Public Property CondicaoConjuge As String

    Public Property DataNascimentoDependente As String
    Public Property CondicaoDependente As String
    Public Property DataNascimentoDependente2 As String

    Public Property CondicaoDependente2 As String
    Public Property PrevidenciaComplementar As String
    Public Property TetoConstitucional As String
    ''' <summary>
    ''' The three prior-RPPS contribution times pair by numeric suffix with the three
    ''' CNPJEnteFederativoRPPS properties.
    ''' </summary>
    Public Property TempoContribuicaoAntRPPS1 As String
    Public Property TempoContribuicaoAntRPPS2 As String
    Public Property TempoContribuicaoAntRPPS3 As String
    Public Property CNPJEnteFederativoRPPS1 As String
    Public Property CNPJEnteFederativoRPPS2 As String
    Public Property CNPJEnteFederativoRPPS3 As String

    'Start Leiaute -> D (Dependentes) 
    Public Property TipoDependenciaD1 As String

    Public Property TipoDependenciaD2 As String
    Public Property TipoDependenciaD3 As String
    Public Property TipoDependenciaD4 As String
    Public Property DataNascimentoDependenteD1 As String
    Public Property DataNascimentoDependenteD2 As String
    Public Property DataNascimentoDependenteD3 As String
    Public Property DataNascimentoDependenteD4 As String
    Public Property CondicaoDependenteD1 As String
    Public Property CondicaoDependenteD2 As String
    Public Property CondicaoDependenteD3 As String
    Public Property CondicaoDependenteD4 As String
#End Region

End Class

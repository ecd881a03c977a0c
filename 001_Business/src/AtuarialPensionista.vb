''' <summary>
''' Holds one record as auto-implemented properties with no logic. Ano and Mes are Integers and
''' every other property is a String, so nothing here parses, validates or converts values; unset
''' properties stay Nothing or 0.
''' </summary>
Public Class AtuarialPensionista
    ''' <summary>
    ''' No range check is made, so a Mes of 0 or 13 is stored as given.
    ''' </summary>
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property CodigoEnteIBGE As String
    Public Property NomeEnte As String
    Public Property UFEnte As String
    Public Property ComposicaoMassa As String
    ''' <summary>
    ''' Kept apart from ComposicaoMassa; nothing keeps the two in step.
    ''' </summary>
    Public Property ComposicaoMassa2 As String
    Public Property CNPJ As String
    Public Property NomeEntidade As String
    Public Property Poder As String
    Public Property Tipo As String
    Public Property PopulacaoCobertaA As String
    Public Property PopulacaoCobertaB As String
    Public Property NomeInstituidorPensao As String
    Public Property InstituidorMatricula As String
    Public Property InstituidorCPF As String
    Public Property InstituidorPIS As String
    Public Property InstituidorSexo As String
    ''' <summary>
    ''' Dates are plain text; their format is not enforced, so readers must parse them.
    ''' </summary>
    Public Property InstituidorDataNascimento As String
    Public Property InstituidorDataFalecimento As String
    Public Property IndentificacaoInstituidorA1 As String
    Public Property PensionistaMatricula As String
    Public Property PensionistaCPF As String
    Public Property PensionistaSexo As String
    Public Property PensionistaNascimento As String
    Public Property InicioPensao As String
    Public Property EncerraPensao As String
    ''' <summary>
    ''' Amounts are stored as text, so any sum or comparison needs a conversion first.
    ''' </summary>
    Public Property ValorBeneficio As String
    Public Property ValorTotalPensao As String
    Public Property ValorPercentualQuota As String
    Public Property ValorProRata As String
    Public Property ValorContribuicao As String
    Public Property ValorCompensacao As String
    Public Property IdentificadorParidade As String
    Public Property CondicaoPensionista As String
    Public Property DuracaoBeneficio As String
    Public Property Qualificacao As String
    Public Property TipoRelacaoPenSeg As String
    Public Property TempoDeducaoBeneficio As String
    Public Property PrevidenciaComplementar As String
    Public Property TetoConstitucional As String

End Class

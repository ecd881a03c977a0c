''' <summary>
''' A mutable record made only of auto-implemented properties, with no methods, constructor or
''' checks, so each field holds whatever a caller assigns. Ano and Mes are the only Integer
''' properties and start at 0; every other property is a String that stays Nothing until set. Dates,
''' amounts, the dependent count and flags are all kept as unparsed text, so a caller must convert
''' and validate them before doing arithmetic or comparisons. Dependents occupy fixed slots rather
''' than a collection: spouse fields, two unnumbered dependent pairs and four numbered D1 to D4
''' groups, so a fifth dependent has no place.
''' </summary>
Public Class AtuarialAposentadosFalecidos
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property CodigoEnteIBGE As String
    Public Property NomeEnte As String
    Public Property UFEnte As String
    Public Property TipoPrevidencia As String
    Public Property ComposicaoMassa As String
    Public Property ComposicaoMassa2 As String
    Public Property CNPJ As String
    Public Property NomeEntidade As String
    Public Property Poder As String
    Public Property Tipo As String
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
    Public Property DataNascimento As String
    Public Property DataAposentadoria As String
    Public Property DataSituacao As String
    Public Property DataIngressoServicoPublico As String
    Public Property DataIngressoEnte As String
    Public Property ValorAposentadoria As String
    Public Property ValorContribuicao As String
    Public Property IdentificadorParidade As String
    Public Property CondicaoAposentado As String
    Public Property ValorMensalCompensacao As String
    Public Property ValorProRataMensal As String
    Public Property NumeroDependentes As String
    Public Property DataNascimentoConjuge As String
    Public Property CondicaoConjuge As String
    Public Property DataNascimentoDependente As String
    Public Property CondicaoDependente As String
    Public Property DataNascimentoDependente2 As String
    Public Property CondicaoDependente2 As String
    Public Property PrevidenciaComplementar As String
    Public Property TetoConstitucional As String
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
    Public Property Situacao As String
    Public Property Demrais As String
End Class

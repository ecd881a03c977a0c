''' <summary>
''' Holds one flat record with no behaviour of its own: only Ano, Mes and Previdencia are Integers
''' (defaulting to 0), while every other property, including those named for dates, amounts and the
''' numbered dependent slots D1 to D4, is a String that starts as Nothing and gets no parsing or
''' validation here, so callers must convert and check values themselves.
''' </summary>
Public Class AtuarialAtivosFalecidosExonerados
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
    Public Property PopulacaoCobertaC As String
    Public Property CriterioElegibilidadeC As String
    Public Property Matricula As String
    Public Property NomeSegurado As String
    Public Property CPF As String
    Public Property PISPASEP As String
    Public Property Sexo As String
    Public Property EstadoCivil As String
    Public Property DataNascimento As String
    Public Property DataSituacaoAtual As String
    Public Property SituacaoFuncional As String
    Public Property TipoVinculo As String
    Public Property DataIngressoServicoPublico As String
    Public Property DataIngressoEnte As String
    Public Property DataIngressoCarreiraAtual As String
    Public Property NomeCarreira As String
    Public Property DataExercicioCargo As String
    Public Property Demrais As String
    Public Property Cargo As String
    Public Property NomeCargo As String
    Public Property BaseCalculoMensal As String
    Public Property RemuneracaoMensal As String
    Public Property Previdencia As Integer
    Public Property TempoContribuicaoAntRGPS As String
    Public Property TempoContribuicaoAntRPPSMunicipal As String
    Public Property TempoContribuicaoAntRPPSEstadual As String
    Public Property TempoContribuicaoAntRPPSFederal As String
    Public Property TempoContribuicaoAntRPPS As String
    Public Property NumeroDependentes As String
    Public Property DataNascimentoConjuge As String
    Public Property CondicaoConjuge As String
    Public Property DataNascimentoDependente As String
    Public Property DataNascimentoDependenteD1 As String
    Public Property DataNascimentoDependenteD2 As String
    Public Property DataNascimentoDependenteD3 As String
    Public Property DataNascimentoDependenteD4 As String
    Public Property CondicaoDependenteD1 As String
    Public Property CondicaoDependenteD2 As String
    Public Property CondicaoDependenteD3 As String
    Public Property CondicaoDependenteD4 As String
    Public Property TipoDependencia As String
    Public Property TipoDependenciaD1 As String
    Public Property TipoDependenciaD2 As String
    Public Property TipoDependenciaD3 As String
    Public Property TipoDependenciaD4 As String
    Public Property DataNascimentoDependente2 As String
    Public Property CondicaoDependente2 As String
    Public Property AbonoPermanencia As String
    Public Property InicioAbonoPermanencia As String
    Public Property ContribuicaoMensal As String
    Public Property SeguradoAbonoPermanencia As String
    Public Property DataInicioAboPerm As String
    Public Property PrevidenciaComplementar As String
    Public Property TetoConstitucional As String
End Class

Partial Class Atuarial2020Form
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Atuarial2020Form))
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.naoGerarTrabalhadoresCheckBox = New System.Windows.Forms.CheckBox()
        Me.informacaoLabel = New System.Windows.Forms.Label()
        Me.atuarialProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ativosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialAtivosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ativosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColAno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComposicaoMassa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComposicaoMassa2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCNPJ = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeEntidade = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPoder = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPopulacaoCobertaA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPopulacaoCobertaB = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPopulacaoCobertaC = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMatricula = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPISPASEP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSexo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEstadoCivil = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSituacaoFuncional = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoVinculo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataIngressoEnte = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataIngressoCarreiraAtual = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeCarreira = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataExercicioCargo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeCargo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBaseCalculoMensal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemuneracaoMensal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColContribuicaoMensal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSeguradoAbonoParmanencia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataInicioAbonoParmanencia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPrevidenciaComplementar = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTetoConstitucionalRemuneratorio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTempoContribAntRGPS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTempoContribAntRPPS1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCNPJEnteFedRelContRPPS1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTempoContribAntRPPS2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCNPJEnteFedRelContRPPS2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTempoContribAntRPPS3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCNPJEnteFedRelContRPPS3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNumeroDependentes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoDependenteD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoDependenteD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoDependenciaD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoDependenteD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoDependenteD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoDependenciaD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoDependenteD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoDependenteD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoDependenciaD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoDependenteD4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoDependenteD4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoDependenciaD4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.aposentadosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialAposentadosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.aposentadosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColAnoA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMesA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComposicaoMassaA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComposicaoMassa2A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCNPJA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeEntidadeA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPoderA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPopulacaoCobertaAAp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPopulacaoCobertaBA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoBeneficioA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMatriculaA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCPFA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPISPASEPA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSexoA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEstadoCivilA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataIngressoEnteA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataAposentadoriaA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorAposentadoriaA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorContribuicaoA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIdentificadorParidadeA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoAposentadoA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorCompensacaoA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPrevidenciaComplementarA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTetoConstitucionalRemA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoContServAntRPPS1A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCNPJEnteFederativoRPPS1A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoContServAntRPPS2A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCNPJEnteFederativoRPPS2A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoContServAntRPPS3A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCNPJEnteFederativoRPPS3A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNumeroDependentesA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoDependenteD1A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoConjugeD1A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoDependenciaD1A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoDependenteD2A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoDependenteD2A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoDependenciaD2A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoDependenteD3A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoDependenteD3A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoDependenciaD3A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoDependenteD4A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoDependenteD4A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoDependenciaD4A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.pensionistasGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialPensionistaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.pensionistasGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColAnoReferenciaP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMesP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComposicaoMassaP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComposicaoMassa2P = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCNPJPens = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeEntidadeP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPoderP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIndentificacaoInstituidorA1P = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInstituidorMatriculaA2P = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInstituidorCPFA3P = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInstituidorPISA4P = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInstituidorDataNascimentoA5P = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColInstituidorDataFalecimentoA6P = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPensionistaCPFB1P = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPensionistaMatriculaPensB1P = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPensionistaSexoB3P = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPensionistaNascimento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoRelacaoPensSegB5P = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInicioPensao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorBeneficio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColValorTotalPensaoP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColValorPercentualQuota = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorContribuicao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorProRata = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIdentificadorParidade1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoPensionista = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDuracaoBeneficio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoDeducaoBeneficioP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPrevidenciaComplementarP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTetoConstitucionalRemuneratorioP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ativoFalecidosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialAtivosFalecidosExoneradosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ativoFalecidosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColAnoAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMesAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColComposicaoMassa1AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColComposicaoMassa2AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCNPJAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNomeEntidadeAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPoderAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPopulacaoCobertaAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColEspecificacaoTipoCargoBAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCriterioElegibilidadeCAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMatriculaAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCPFAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPISPASEPAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSexoAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColEstadoCivilAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataNascimentoAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSituacaoAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataSituacaoAtualAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoVinvuloAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataIngressoEnteAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataIngressoCarreiraAtualAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColIdentificacaoCarreiraAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataExercicioCargoAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNomeCargoAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColBaseCalculoMensalAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColRemuneracaoMensalAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColContribuicaoMensalAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoContribuicaoAntRGPSAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoContribuicaoAntRPPSAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSeguradoAbonoPermanenciaAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataInicioAboPermAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPrevidenciaComplementarAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTetoConstitucionalAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPodemSerInseridoAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataNascimentoDependenteD1AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCondicaoDependenteD1AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoDependenciaD1AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataNascimentoDependenteD2AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCondicaoDependenteD2AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoDependenciaD2AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataNascimentoDependenteD3AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCondicaoDependenteD3AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoDependenciaD3AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataNascimentoDependenteD4AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCondicaoDependenteD4AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoDependenciaD4AF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.aposentadoFalecidosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialAposentadosFalecidosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.aposentadoFalecidosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColAnoAposF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMesApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColComposicaoMassaApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColComposicaoMassa2ApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCNPJApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNomeEntidadeApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPoderApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPopulacaoCobertaAApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColEspecificacaoTipoCargoBApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoBeneficioApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMatriculaApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCPFApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPISPASEPApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSexoApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColEstadoCivilApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataNascimentoApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSituacaoApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataSituacaoApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataIngressoEnteApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataAposentadoriaApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColValorAposentadoriaApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColValorContribuicaoApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColIdentificadorParidadeApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCondicaoAposentadoApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColValorMensalCompensacaoApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPrevidenciaComplementarApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTetoConstitucionalApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNumeroDependentesApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataNascimentoDependenteD1ApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCondicaoDependenteD1ApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoDependenciaD1ApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataNascimentoDependenteD2ApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCondicaoDependenteD2ApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoDependenciaD2ApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataNascimentoDependenteD3ApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCondicaoDependenteD3ApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoDependenciaD3ApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataNascimentoDependenteD4ApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCondicaoDependenteD4ApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoDependenciaD4ApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.pensionistaFalecidosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialPensionistaFalecidosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.pensionistaFalecidosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColAnoPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMesPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColComposicaoMassaPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColComposicaoMassa2PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCNPJPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNomeEntidadePF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPoderPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColIndentificacaoInstituidorA1PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColInstituidorMatriculaA2PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColInstituidorCPFA3PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColInstituidorPISA4PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColInstituidordataNascimentoA5PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColInstituidorDataFalecimentoA6PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPensionistaCPFB1PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPensionistaMatriculaB2PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CoPensionistaSexoB3PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPensionistaNascimentoB4PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSituacaoB5PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataSituacaoB6PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoRelecaoPenSegB7PF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColInicioPensaoPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColValorBeneficioPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColValorTotalPensaoPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColValorPercentualQuotaPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColValorContribuicaoPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColValorMensalCompensacaoPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColIdentificadorParidadePF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCondicaoPensionistaPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDuracaoBeneficioPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoDeducaoBeneficioPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPrevidenciaComplementarPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTetoConstitucionalPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.consultarButton = New System.Windows.Forms.ToolStripButton()
        Me.exportarButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.principalPanel.SuspendLayout()
        CType(Me.atuarialProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.ativosGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AtuarialAtivosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ativosGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.aposentadosGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AtuarialAposentadosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.aposentadosGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.pensionistasGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AtuarialPensionistaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pensionistasGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.ativoFalecidosGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AtuarialAtivosFalecidosExoneradosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ativoFalecidosGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.aposentadoFalecidosGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AtuarialAposentadosFalecidosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.aposentadoFalecidosGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.pensionistaFalecidosGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AtuarialPensionistaFalecidosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pensionistaFalecidosGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'principalPanel
        '
        Me.principalPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.naoGerarTrabalhadoresCheckBox)
        Me.principalPanel.Controls.Add(Me.informacaoLabel)
        Me.principalPanel.Controls.Add(Me.atuarialProgressBar)
        Me.principalPanel.Controls.Add(Me.TabControl1)
        Me.principalPanel.Location = New System.Drawing.Point(8, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(809, 501)
        Me.principalPanel.TabIndex = 14
        '
        'naoGerarTrabalhadoresCheckBox
        '
        Me.naoGerarTrabalhadoresCheckBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.naoGerarTrabalhadoresCheckBox.AutoSize = True
        Me.naoGerarTrabalhadoresCheckBox.Location = New System.Drawing.Point(10, 460)
        Me.naoGerarTrabalhadoresCheckBox.Name = "naoGerarTrabalhadoresCheckBox"
        Me.naoGerarTrabalhadoresCheckBox.Size = New System.Drawing.Size(224, 17)
        Me.naoGerarTrabalhadoresCheckBox.TabIndex = 30
        Me.naoGerarTrabalhadoresCheckBox.Text = "Gerar Remuneração Mensal Bruta Zerada"
        Me.naoGerarTrabalhadoresCheckBox.UseVisualStyleBackColor = True
        '
        'informacaoLabel
        '
        Me.informacaoLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.informacaoLabel.BackColor = System.Drawing.Color.Transparent
        Me.informacaoLabel.Location = New System.Drawing.Point(7, 464)
        Me.informacaoLabel.Name = "informacaoLabel"
        Me.informacaoLabel.Size = New System.Drawing.Size(793, 13)
        Me.informacaoLabel.TabIndex = 29
        Me.informacaoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'atuarialProgressBar
        '
        Me.atuarialProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.atuarialProgressBar.Location = New System.Drawing.Point(3, 479)
        Me.atuarialProgressBar.Name = "atuarialProgressBar"
        Me.atuarialProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
        Me.atuarialProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.atuarialProgressBar.Size = New System.Drawing.Size(801, 17)
        Me.atuarialProgressBar.TabIndex = 28
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(801, 451)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ativosGridControl)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(793, 425)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Segurados Ativos"
        '
        'ativosGridControl
        '
        Me.ativosGridControl.DataSource = Me.AtuarialAtivosBindingSource
        Me.ativosGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ativosGridControl.Location = New System.Drawing.Point(3, 3)
        Me.ativosGridControl.MainView = Me.ativosGridView
        Me.ativosGridControl.Name = "ativosGridControl"
        Me.ativosGridControl.Size = New System.Drawing.Size(787, 419)
        Me.ativosGridControl.TabIndex = 24
        Me.ativosGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ativosGridView})
        '
        'AtuarialAtivosBindingSource
        '
        Me.AtuarialAtivosBindingSource.DataSource = GetType(Business.AtuarialAtivos)
        '
        'ativosGridView
        '
        Me.ativosGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ativosGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.ativosGridView.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.ativosGridView.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ativosGridView.ColumnPanelRowHeight = 200
        Me.ativosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColAno, Me.ColMes, Me.colComposicaoMassa, Me.colComposicaoMassa2, Me.colCNPJ, Me.colNomeEntidade, Me.colPoder, Me.colTipo, Me.colPopulacaoCobertaA, Me.colPopulacaoCobertaB, Me.colPopulacaoCobertaC, Me.colMatricula, Me.colCPF, Me.colPISPASEP, Me.colSexo, Me.colEstadoCivil, Me.colDataNascimento, Me.colSituacaoFuncional, Me.colTipoVinculo, Me.colDataIngressoEnte, Me.colDataIngressoCarreiraAtual, Me.colNomeCarreira, Me.colDataExercicioCargo, Me.colNomeCargo, Me.colBaseCalculoMensal, Me.colRemuneracaoMensal, Me.ColContribuicaoMensal, Me.ColSeguradoAbonoParmanencia, Me.ColDataInicioAbonoParmanencia, Me.ColPrevidenciaComplementar, Me.ColTetoConstitucionalRemuneratorio, Me.colTempoContribAntRGPS, Me.colTempoContribAntRPPS1, Me.ColCNPJEnteFedRelContRPPS1, Me.colTempoContribAntRPPS2, Me.ColCNPJEnteFedRelContRPPS2, Me.colTempoContribAntRPPS3, Me.ColCNPJEnteFedRelContRPPS3, Me.colNumeroDependentes, Me.colDataNascimentoDependenteD1, Me.colCondicaoDependenteD1, Me.colTipoDependenciaD1, Me.colDataNascimentoDependenteD2, Me.colCondicaoDependenteD2, Me.colTipoDependenciaD2, Me.colDataNascimentoDependenteD3, Me.colCondicaoDependenteD3, Me.colTipoDependenciaD3, Me.colDataNascimentoDependenteD4, Me.colCondicaoDependenteD4, Me.colTipoDependenciaD4})
        Me.ativosGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.ativosGridView.GridControl = Me.ativosGridControl
        Me.ativosGridView.Name = "ativosGridView"
        Me.ativosGridView.OptionsBehavior.Editable = False
        Me.ativosGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.ativosGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.ativosGridView.OptionsView.ColumnAutoWidth = False
        Me.ativosGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.ativosGridView.OptionsView.ShowAutoFilterRow = True
        Me.ativosGridView.OptionsView.ShowGroupPanel = False
        Me.ativosGridView.OptionsView.ShowIndicator = False
        Me.ativosGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colSituacaoFuncional, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'ColAno
        '
        Me.ColAno.AppearanceHeader.Options.UseTextOptions = True
        Me.ColAno.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColAno.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColAno.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColAno.Caption = "<b>ANO DE REFERÊNCIA</b><br>(20XX)"
        Me.ColAno.FieldName = "Ano"
        Me.ColAno.Name = "ColAno"
        Me.ColAno.Visible = True
        Me.ColAno.VisibleIndex = 0
        Me.ColAno.Width = 93
        '
        'ColMes
        '
        Me.ColMes.AppearanceHeader.Options.UseTextOptions = True
        Me.ColMes.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColMes.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColMes.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColMes.Caption = "<b>MÊS</b><br>(jan =01;<br> fev = 02...)"
        Me.ColMes.FieldName = "Mes"
        Me.ColMes.Name = "ColMes"
        Me.ColMes.Visible = True
        Me.ColMes.VisibleIndex = 1
        Me.ColMes.Width = 76
        '
        'colComposicaoMassa
        '
        Me.colComposicaoMassa.AppearanceHeader.Options.UseTextOptions = True
        Me.colComposicaoMassa.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colComposicaoMassa.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComposicaoMassa.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComposicaoMassa.Caption = "<b>COMPOSIÇÃO DA MASSA</b><br>1 - Civil" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Militar"
        Me.colComposicaoMassa.FieldName = "ComposicaoMassa"
        Me.colComposicaoMassa.Name = "colComposicaoMassa"
        Me.colComposicaoMassa.Visible = True
        Me.colComposicaoMassa.VisibleIndex = 2
        Me.colComposicaoMassa.Width = 92
        '
        'colComposicaoMassa2
        '
        Me.colComposicaoMassa2.AppearanceCell.Options.UseTextOptions = True
        Me.colComposicaoMassa2.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComposicaoMassa2.AppearanceHeader.Options.UseTextOptions = True
        Me.colComposicaoMassa2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colComposicaoMassa2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComposicaoMassa2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComposicaoMassa2.Caption = resources.GetString("colComposicaoMassa2.Caption")
        Me.colComposicaoMassa2.FieldName = "ComposicaoMassa2"
        Me.colComposicaoMassa2.Name = "colComposicaoMassa2"
        Me.colComposicaoMassa2.Visible = True
        Me.colComposicaoMassa2.VisibleIndex = 3
        Me.colComposicaoMassa2.Width = 170
        '
        'colCNPJ
        '
        Me.colCNPJ.AppearanceHeader.Options.UseTextOptions = True
        Me.colCNPJ.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCNPJ.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCNPJ.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCNPJ.Caption = "<b>CNPJ</b><br>(do órgão ou entidade ao qual o servidor está vinculado, conforme inf" & _
            "ormado no DIPR e DRAA)"
        Me.colCNPJ.FieldName = "CNPJ"
        Me.colCNPJ.Name = "colCNPJ"
        Me.colCNPJ.Visible = True
        Me.colCNPJ.VisibleIndex = 4
        Me.colCNPJ.Width = 135
        '
        'colNomeEntidade
        '
        Me.colNomeEntidade.AppearanceHeader.Options.UseTextOptions = True
        Me.colNomeEntidade.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNomeEntidade.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNomeEntidade.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNomeEntidade.Caption = "<b>DENOMINAÇÃO DO ÓRGÃO/ENTIDADE</b>"
        Me.colNomeEntidade.FieldName = "NomeEntidade"
        Me.colNomeEntidade.Name = "colNomeEntidade"
        Me.colNomeEntidade.Visible = True
        Me.colNomeEntidade.VisibleIndex = 5
        Me.colNomeEntidade.Width = 125
        '
        'colPoder
        '
        Me.colPoder.AppearanceHeader.Options.UseTextOptions = True
        Me.colPoder.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPoder.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPoder.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPoder.Caption = "<b>""PODER""</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Ex" & _
            "ecutivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judi" & _
            "ciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério Público" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tri" & _
            "bunal de Contas<br>6 - Defensoria Pública"
        Me.colPoder.FieldName = "Poder"
        Me.colPoder.Name = "colPoder"
        Me.colPoder.Visible = True
        Me.colPoder.VisibleIndex = 6
        Me.colPoder.Width = 116
        '
        'colTipo
        '
        Me.colTipo.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipo.Caption = "<b>""TIPO"" </b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administraç" & _
            "ão Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.colTipo.FieldName = "Tipo"
        Me.colTipo.Name = "colTipo"
        Me.colTipo.Visible = True
        Me.colTipo.VisibleIndex = 7
        Me.colTipo.Width = 135
        '
        'colPopulacaoCobertaA
        '
        Me.colPopulacaoCobertaA.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaA.Caption = "<b>A - POPULAÇÃO COBERTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Servido" & _
            "res Ativos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Servidores Ativos Iminentes<br>3 - Outros - Ativos<br>8 - Militares em ativ" & _
            "idade"
        Me.colPopulacaoCobertaA.FieldName = "PopulacaoCobertaA"
        Me.colPopulacaoCobertaA.Name = "colPopulacaoCobertaA"
        Me.colPopulacaoCobertaA.Visible = True
        Me.colPopulacaoCobertaA.VisibleIndex = 8
        Me.colPopulacaoCobertaA.Width = 156
        '
        'colPopulacaoCobertaB
        '
        Me.colPopulacaoCobertaB.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaB.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaB.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaB.Caption = resources.GetString("colPopulacaoCobertaB.Caption")
        Me.colPopulacaoCobertaB.FieldName = "EspecificacaoTipoCargoB"
        Me.colPopulacaoCobertaB.Name = "colPopulacaoCobertaB"
        Me.colPopulacaoCobertaB.Visible = True
        Me.colPopulacaoCobertaB.VisibleIndex = 9
        Me.colPopulacaoCobertaB.Width = 260
        '
        'colPopulacaoCobertaC
        '
        Me.colPopulacaoCobertaC.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaC.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaC.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaC.Caption = resources.GetString("colPopulacaoCobertaC.Caption")
        Me.colPopulacaoCobertaC.FieldName = "CriterioElegibilidadeC"
        Me.colPopulacaoCobertaC.Name = "colPopulacaoCobertaC"
        Me.colPopulacaoCobertaC.Visible = True
        Me.colPopulacaoCobertaC.VisibleIndex = 10
        Me.colPopulacaoCobertaC.Width = 261
        '
        'colMatricula
        '
        Me.colMatricula.AppearanceHeader.Options.UseTextOptions = True
        Me.colMatricula.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMatricula.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colMatricula.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(matrícula)"
        Me.colMatricula.FieldName = "Matricula"
        Me.colMatricula.Name = "colMatricula"
        Me.colMatricula.Visible = True
        Me.colMatricula.VisibleIndex = 11
        Me.colMatricula.Width = 109
        '
        'colCPF
        '
        Me.colCPF.AppearanceHeader.Options.UseTextOptions = True
        Me.colCPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCPF.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(CPF)"
        Me.colCPF.FieldName = "CPF"
        Me.colCPF.Name = "colCPF"
        Me.colCPF.Visible = True
        Me.colCPF.VisibleIndex = 12
        Me.colCPF.Width = 113
        '
        'colPISPASEP
        '
        Me.colPISPASEP.AppearanceHeader.Options.UseTextOptions = True
        Me.colPISPASEP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPISPASEP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPISPASEP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPISPASEP.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(PIS-PASEP)"
        Me.colPISPASEP.FieldName = "PISPASEP"
        Me.colPISPASEP.Name = "colPISPASEP"
        Me.colPISPASEP.Visible = True
        Me.colPISPASEP.VisibleIndex = 13
        Me.colPISPASEP.Width = 104
        '
        'colSexo
        '
        Me.colSexo.AppearanceHeader.Options.UseTextOptions = True
        Me.colSexo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSexo.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colSexo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colSexo.Caption = "<b>SEXO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - " & _
            "Masculino"
        Me.colSexo.FieldName = "Sexo"
        Me.colSexo.Name = "colSexo"
        Me.colSexo.Visible = True
        Me.colSexo.VisibleIndex = 14
        '
        'colEstadoCivil
        '
        Me.colEstadoCivil.AppearanceHeader.Options.UseTextOptions = True
        Me.colEstadoCivil.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEstadoCivil.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colEstadoCivil.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colEstadoCivil.Caption = "<b>ESTADO CIVIL</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - solteiro " & _
            "(a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - casado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - viúvo (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - separado" & _
            " (a) judicialmente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - divorciado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6 - união estável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9 - o" & _
            "utros"
        Me.colEstadoCivil.FieldName = "EstadoCivil"
        Me.colEstadoCivil.Name = "colEstadoCivil"
        Me.colEstadoCivil.Visible = True
        Me.colEstadoCivil.VisibleIndex = 15
        Me.colEstadoCivil.Width = 100
        '
        'colDataNascimento
        '
        Me.colDataNascimento.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimento.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimento.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimento.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimento.Caption = "<b>DATA DE NASCIMENTO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimento.FieldName = "DataNascimento"
        Me.colDataNascimento.Name = "colDataNascimento"
        Me.colDataNascimento.Visible = True
        Me.colDataNascimento.VisibleIndex = 16
        Me.colDataNascimento.Width = 87
        '
        'colSituacaoFuncional
        '
        Me.colSituacaoFuncional.AppearanceHeader.Options.UseTextOptions = True
        Me.colSituacaoFuncional.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSituacaoFuncional.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colSituacaoFuncional.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colSituacaoFuncional.Caption = resources.GetString("colSituacaoFuncional.Caption")
        Me.colSituacaoFuncional.FieldName = "SituacaoFuncional"
        Me.colSituacaoFuncional.Name = "colSituacaoFuncional"
        Me.colSituacaoFuncional.Visible = True
        Me.colSituacaoFuncional.VisibleIndex = 17
        Me.colSituacaoFuncional.Width = 481
        '
        'colTipoVinculo
        '
        Me.colTipoVinculo.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipoVinculo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipoVinculo.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTipoVinculo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipoVinculo.Caption = "<b>TIPO DE VÍNCULO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Servidore E" & _
            "fetivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Servidore Efetivo Ocupante de Cargo em Comissão" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Estável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "4 - Outros"
        Me.colTipoVinculo.FieldName = "TipoVinculo"
        Me.colTipoVinculo.Name = "colTipoVinculo"
        Me.colTipoVinculo.Visible = True
        Me.colTipoVinculo.VisibleIndex = 18
        Me.colTipoVinculo.Width = 120
        '
        'colDataIngressoEnte
        '
        Me.colDataIngressoEnte.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataIngressoEnte.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataIngressoEnte.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataIngressoEnte.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataIngressoEnte.Caption = "<b>DATA DE INGRESSO NO ENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataIngressoEnte.FieldName = "DataIngressoEnte"
        Me.colDataIngressoEnte.Name = "colDataIngressoEnte"
        Me.colDataIngressoEnte.Visible = True
        Me.colDataIngressoEnte.VisibleIndex = 19
        Me.colDataIngressoEnte.Width = 121
        '
        'colDataIngressoCarreiraAtual
        '
        Me.colDataIngressoCarreiraAtual.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataIngressoCarreiraAtual.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataIngressoCarreiraAtual.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataIngressoCarreiraAtual.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataIngressoCarreiraAtual.Caption = "<b>DATA DE INGRESSO NA CARREIRA ATUAL</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataIngressoCarreiraAtual.FieldName = "DataIngressoCarreiraAtual"
        Me.colDataIngressoCarreiraAtual.Name = "colDataIngressoCarreiraAtual"
        Me.colDataIngressoCarreiraAtual.Visible = True
        Me.colDataIngressoCarreiraAtual.VisibleIndex = 20
        Me.colDataIngressoCarreiraAtual.Width = 119
        '
        'colNomeCarreira
        '
        Me.colNomeCarreira.AppearanceHeader.Options.UseTextOptions = True
        Me.colNomeCarreira.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNomeCarreira.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNomeCarreira.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNomeCarreira.Caption = "<b>IDENTIFICAÇÃO DA CARREIRA ATUAL</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(nome)"
        Me.colNomeCarreira.FieldName = "NomeCarreira"
        Me.colNomeCarreira.Name = "colNomeCarreira"
        Me.colNomeCarreira.Visible = True
        Me.colNomeCarreira.VisibleIndex = 21
        Me.colNomeCarreira.Width = 119
        '
        'colDataExercicioCargo
        '
        Me.colDataExercicioCargo.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataExercicioCargo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataExercicioCargo.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataExercicioCargo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataExercicioCargo.Caption = "<b>DATA DE INÍCIO DE EXERCÍCIO NO CARGO ATUAL</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataExercicioCargo.FieldName = "DataExercicioCargo"
        Me.colDataExercicioCargo.Name = "colDataExercicioCargo"
        Me.colDataExercicioCargo.Visible = True
        Me.colDataExercicioCargo.VisibleIndex = 22
        Me.colDataExercicioCargo.Width = 119
        '
        'colNomeCargo
        '
        Me.colNomeCargo.AppearanceHeader.Options.UseTextOptions = True
        Me.colNomeCargo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNomeCargo.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNomeCargo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNomeCargo.Caption = "<b>IDENTIFICAÇÃO DO CARGO ATUAL</b>"
        Me.colNomeCargo.FieldName = "NomeCargo"
        Me.colNomeCargo.Name = "colNomeCargo"
        Me.colNomeCargo.Visible = True
        Me.colNomeCargo.VisibleIndex = 23
        Me.colNomeCargo.Width = 152
        '
        'colBaseCalculoMensal
        '
        Me.colBaseCalculoMensal.AppearanceCell.Options.UseTextOptions = True
        Me.colBaseCalculoMensal.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colBaseCalculoMensal.AppearanceHeader.Options.UseTextOptions = True
        Me.colBaseCalculoMensal.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colBaseCalculoMensal.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colBaseCalculoMensal.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colBaseCalculoMensal.Caption = "<b>BASE DE CÁLCULO MENSAL DO SERVIDOR ATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Valor Bruto da Remuneração de Contribuição em R$)"
        Me.colBaseCalculoMensal.FieldName = "BaseCalculoMensal"
        Me.colBaseCalculoMensal.Name = "colBaseCalculoMensal"
        Me.colBaseCalculoMensal.Visible = True
        Me.colBaseCalculoMensal.VisibleIndex = 24
        Me.colBaseCalculoMensal.Width = 156
        '
        'colRemuneracaoMensal
        '
        Me.colRemuneracaoMensal.AppearanceCell.Options.UseTextOptions = True
        Me.colRemuneracaoMensal.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colRemuneracaoMensal.AppearanceHeader.Options.UseTextOptions = True
        Me.colRemuneracaoMensal.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRemuneracaoMensal.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colRemuneracaoMensal.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colRemuneracaoMensal.Caption = "<b>REMUNERAÇÃO MENSAL TOTAL DO SERVIDOR ATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Valor Bruto Total da Remuneração em R$)"
        Me.colRemuneracaoMensal.FieldName = "RemuneracaoMensal"
        Me.colRemuneracaoMensal.Name = "colRemuneracaoMensal"
        Me.colRemuneracaoMensal.Visible = True
        Me.colRemuneracaoMensal.VisibleIndex = 25
        Me.colRemuneracaoMensal.Width = 161
        '
        'ColContribuicaoMensal
        '
        Me.ColContribuicaoMensal.AppearanceCell.Options.UseTextOptions = True
        Me.ColContribuicaoMensal.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ColContribuicaoMensal.AppearanceHeader.Options.UseTextOptions = True
        Me.ColContribuicaoMensal.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColContribuicaoMensal.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColContribuicaoMensal.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColContribuicaoMensal.Caption = "<b>CONTRIBUIÇÃO MENSAL </b>(valor da contribuição mensal do segurado para o RPPS na" & _
            " competência da base de dados da avaliação atuarial)<br>(em R$)"
        Me.ColContribuicaoMensal.FieldName = "ContribuicaoMensal"
        Me.ColContribuicaoMensal.Name = "ColContribuicaoMensal"
        Me.ColContribuicaoMensal.Visible = True
        Me.ColContribuicaoMensal.VisibleIndex = 26
        Me.ColContribuicaoMensal.Width = 160
        '
        'ColSeguradoAbonoParmanencia
        '
        Me.ColSeguradoAbonoParmanencia.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSeguradoAbonoParmanencia.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSeguradoAbonoParmanencia.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColSeguradoAbonoParmanencia.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColSeguradoAbonoParmanencia.Caption = "<b>SEGURADO EM ABONO DE PERMANÊNCIA </b>1 - Sim<br>2 - Não"
        Me.ColSeguradoAbonoParmanencia.FieldName = "AbonoPermanencia"
        Me.ColSeguradoAbonoParmanencia.Name = "ColSeguradoAbonoParmanencia"
        Me.ColSeguradoAbonoParmanencia.Visible = True
        Me.ColSeguradoAbonoParmanencia.VisibleIndex = 27
        Me.ColSeguradoAbonoParmanencia.Width = 88
        '
        'ColDataInicioAbonoParmanencia
        '
        Me.ColDataInicioAbonoParmanencia.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataInicioAbonoParmanencia.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataInicioAbonoParmanencia.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataInicioAbonoParmanencia.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataInicioAbonoParmanencia.Caption = "<b>DATA DE INÍCIO DE ABONO DE PERMANÊNCIA DO SERVIDOR ATIVO</b>dd/mm/aaaa"
        Me.ColDataInicioAbonoParmanencia.FieldName = "DataInicioAboPerm"
        Me.ColDataInicioAbonoParmanencia.Name = "ColDataInicioAbonoParmanencia"
        Me.ColDataInicioAbonoParmanencia.Visible = True
        Me.ColDataInicioAbonoParmanencia.VisibleIndex = 28
        Me.ColDataInicioAbonoParmanencia.Width = 113
        '
        'ColPrevidenciaComplementar
        '
        Me.ColPrevidenciaComplementar.AppearanceHeader.Options.UseTextOptions = True
        Me.ColPrevidenciaComplementar.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColPrevidenciaComplementar.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColPrevidenciaComplementar.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class

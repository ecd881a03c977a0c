Partial Class Atuarial2021Form
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Atuarial2021Form))
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.gerarApenasMesAtualCheckBox = New System.Windows.Forms.CheckBox()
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
        Me.ColCodigoEnteIBGE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNomeEnte = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColUFEnte = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColComposicaoMassa = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.ColDataIngressoServicoPublico = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataIngressoEnte = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataIngressoCarreiraAtual = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeCarreira = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataExercicioCargo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeCargo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBaseCalculoMensal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemuneracaoMensal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColContribuicaoMensal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTempoContribAntRGPS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTempoContribAntRPPS1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTempoContribAntRPPS2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTempoContribAntRPPS3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNumeroDependentes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSeguradoAbonoParmanencia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataInicioAbonoParmanencia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPrevidenciaComplementar = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTetoConstitucionalRemuneratorio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataProvavelAposentadoria = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.aposentadosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialAposentadosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.aposentadosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColAnoA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMesA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCodigoEnteIBGEA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNomeEnteA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColUFEnteA = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.ColDataIngressoServicoPublicoA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataIngressoEnteA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataAposentadoriaA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorAposentadoriaA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorContribuicaoA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorCompensacaoA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIdentificadorParidadeA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoAposentadoA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNumeroDependentesA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoContServAntRPPS1A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoContServAntRPPS2A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoContServAntRPPS3A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPrevidenciaComplementarA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTetoConstitucionalRemA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.pensionistasGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialPensionistaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.pensionistasGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColAnoReferenciaP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMesP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCodigoEnteIBGEP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNomeEnteP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColUFEnteP = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.ColInstituidorSexoP = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.dependentesGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialDependentesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dependentesGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColAnoD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMesD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCodigoEnteIBGED = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNomeEnteD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColUFEnteD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColComposicaoMassaD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColComposicaoMassa2D = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCNPJD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNomeEntidadeD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPoderD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMatriculaD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCPFD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPISPASEPD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSexoD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColIndUnicoDependenteD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCPFDependenteD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataNascimentoDependenteD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSexoDependenteD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCondicaoDependenteD1D = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTipoDependenciaD1D = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ativoFalecidosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialAtivosFalecidosExoneradosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ativoFalecidosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColAnoAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMesAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCodigoEnteIBGEAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNomeEnteAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColUFEnteAF = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.ColDataIngressoServicoPublicoAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataIngressoEnteAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataIngressoCarreiraAtualAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColIdentificacaoCarreiraAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataExercicioCargoAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNomeCargoAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColBaseCalculoMensalAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColRemuneracaoMensalAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColContribuicaoMensalAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoContribuicaoAntRGPSAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoContribuicaoAntRPPSMunicipalAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoContribuicaoAntRPPSEstadualAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTempoContribuicaoAntRPPSFederalAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSeguradoAbonoPermanenciaAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColDataInicioAboPermAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColPrevidenciaComplementarAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTetoConstitucionalAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNumeroDependentesAF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.aposentadoFalecidosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialAposentadosFalecidosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.aposentadoFalecidosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColAnoAposF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMesApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCodigoEnteIBGEApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNomeEnteApoF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColUFEnteApoF = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.ColDataIngressoServicoPublicoApoF = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.pensionistaFalecidosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialPensionistaFalecidosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.pensionistaFalecidosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColAnoPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColMesPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCodigoEnteIBGEPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColNomeEntePF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColUFEntePF = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.ajudaButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.importarFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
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
        Me.TabPage7.SuspendLayout()
        CType(Me.dependentesGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AtuarialDependentesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dependentesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.principalPanel.Controls.Add(Me.gerarApenasMesAtualCheckBox)
        Me.principalPanel.Controls.Add(Me.naoGerarTrabalhadoresCheckBox)
        Me.principalPanel.Controls.Add(Me.informacaoLabel)
        Me.principalPanel.Controls.Add(Me.atuarialProgressBar)
        Me.principalPanel.Controls.Add(Me.TabControl1)
        Me.principalPanel.Location = New System.Drawing.Point(8, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(809, 516)
        Me.principalPanel.TabIndex = 14
        '
        'gerarApenasMesAtualCheckBox
        '
        Me.gerarApenasMesAtualCheckBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gerarApenasMesAtualCheckBox.AutoSize = True
        Me.gerarApenasMesAtualCheckBox.Checked = True
        Me.gerarApenasMesAtualCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.gerarApenasMesAtualCheckBox.Location = New System.Drawing.Point(233, 472)
        Me.gerarApenasMesAtualCheckBox.Name = "gerarApenasMesAtualCheckBox"
        Me.gerarApenasMesAtualCheckBox.Size = New System.Drawing.Size(140, 17)
        Me.gerarApenasMesAtualCheckBox.TabIndex = 31
        Me.gerarApenasMesAtualCheckBox.Text = "Gerar apenas mês atual"
        Me.gerarApenasMesAtualCheckBox.UseVisualStyleBackColor = True
        '
        'naoGerarTrabalhadoresCheckBox
        '
        Me.naoGerarTrabalhadoresCheckBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.naoGerarTrabalhadoresCheckBox.AutoSize = True
        Me.naoGerarTrabalhadoresCheckBox.Location = New System.Drawing.Point(3, 472)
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
        Me.informacaoLabel.Location = New System.Drawing.Point(7, 479)
        Me.informacaoLabel.Name = "informacaoLabel"
        Me.informacaoLabel.Size = New System.Drawing.Size(793, 13)
        Me.informacaoLabel.TabIndex = 29
        Me.informacaoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'atuarialProgressBar
        '
        Me.atuarialProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.atuarialProgressBar.Location = New System.Drawing.Point(3, 494)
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
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(801, 464)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ativosGridControl)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(793, 438)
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
        Me.ativosGridControl.Size = New System.Drawing.Size(787, 432)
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
        Me.ativosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColAno, Me.ColMes, Me.ColCodigoEnteIBGE, Me.ColNomeEnte, Me.ColUFEnte, Me.ColComposicaoMassa, Me.colComposicaoMassa2, Me.colCNPJ, Me.colNomeEntidade, Me.colPoder, Me.colTipo, Me.colPopulacaoCobertaA, Me.colPopulacaoCobertaB, Me.colPopulacaoCobertaC, Me.colMatricula, Me.colCPF, Me.colPISPASEP, Me.colSexo, Me.colEstadoCivil, Me.colDataNascimento, Me.colSituacaoFuncional, Me.colTipoVinculo, Me.ColDataIngressoServicoPublico, Me.colDataIngressoEnte, Me.colDataIngressoCarreiraAtual, Me.colNomeCarreira, Me.colDataExercicioCargo, Me.colNomeCargo, Me.colBaseCalculoMensal, Me.colRemuneracaoMensal, Me.ColContribuicaoMensal, Me.colTempoContribAntRGPS, Me.colTempoContribAntRPPS1, Me.colTempoContribAntRPPS2, Me.colTempoContribAntRPPS3, Me.colNumeroDependentes, Me.ColSeguradoAbonoParmanencia, Me.ColDataInicioAbonoParmanencia, Me.ColPrevidenciaComplementar, Me.ColTetoConstitucionalRemuneratorio, Me.colDataProvavelAposentadoria})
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
        Me.ativosGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colDataNascimento, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'ColAno
        '
        Me.ColAno.AppearanceHeader.Options.UseTextOptions = True
        Me.ColAno.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColAno.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColAno.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColAno.Caption = "<b>ANO DE REFERÊNCIA</b> (ANO DO EXERCÍCIO DA DRAA)"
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
        Me.ColMes.Caption = "<b>MÊS DE REFERÊNCIA</b> (MÊS DO EXERCÍCIO DA DRAA)"
        Me.ColMes.FieldName = "Mes"
        Me.ColMes.Name = "ColMes"
        Me.ColMes.Visible = True
        Me.ColMes.VisibleIndex = 1
        Me.ColMes.Width = 87
        '
        'ColCodigoEnteIBGE
        '
        Me.ColCodigoEnteIBGE.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCodigoEnteIBGE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCodigoEnteIBGE.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColCodigoEnteIBGE.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColCodigoEnteIBGE.Caption = "<b>CODIGO DO ENTE NO IBGE</b>"
        Me.ColCodigoEnteIBGE.FieldName = "CodigoEnteIBGE"
        Me.ColCodigoEnteIBGE.Name = "ColCodigoEnteIBGE"
        Me.ColCodigoEnteIBGE.Visible = True
        Me.ColCodigoEnteIBGE.VisibleIndex = 2
        Me.ColCodigoEnteIBGE.Width = 62
        '
        'ColNomeEnte
        '
        Me.ColNomeEnte.AppearanceHeader.Options.UseTextOptions = True
        Me.ColNomeEnte.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColNomeEnte.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColNomeEnte.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColNomeEnte.Caption = "<b>NOME DO ENTE</b>"
        Me.ColNomeEnte.FieldName = "NomeEnte"
        Me.ColNomeEnte.Name = "ColNomeEnte"
        Me.ColNomeEnte.Visible = True
        Me.ColNomeEnte.VisibleIndex = 3
        Me.ColNomeEnte.Width = 97
        '
        'ColUFEnte
        '
        Me.ColUFEnte.AppearanceHeader.Options.UseTextOptions = True
        Me.ColUFEnte.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColUFEnte.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColUFEnte.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColUFEnte.Caption = "<b>SIGLA DA UF DO ENTE</b>"
        Me.ColUFEnte.FieldName = "UFEnte"
        Me.ColUFEnte.Name = "ColUFEnte"
        Me.ColUFEnte.Visible = True
        Me.ColUFEnte.VisibleIndex = 4
        '
        'ColComposicaoMassa
        '
        Me.ColComposicaoMassa.AppearanceHeader.Options.UseTextOptions = True
        Me.ColComposicaoMassa.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColComposicaoMassa.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColComposicaoMassa.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColComposicaoMassa.Caption = "<b>COMPOSIÇÃO DA MASSA</b><br>1 - Civil<br>2 - Militar"
        Me.ColComposicaoMassa.FieldName = "ComposicaoMassa"
        Me.ColComposicaoMassa.Name = "ColComposicaoMassa"
        Me.ColComposicaoMassa.Visible = True
        Me.ColComposicaoMassa.VisibleIndex = 5
        Me.ColComposicaoMassa.Width = 88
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
        Me.colComposicaoMassa2.VisibleIndex = 6
        Me.colComposicaoMassa2.Width = 170
        '
        'colCNPJ
        '
        Me.colCNPJ.AppearanceHeader.Options.UseTextOptions = True
        Me.colCNPJ.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCNPJ.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCNPJ.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCNPJ.Caption = "<b>CNPJ</b><br>(do órgão ou entidade ao qual o servidor está vinculado, conforme inf" &
    "ormado no DIPR)"
        Me.colCNPJ.FieldName = "CNPJ"
        Me.colCNPJ.Name = "colCNPJ"
        Me.colCNPJ.Visible = True
        Me.colCNPJ.VisibleIndex = 7
        Me.colCNPJ.Width = 135
        '
        'colNomeEntidade
        '
        Me.colNomeEntidade.AppearanceHeader.Options.UseTextOptions = True
        Me.colNomeEntidade.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNomeEntidade.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNomeEntidade.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNomeEntidade.Caption = "<b>NOME DO ÓRGÃO/ENTIDADE</b>"
        Me.colNomeEntidade.FieldName = "NomeEntidade"
        Me.colNomeEntidade.Name = "colNomeEntidade"
        Me.colNomeEntidade.Visible = True
        Me.colNomeEntidade.VisibleIndex = 8
        Me.colNomeEntidade.Width = 125
        '
        'colPoder
        '
        Me.colPoder.AppearanceHeader.Options.UseTextOptions = True
        Me.colPoder.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPoder.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPoder.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPoder.Caption = "<b>CÓDIGO DO PODER</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judiciár" &
    "io" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério Público" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribunal de Contas<br>6 - Defensoria Pública"
        Me.colPoder.FieldName = "Poder"
        Me.colPoder.Name = "colPoder"
        Me.colPoder.Visible = True
        Me.colPoder.VisibleIndex = 9
        Me.colPoder.Width = 116
        '
        'colTipo
        '
        Me.colTipo.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipo.Caption = "<b>CÓDIGO DO TIPO  DE PODER </b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administraç" &
    "ão Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.colTipo.FieldName = "Tipo"
        Me.colTipo.Name = "colTipo"
        Me.colTipo.Visible = True
        Me.colTipo.VisibleIndex = 10
        Me.colTipo.Width = 135
        '
        'colPopulacaoCobertaA
        '
        Me.colPopulacaoCobertaA.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaA.Caption = "<b>CÓDIGO DO TIPO DE POPULAÇÃO COBERTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) &
    Global.Microsoft.VisualBasic.ChrW(10) & "1 - Servidores Ativos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Servidores Ativos Iminentes<br>3 - Outros - Ativos<br>8 - Militares" &
    " em atividade"
        Me.colPopulacaoCobertaA.FieldName = "PopulacaoCobertaA"
        Me.colPopulacaoCobertaA.Name = "colPopulacaoCobertaA"
        Me.colPopulacaoCobertaA.Visible = True
        Me.colPopulacaoCobertaA.VisibleIndex = 11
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
        Me.colPopulacaoCobertaB.VisibleIndex = 12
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
        Me.colPopulacaoCobertaC.VisibleIndex = 13
        Me.colPopulacaoCobertaC.Width = 261
        '
        'colMatricula
        '
        Me.colMatricula.AppearanceHeader.Options.UseTextOptions = True
        Me.colMatricula.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMatricula.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colMatricula.Caption = "<b>IDENTIFICAÇÃO DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(matrícula)"
        Me.colMatricula.FieldName = "Matricula"
        Me.colMatricula.Name = "colMatricula"
        Me.colMatricula.Visible = True
        Me.colMatricula.VisibleIndex = 14
        Me.colMatricula.Width = 109
        '
        'colCPF
        '
        Me.colCPF.AppearanceHeader.Options.UseTextOptions = True
        Me.colCPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCPF.Caption = "<b>IDENTIFICAÇÃO DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(CPF)"
        Me.colCPF.FieldName = "CPF"
        Me.colCPF.Name = "colCPF"
        Me.colCPF.Visible = True
        Me.colCPF.VisibleIndex = 15
        Me.colCPF.Width = 113
        '
        'colPISPASEP
        '
        Me.colPISPASEP.AppearanceHeader.Options.UseTextOptions = True
        Me.colPISPASEP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPISPASEP.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPISPASEP.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPISPASEP.Caption = "<b>IDENTIFICAÇÃO DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(PIS-PASEP)"
        Me.colPISPASEP.FieldName = "PISPASEP"
        Me.colPISPASEP.Name = "colPISPASEP"
        Me.colPISPASEP.Visible = True
        Me.colPISPASEP.VisibleIndex = 16
        Me.colPISPASEP.Width = 104
        '
        'colSexo
        '
        Me.colSexo.AppearanceHeader.Options.UseTextOptions = True
        Me.colSexo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSexo.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colSexo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colSexo.Caption = "<b>CÓDIGO DO SEXO DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Masculino"
        Me.colSexo.FieldName = "Sexo"
        Me.colSexo.Name = "colSexo"
        Me.colSexo.Visible = True
        Me.colSexo.VisibleIndex = 17
        '
        'colEstadoCivil
        '
        Me.colEstadoCivil.AppearanceHeader.Options.UseTextOptions = True
        Me.colEstadoCivil.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEstadoCivil.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colEstadoCivil.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colEstadoCivil.Caption = "<b>CÓDIGO DO ESTADO CIVIL  DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - solteiro (a" &
    ")" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - casado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - viúvo (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - separado (a) judicialment" &
    "e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - divorciado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6 - união estável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9 - outros"
        Me.colEstadoCivil.FieldName = "EstadoCivil"
        Me.colEstadoCivil.Name = "colEstadoCivil"
        Me.colEstadoCivil.Visible = True
        Me.colEstadoCivil.VisibleIndex = 18
        Me.colEstadoCivil.Width = 100
        '
        'colDataNascimento
        '
        Me.colDataNascimento.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimento.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimento.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimento.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimento.Caption = "<b>DATA DE NASCIMENTO DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.colDataNascimento.FieldName = "DataNascimento"
        Me.colDataNascimento.Name = "colDataNascimento"
        Me.colDataNascimento.Visible = True
        Me.colDataNascimento.VisibleIndex = 19
        Me.colDataNascimento.Width = 106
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
        Me.colSituacaoFuncional.VisibleIndex = 20
        Me.colSituacaoFuncional.Width = 418
        '
        'colTipoVinculo
        '
        Me.colTipoVinculo.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipoVinculo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipoVinculo.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTipoVinculo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipoVinculo.Caption = "<b>CÓDIGO DO TIPO DE VÍNCULO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Servidore Efetivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Servidore Efetivo Ocupante de C" &
    "argo em Comissão" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Estável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Outros"
        Me.colTipoVinculo.FieldName = "TipoVinculo"
        Me.colTipoVinculo.Name = "colTipoVinculo"
        Me.colTipoVinculo.Visible = True
        Me.colTipoVinculo.VisibleIndex = 21
        Me.colTipoVinculo.Width = 120
        '
        'ColDataIngressoServicoPublico
        '
        Me.ColDataIngressoServicoPublico.AppearanceHeader.Options.UseTextOptions = True
        Me.ColDataIngressoServicoPublico.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColDataIngressoServicoPublico.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.ColDataIngressoServicoPublico.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ColDataIngressoServicoPublico.Caption = "<b>DATA DE INGRESSO NO SERVIÇO PÚBLICO</b>"
        Me.ColDataIngressoServicoPublico.FieldName = "DataIngressoServicoPublico"
        Me.ColDataIngressoServicoPublico.Name = "ColDataIngressoServicoPublico"
        Me.ColDataIngressoServicoPublico.Visible = True
        Me.ColDataIngressoServicoPublico.VisibleIndex = 22
        Me.ColDataIngressoServicoPublico.Width = 94
        '
        'colDataIngressoEnte
        '
        Me.colDataIngressoEnte.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataIngressoEnte.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataIngressoEnte.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataIngressoEnte.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataIngressoEnte.Caption = "<b>DATA DE INGRESSO NO ENTE</b>"
        Me.colDataIngressoEnte.FieldName = "DataIngressoEnte"
        Me.colDataIngressoEnte.Name = "colDataIngressoEnte"
        Me.colDataIngressoEnte.Visible = True
        Me.colDataIngressoEnte.VisibleIndex = 23
        Me.colDataIngressoEnte.Width = 106
        '
        'colDataIngressoCarreiraAtual
        '
        Me.colDataIngressoCarreiraAtual.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataIngressoCarreiraAtual.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataIngressoCarreiraAtual.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataIngressoCarreiraAtual.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataIngressoCarreiraAtual.Caption = "<b>DATA DE INGRESSO NA CARREIRA ATUAL</b>"
        Me.colDataIngressoCarreiraAtual.FieldName = "DataIngressoCarreiraAtual"
        Me.colDataIngressoCarreiraAtual.Name = "colDataIngressoCarreiraAtual"
        Me.colDataIngressoCarreiraAtual.Visible = True
        Me.colDataIngressoCarreiraAtual.VisibleIndex = 24
        Me.colDataIngressoCarreiraAtual.Width = 119
        '
        'colNomeCarreira
        '
        Me.colNomeCarreira.AppearanceHeader.Options.UseTextOptions = True
        Me.colNomeCarreira.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNomeCarreira.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNomeCarreira.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNomeCarreira.Caption = "<b>NOME DA CARREIRA ATUAL</b>"
        Me.colNomeCarreira.FieldName = "NomeCarreira"
        Me.colNomeCarreira.Name = "colNomeCarreira"
        Me.colNomeCarreira.Visible = True
        Me.colNomeCarreira.VisibleIndex = 25
        Me.colNomeCarreira.Width = 119
        '
        'colDataExercicioCargo
        '
        Me.colDataExercicioCargo.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataExercicioCargo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataExercicioCargo.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataExercicioCargo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataExercicioCargo.Caption = "<b>DATA DE INÍCIO DE EXERCÍCIO NO CARGO ATUAL</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<br>dd/mm/aaaa"
        Me.colDataExercicioCargo.FieldName = "DataExercicioCargo"
        Me.colDataExercicioCargo.Name = "colDataExercicioCargo"
        Me.colDataExercicioCargo.Visible = True
        Me.colDataExercicioCargo.VisibleIndex = 26
        Me.colDataExercicioCargo.Width = 119
        '
        'colNomeCargo
        '
        Me.colNomeCargo.AppearanceHeader.Options.UseTextOptions = True
        Me.colNomeCargo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNomeCargo.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNomeCargo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNomeCargo.Caption = "<b>NOME DO CARGO ATUAL</b>"
        Me.colNomeCargo.FieldName = "NomeCargo"
        Me.colNomeCargo.Name = "colNomeCargo"
        Me.colNomeCargo.Visible = True
        Me.colNomeCargo.VisibleIndex = 27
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
        Me.colBaseCalculoMensal.Caption = "<b>BASE DE CÁLCULO MENSAL DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.colBaseCalculoMensal.FieldName = "BaseCalculoMensal"
        Me.colBaseCalculoMensal.Name = "colBaseCalculoMensal"
        Me.colBaseCalculoMensal.Visible = True
        Me.colBaseCalculoMensal.VisibleIndex = 28
        Me.colBaseCalculoMensal.Width = 125
        '
        'colRemuneracaoMensal
        '
        Me.colRemuneracaoMensal.AppearanceCell.Options.UseTextOptions = True
        Me.colRemuneracaoMensal.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colRemuneracaoMensal.AppearanceHeader.Options.UseTextOptions = True
        Me.colRemuneracaoMensal.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRemuneracaoMensal.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colRemuneracaoMensal.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colRemuneracaoMensal.Caption = "<b>REMUNERAÇÃO MENSAL TOTAL DO SERVIDOR</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.colRemuneracaoMensal.FieldName = "RemuneracaoMensal"
        Me.colRemuneracaoMensal.Name = "colRemuneracaoMensal"
        Me.colRemuneracaoMensal.Visible = True
        Me.colRemuneracaoMensal.VisibleIndex = 29
        Me.colRemuneracaoMensal.Width = 132
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class

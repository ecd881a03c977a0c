Partial Class ItemForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.arquivoToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.clonarItemStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.processosAdministrativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.inativarItensToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.itensESocialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.manutencoesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.naturezaESocialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.criaItensESocialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.descricaoTextBox = New System.Windows.Forms.TextBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.geraAudespCheckBox = New System.Windows.Forms.CheckBox()
        Me.ativoCheckBox = New System.Windows.Forms.CheckBox()
        Me.descricaoTipoVerbaTextBox = New System.Windows.Forms.TextBox()
        Me.tipoVerbaTextBox = New System.Windows.Forms.TextBox()
        Me.tipoVerbaTCELabel = New System.Windows.Forms.Label()
        Me.descricaoNaturezaTextBox = New System.Windows.Forms.TextBox()
        Me.naturezaTextBox = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.descricaoClassificacaoTextBox = New System.Windows.Forms.TextBox()
        Me.classificacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.naturezaComboBox = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.resumoHolerithTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.prioridadeNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.BaseCalculoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ItemSubElementoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.itemSistemaLabel = New System.Windows.Forms.Label()
        Me.novoButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.NovoVencimentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NovoDescontoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tipoVerbaButton = New System.Windows.Forms.Button()
        Me.naturezaButton = New System.Windows.Forms.Button()
        Me.classificacaoButton = New System.Windows.Forms.Button()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.principalFlyoutPanel = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.imprimirToolStrip = New System.Windows.Forms.ToolStrip()
        Me.imprimirRelatorioButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarRelatorioButton = New System.Windows.Forms.ToolStripButton()
        Me.periodoGroupBox = New System.Windows.Forms.GroupBox()
        Me.periodoFinalComboBox = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.periodoInicialComboBox = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ativoRelatorioCheckBox = New System.Windows.Forms.CheckBox()
        Me.prioridadeRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.descontosCheckBox = New System.Windows.Forms.CheckBox()
        Me.vencimentosCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.IRRFCheckBox = New System.Windows.Forms.CheckBox()
        Me.INSSCheckBox = New System.Windows.Forms.CheckBox()
        Me.RPPSCheckBox = New System.Windows.Forms.CheckBox()
        Me.FGTSCheckBox = New System.Windows.Forms.CheckBox()
        Me.EmpenhoCheckBox = New System.Windows.Forms.CheckBox()
        Me.decimoTerCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.inssRelatorioComboBox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.decimoTerRelarorioComboBox = New System.Windows.Forms.ComboBox()
        Me.empenhoRelatorioComboBox = New System.Windows.Forms.ComboBox()
        Me.rppsRelatorioComboBox = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.irrfRelatorioComboBox = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.fgtsRelatorioComboBox = New System.Windows.Forms.ComboBox()
        Me.TabPrincipal = New System.Windows.Forms.TabControl()
        Me.parametrosPage = New System.Windows.Forms.TabPage()
        Me.lancamentoGroupBox = New System.Windows.Forms.GroupBox()
        Me.itemComboBox = New System.Windows.Forms.ComboBox()
        Me.lancamentoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.parametrosGroupBox = New System.Windows.Forms.GroupBox()
        Me.siopeRemuneracaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.calcuPropDiasTrabCheckBox = New System.Windows.Forms.CheckBox()
        Me.siopeVencimentoCheckBox = New System.Windows.Forms.CheckBox()
        Me.atuarialCheckBox = New System.Windows.Forms.CheckBox()
        Me.recalFinalCalculoCheckBox = New System.Windows.Forms.CheckBox()
        Me.recalBasePrevidenciaCheckBox = New System.Windows.Forms.CheckBox()
        Me.portTranpTotalBrutoLiquidoCheckBox = New System.Windows.Forms.CheckBox()
        Me.margConsigCompulsorioDVDCheckBox = New System.Windows.Forms.CheckBox()
        Me.margConsignavelDVDCheckBox = New System.Windows.Forms.CheckBox()
        Me.naoUnificaAuxDoencaCheckBox = New System.Windows.Forms.CheckBox()
        Me.portTranTotalMesCheckBox = New System.Windows.Forms.CheckBox()
        Me.calcuAuxDoeSomAcidTraCheckBox = New System.Windows.Forms.CheckBox()
        Me.naoUnifLincMaterCheckBox = New System.Windows.Forms.CheckBox()
        Me.naoCalAuxDoencaCheckBox = New System.Windows.Forms.CheckBox()
        Me.propTempServicoCheckBox = New System.Windows.Forms.CheckBox()
        Me.valItemIntCheckBox = New System.Windows.Forms.CheckBox()
        Me.naoCalLincMatCheckBox = New System.Windows.Forms.CheckBox()
        Me.oculHolWebCheckBox = New System.Windows.Forms.CheckBox()
        Me.calculoAniversarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.naoCalcula12CheckBox = New System.Windows.Forms.CheckBox()
        Me.novCalcAniNovDezCheckBox = New System.Windows.Forms.CheckBox()
        Me.naoPagaProAnoAdmCheckBox = New System.Windows.Forms.CheckBox()
        Me.quantMesesAteMesAniCheckBox = New System.Windows.Forms.CheckBox()
        Me.janCalAniJanFevCheckBox = New System.Windows.Forms.CheckBox()
        Me.categoriaGroupBox = New System.Windows.Forms.GroupBox()
        Me.anivVinculo03TextBox = New System.Windows.Forms.TextBox()
        Me.anivVinculo02TextBox = New System.Windows.Forms.TextBox()
        Me.anivVinculo01TextBox = New System.Windows.Forms.TextBox()
        Me.mesAniversarioComboBox = New System.Windows.Forms.ComboBox()
        Me.calculaComboBox = New System.Windows.Forms.ComboBox()
        Me.mesAniversarioLabel = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OutrosParametrosGroupBox = New System.Windows.Forms.GroupBox()
        Me.IncorporarSBCheckBox = New System.Windows.Forms.CheckBox()
        Me.IncidenciasPage = New System.Windows.Forms.TabPage()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.codIncPisPasepComboBox = New System.Windows.Forms.ComboBox()
        Me.tipoMediaGroupBox = New System.Windows.Forms.GroupBox()
        Me.pesquisaFeriasButton = New System.Windows.Forms.Button()
        Me.pesquisaLicencaMaternidadeButton = New System.Windows.Forms.Button()
        Me.pesquisa13SalarioButton = New System.Windows.Forms.Button()
        Me.rescisaoComboBox = New System.Windows.Forms.ComboBox()
        Me.licencaMaternidadeComboBox = New System.Windows.Forms.ComboBox()
        Me.licencaPremioComboBox = New System.Windows.Forms.ComboBox()
        Me.feriasComboBox = New System.Windows.Forms.ComboBox()
        Me.decimoTerceiroComboBox = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.IncidenciasGroupBox = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.contribuicaoSindicalLaboralCheckBox = New System.Windows.Forms.CheckBox()
        Me.decimoTerceiroCheckBox = New System.Windows.Forms.CheckBox()
        Me.feriasCheckBox = New System.Windows.Forms.CheckBox()
        Me.rescisaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.tetoConstitucionalComboBox = New System.Windows.Forms.ComboBox()
        Me.descricaoRaisTextBox = New System.Windows.Forms.TextBox()
        Me.raisTextBox = New System.Windows.Forms.TextBox()
        Me.irrfComboBox = New System.Windows.Forms.ComboBox()
        Me.fgtsComboBox = New System.Windows.Forms.ComboBox()
        Me.rppsComboBox = New System.Windows.Forms.ComboBox()
        Me.inssComboBox = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.formulaTabPage = New System.Windows.Forms.TabPage()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.FxSalRefButton = New System.Windows.Forms.Button()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.divisorComboBox = New System.Windows.Forms.ComboBox()
        Me.percentualTextBox = New System.Windows.Forms.TextBox()
        Me.variavelTextBox = New System.Windows.Forms.TextBox()
        Me.operadorComboBox = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.divisorLabel = New System.Windows.Forms.Label()
        Me.jornadaSemanalLabel = New System.Windows.Forms.Label()
        Me.jornadaMensalLabel = New System.Windows.Forms.Label()
        Me.operadorLabel = New System.Windows.Forms.Label()
        Me.regimeJuridicoGroupBox = New System.Windows.Forms.GroupBox()
        Me.valorReferenciaTextBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tipoCadastroGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.FxSalRefTextBox = New System.Windows.Forms.TextBox()
        Me.calcularPropDiasTrabaCheckBox = New System.Windows.Forms.CheckBox()
        Me.baseTextBox = New System.Windows.Forms.TextBox()
        Me.atualizarBaseAcorSalaMinCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.baseCalculoPage = New System.Windows.Forms.TabPage()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.parametroBaseCalculoTextBox = New System.Windows.Forms.TextBox()
        Me.itemTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoItemTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.baseSalRefCarEfetivoCheckBox = New System.Windows.Forms.CheckBox()
        Me.baseCalCompeAnteriorCheckBox = New System.Windows.Forms.CheckBox()
        Me.baseCalculoNuncaMenorSalMinCheckBox = New System.Windows.Forms.CheckBox()
        Me.valorBaseIntegralRadioButton = New System.Windows.Forms.RadioButton()
        Me.valorBaseProporcionalRadioButton = New System.Windows.Forms.RadioButton()
        Me.baseGridControl = New DevExpress.XtraGrid.GridControl()
        Me.baseGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricaoItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItemBase = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProporcional = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.baseCalculoPanel = New System.Windows.Forms.Panel()
        Me.baseCalculoToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoBaseButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarBaseButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirBaseButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarBaseButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.contabilizacaoTabPage = New System.Windows.Forms.TabPage()
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame5 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.receitaOrcamentariaGroupBox = New System.Windows.Forms.GroupBox()
        Me.descricaoElementoDespesaTextBox = New System.Windows.Forms.TextBox()
        Me.digitoFornecedorTextBox = New System.Windows.Forms.TextBox()
        Me.digitoFichaTextBox = New System.Windows.Forms.TextBox()
        Me.elementoDespesaTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFichaTextBox = New System.Windows.Forms.TextBox()
        Me.fichaTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFornecedorTextBox = New System.Windows.Forms.TextBox()
        Me.fornecedorTextBox = New System.Windows.Forms.TextBox()
        Me.lancamentoReceitaOrcamenComboBox = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.fichaReceitaGroupBox = New System.Windows.Forms.GroupBox()
        Me.digitoFichaReceitaTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFichaReceitaTextBox = New System.Windows.Forms.TextBox()
        Me.fichaReceitaTextBox = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cancelarEmpenhoComboBox = New System.Windows.Forms.ComboBox()
        Me.empenhoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.empenhoLabel = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.subElementoPanel = New System.Windows.Forms.Panel()
        Me.subElementoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.subElementoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colSubElemento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipMovto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItem1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.tipoMovimentoComboBox = New System.Windows.Forms.ComboBox()
        Me.descricaoSubelementoTextBox = New System.Windows.Forms.TextBox()
        Me.subelementoTextBox = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.DIRFTabPage = New System.Windows.Forms.TabPage()
        Me.ShapeContainer7 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame6 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.comprovanteRendimentoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.eSocialTabPage = New System.Windows.Forms.TabPage()
        Me.ShapeContainer8 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame7 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.eConsignadoTabPage = New System.Windows.Forms.TabPage()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ShapeContainer9 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame8 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.eConsignadoFrame = New System.Windows.Forms.GroupBox()
        Me.itemPensaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ManutençãoCompetenciaESocialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubElementoToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoSubElementoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarSubElementoButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarSubElementoButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirSubElementoButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarSubElementoButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.codigoBancoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaobancoTextBox = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.arquivoToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.imprimirToolStrip.SuspendLayout()
        Me.periodoGroupBox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPrincipal.SuspendLayout()
        Me.parametrosPage.SuspendLayout()
        Me.lancamentoGroupBox.SuspendLayout()
        Me.parametrosGroupBox.SuspendLayout()
        Me.calculoAniversarioGroupBox.SuspendLayout()
        Me.categoriaGroupBox.SuspendLayout()
        Me.OutrosParametrosGroupBox.SuspendLayout()
        Me.IncidenciasPage.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.tipoMediaGroupBox.SuspendLayout()
        Me.IncidenciasGroupBox.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.formulaTabPage.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.regimeJuridicoGroupBox.SuspendLayout()
        Me.tipoCadastroGroupBox.SuspendLayout()
        Me.baseCalculoPage.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.baseCalculoPanel.SuspendLayout()
        Me.baseCalculoToolStrip.SuspendLayout()
        Me.contabilizacaoTabPage.SuspendLayout()
        Me.receitaOrcamentariaGroupBox.SuspendLayout()
        Me.fichaReceitaGroupBox.SuspendLayout()
        Me.subElementoPanel.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.DIRFTabPage.SuspendLayout()
        Me.eSocialTabPage.SuspendLayout()
        Me.eConsignadoTabPage.SuspendLayout()
        Me.eConsignadoFrame.SuspendLayout()
        Me.SubElementoToolStrip.SuspendLayout()
        CType(Me.prioridadeNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BaseCalculoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemSubElementoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.baseGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.baseGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.subElementoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.subElementoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'botoesToolStrip
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.primeiroButton, Me.anteriorButton, Me.proximoButton, Me.ultimoButton, Me.ToolStripSeparator4, Me.pesquisarButton, Me.ToolStripSeparator5, Me.imprimirButton, Me.ToolStripSeparator6})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(840, 25)
        Me.botoesToolStrip.TabIndex = 0
        'alterarButton
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Text = "Alterar"
        'salvarButton
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Text = "Salvar"
        'excluirButton
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Text = "Excluir"
        'cancelarButton
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Text = "Cancelar"
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        'ultimoButton
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Text = "Último"
        'proximoButton
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Text = "Próximo"
        'anteriorButton
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Text = "Anterior"
        'primeiroButton
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Text = "Primeiro"
        'pesquisarButton
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Text = "Pesquisar"
        'imprimirButton
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Text = "Imprimir"
        'arquivoToolStrip
        Me.arquivoToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1})
        Me.arquivoToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.arquivoToolStrip.Name = "arquivoToolStrip"
        Me.arquivoToolStrip.Size = New System.Drawing.Size(840, 25)
        Me.arquivoToolStrip.TabIndex = 0
        'ToolStripButton1
        Me.ToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.clonarItemStripMenuItem, Me.processosAdministrativoToolStripMenuItem, Me.inativarItensToolStripMenuItem, Me.itensESocialToolStripMenuItem, Me.manutencoesToolStripMenuItem})
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Arquivos"
        'clonarItemStripMenuItem
        Me.clonarItemStripMenuItem.Name = "clonarItemStripMenuItem"
        Me.clonarItemStripMenuItem.Text = "Clonar Item"
        'principalPanel
        Me.principalPanel.Controls.Add(Me.GroupBox4)
        Me.principalPanel.Controls.Add(Me.TabPrincipal)
        Me.principalPanel.Controls.Add(Me.ShapeContainer2)
        Me.principalPanel.Location = New System.Drawing.Point(8, 58)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(824, 598)
        Me.principalPanel.TabIndex = 0
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.descricaoTextBox)
        Me.GroupBox4.Controls.Add(Me.codigoTextBox)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.Label47)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.geraAudespCheckBox)
        Me.GroupBox4.Controls.Add(Me.ativoCheckBox)
        Me.GroupBox4.Controls.Add(Me.descricaoTipoVerbaTextBox)
        Me.GroupBox4.Controls.Add(Me.tipoVerbaTextBox)
        Me.GroupBox4.Controls.Add(Me.tipoVerbaTCELabel)
        Me.GroupBox4.Controls.Add(Me.descricaoNaturezaTextBox)
        Me.GroupBox4.Controls.Add(Me.naturezaTextBox)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.descricaoClassificacaoTextBox)
        Me.GroupBox4.Controls.Add(Me.classificacaoTextBox)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.naturezaComboBox)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.resumoHolerithTextBox)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.prioridadeNumericUpDown)
        Me.GroupBox4.Controls.Add(Me.itemSistemaLabel)
        Me.GroupBox4.Controls.Add(Me.tipoVerbaButton)
        Me.GroupBox4.Controls.Add(Me.naturezaButton)
        Me.GroupBox4.Controls.Add(Me.classificacaoButton)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(808, 142)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.Text = "Item"
        'processosAdministrativoToolStripMenuItem
        Me.processosAdministrativoToolStripMenuItem.Name = "processosAdministrativoToolStripMenuItem"
        Me.processosAdministrativoToolStripMenuItem.Text = "Processos Administrativos"
        'inativarItensToolStripMenuItem
        Me.inativarItensToolStripMenuItem.Name = "inativarItensToolStripMenuItem"
        Me.inativarItensToolStripMenuItem.Text = "Inativar Itens"
        'itensESocialToolStripMenuItem
        Me.itensESocialToolStripMenuItem.Name = "itensESocialToolStripMenuItem"
        Me.itensESocialToolStripMenuItem.Text = "Itens eSocial"
        'manutencoesToolStripMenuItem
        Me.manutencoesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.naturezaESocialToolStripMenuItem, Me.criaItensESocialToolStripMenuItem, Me.ManutençãoCompetenciaESocialToolStripMenuItem})
        Me.manutencoesToolStripMenuItem.Name = "manutencoesToolStripMenuItem"
        Me.manutencoesToolStripMenuItem.Text = "Manutenções"
        'naturezaESocialToolStripMenuItem
        Me.naturezaESocialToolStripMenuItem.Name = "naturezaESocialToolStripMenuItem"
        Me.naturezaESocialToolStripMenuItem.Text = "Natureza eSocial"
        'criaItensESocialToolStripMenuItem
        Me.criaItensESocialToolStripMenuItem.Name = "criaItensESocialToolStripMenuItem"
        Me.criaItensESocialToolStripMenuItem.Text = "Cria Itens eSocial"
        'descricaoTextBox
        Me.descricaoTextBox.Location = New System.Drawing.Point(232, 20)
        Me.descricaoTextBox.Name = "descricaoTextBox"
        Me.descricaoTextBox.Size = New System.Drawing.Size(300, 20)
        Me.descricaoTextBox.TabIndex = 3
        'codigoTextBox
        Me.codigoTextBox.Location = New System.Drawing.Point(62, 20)
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.codigoTextBox.TabIndex = 1
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(166, 23)
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Descrição"
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(8, 23)
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Código"
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(498, 110)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "Prioridade"
        'geraAudespCheckBox
        Me.geraAudespCheckBox.Location = New System.Drawing.Point(640, 20)
        Me.geraAudespCheckBox.Name = "geraAudespCheckBox"
        Me.geraAudespCheckBox.Size = New System.Drawing.Size(101, 17)
        Me.geraAudespCheckBox.TabIndex = 5
        Me.geraAudespCheckBox.Text = "Gera Audesp"
        Me.geraAudespCheckBox.UseVisualStyleBackColor = True
        'ativoCheckBox
        Me.ativoCheckBox.Location = New System.Drawing.Point(546, 20)
        Me.ativoCheckBox.Name = "ativoCheckBox"
        Me.ativoCheckBox.Size = New System.Drawing.Size(80, 17)
        Me.ativoCheckBox.TabIndex = 4
        Me.ativoCheckBox.Text = "Ativo"
        Me.ativoCheckBox.UseVisualStyleBackColor = True
        'descricaoTipoVerbaTextBox
        Me.descricaoTipoVerbaTextBox.Location = New System.Drawing.Point(198, 49)
        Me.descricaoTipoVerbaTextBox.Name = "descricaoTipoVerbaTextBox"
        Me.descricaoTipoVerbaTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoTipoVerbaTextBox.TabIndex = 8
        'tipoVerbaTextBox
        Me.tipoVerbaTextBox.Location = New System.Drawing.Point(104, 49)
        Me.tipoVerbaTextBox.Name = "tipoVerbaTextBox"
        Me.tipoVerbaTextBox.Size = New System.Drawing.Size(90, 20)
        Me.tipoVerbaTextBox.TabIndex = 7
        'tipoVerbaTCELabel
        Me.tipoVerbaTCELabel.AutoSize = True
        Me.tipoVerbaTCELabel.Location = New System.Drawing.Point(8, 52)
        Me.tipoVerbaTCELabel.Name = "tipoVerbaTCELabel"
        Me.tipoVerbaTCELabel.TabIndex = 6
        Me.tipoVerbaTCELabel.Text = "Tipo Verba TCE"
        'descricaoNaturezaTextBox
        Me.descricaoNaturezaTextBox.Location = New System.Drawing.Point(210, 78)
        Me.descricaoNaturezaTextBox.Name = "descricaoNaturezaTextBox"
        Me.descricaoNaturezaTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoNaturezaTextBox.TabIndex = 14
        'naturezaTextBox
        Me.naturezaTextBox.Location = New System.Drawing.Point(116, 78)
        Me.naturezaTextBox.Name = "naturezaTextBox"
        Me.naturezaTextBox.Size = New System.Drawing.Size(90, 20)
        Me.naturezaTextBox.TabIndex = 13
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 81)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Natureza eSocial"
        'descricaoClassificacaoTextBox
        Me.descricaoClassificacaoTextBox.Location = New System.Drawing.Point(192, 107)
        Me.descricaoClassificacaoTextBox.Name = "descricaoClassificacaoTextBox"
        Me.descricaoClassificacaoTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoClassificacaoTextBox.TabIndex = 20
        'classificacaoTextBox
        Me.classificacaoTextBox.Location = New System.Drawing.Point(98, 107)
        Me.classificacaoTextBox.Name = "classificacaoTextBox"
        Me.classificacaoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.classificacaoTextBox.TabIndex = 19
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 110)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "Classificação"
        'naturezaComboBox
        Me.naturezaComboBox.Items.AddRange(New Object() {"Vencimento", "Desconto"})
        Me.naturezaComboBox.Location = New System.Drawing.Point(564, 49)
        Me.naturezaComboBox.Name = "naturezaComboBox"
        Me.naturezaComboBox.Size = New System.Drawing.Size(170, 21)
        Me.naturezaComboBox.TabIndex = 11
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(504, 52)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Natureza"
        'resumoHolerithTextBox
        Me.resumoHolerithTextBox.Location = New System.Drawing.Point(618, 78)
        Me.resumoHolerithTextBox.Name = "resumoHolerithTextBox"
        Me.resumoHolerithTextBox.Size = New System.Drawing.Size(90, 20)
        Me.resumoHolerithTextBox.TabIndex = 17
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(516, 81)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Resumo Holerith"
        'prioridadeNumericUpDown
        Me.prioridadeNumericUpDown.Location = New System.Drawing.Point(570, 107)
        Me.prioridadeNumericUpDown.Name = "prioridadeNumericUpDown"
        Me.prioridadeNumericUpDown.Size = New System.Drawing.Size(60, 20)
        Me.prioridadeNumericUpDown.TabIndex = 23
        'BaseCalculoBindingSource
        Me.BaseCalculoBindingSource.DataSource = GetType(Business.BaseCalculo)
        'ItemSubElementoBindingSource
        Me.ItemSubElementoBindingSource.DataSource = GetType(Business.ItemSubElemento)
        'itemSistemaLabel
        Me.itemSistemaLabel.AutoSize = True
        Me.itemSistemaLabel.Visible = False
        Me.itemSistemaLabel.Location = New System.Drawing.Point(644, 110)
        Me.itemSistemaLabel.Name = "itemSistemaLabel"
        Me.itemSistemaLabel.TabIndex = 24
        Me.itemSistemaLabel.Text = "Item do sistema"
        'novoButton
        Me.novoButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NovoVencimentoToolStripMenuItem, Me.NovoDescontoToolStripMenuItem, Me.ManutençãoCompetenciaESocialToolStripMenuItem})
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Text = "Novo"
        'NovoVencimentoToolStripMenuItem
        Me.NovoVencimentoToolStripMenuItem.Name = "NovoVencimentoToolStripMenuItem"
        Me.NovoVencimentoToolStripMenuItem.Text = "Novo Vencimento"
        'NovoDescontoToolStripMenuItem
        Me.NovoDescontoToolStripMenuItem.Name = "NovoDescontoToolStripMenuItem"
        Me.NovoDescontoToolStripMenuItem.Text = "Novo Desconto"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        'tipoVerbaButton
        Me.tipoVerbaButton.Location = New System.Drawing.Point(462, 49)
        Me.tipoVerbaButton.Name = "tipoVerbaButton"
        Me.tipoVerbaButton.Size = New System.Drawing.Size(28, 22)
        Me.tipoVerbaButton.TabIndex = 9
        Me.tipoVerbaButton.Text = "..."
        'naturezaButton
        Me.naturezaButton.Location = New System.Drawing.Point(474, 78)
        Me.naturezaButton.Name = "naturezaButton"
        Me.naturezaButton.Size = New System.Drawing.Size(28, 22)
        Me.naturezaButton.TabIndex = 15
        Me.naturezaButton.Text = "..."
        'classificacaoButton
        Me.classificacaoButton.Location = New System.Drawing.Point(456, 107)
        Me.classificacaoButton.Name = "classificacaoButton"
        Me.classificacaoButton.Size = New System.Drawing.Size(28, 22)
        Me.classificacaoButton.TabIndex = 21
        Me.classificacaoButton.Text = "..."
        'ShapeContainer2
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer2.Size = New System.Drawing.Size(824, 598)
        Me.ShapeContainer2.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(5, 5)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.Size = New System.Drawing.Size(813, 147)
        'FlyoutPanel1
        Me.FlyoutPanel1.Controls.Add(Me.principalFlyoutPanel)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(110, 50)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.Size = New System.Drawing.Size(620, 408)
        Me.FlyoutPanel1.TabIndex = 0
        Me.FlyoutPanel1.OwnerControl = Me
        'principalFlyoutPanel
        Me.principalFlyoutPanel.Controls.Add(Me.Panel1)
        Me.principalFlyoutPanel.Controls.Add(Me.imprimirToolStrip)
        Me.principalFlyoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.principalFlyoutPanel.FlyoutPanel = Me.FlyoutPanel1
        Me.principalFlyoutPanel.Location = New System.Drawing.Point(8, 8)
        Me.principalFlyoutPanel.Name = "principalFlyoutPanel"
        Me.principalFlyoutPanel.Size = New System.Drawing.Size(604, 388)
        Me.principalFlyoutPanel.TabIndex = 0
        'Panel1
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.periodoGroupBox)
        Me.Panel1.Controls.Add(Me.ativoRelatorioCheckBox)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(8, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(588, 342)
        Me.Panel1.TabIndex = 0
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.numericaRadioButton)
        Me.GroupBox1.Controls.Add(Me.prioridadeRadioButton)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(278, 55)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Text = "Ordem"
        'numericaRadioButton
        Me.numericaRadioButton.Location = New System.Drawing.Point(8, 20)
        Me.numericaRadioButton.Name = "numericaRadioButton"
        Me.numericaRadioButton.Size = New System.Drawing.Size(80, 17)
        Me.numericaRadioButton.TabIndex = 0
        Me.numericaRadioButton.Text = "Numérica"
        Me.numericaRadioButton.UseVisualStyleBackColor = True
        'imprimirToolStrip
        Me.imprimirToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.imprimirRelatorioButton, Me.ToolStripSeparator7, Me.cancelarRelatorioButton})
        Me.imprimirToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.imprimirToolStrip.Name = "imprimirToolStrip"
        Me.imprimirToolStrip.Size = New System.Drawing.Size(840, 25)
        Me.imprimirToolStrip.TabIndex = 0
        'imprimirRelatorioButton
        Me.imprimirRelatorioButton.Name = "imprimirRelatorioButton"
        Me.imprimirRelatorioButton.Text = "Imprimir"
        'ToolStripSeparator7
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        'cancelarRelatorioButton
        Me.cancelarRelatorioButton.Name = "cancelarRelatorioButton"
        Me.cancelarRelatorioButton.Text = "Cancelar"
        'periodoGroupBox
        Me.periodoGroupBox.Controls.Add(Me.periodoFinalComboBox)
        Me.periodoGroupBox.Controls.Add(Me.Label18)
        Me.periodoGroupBox.Controls.Add(Me.periodoInicialComboBox)
        Me.periodoGroupBox.Controls.Add(Me.Label43)
        Me.periodoGroupBox.Location = New System.Drawing.Point(300, 8)
        Me.periodoGroupBox.Name = "periodoGroupBox"
        Me.periodoGroupBox.Size = New System.Drawing.Size(278, 84)
        Me.periodoGroupBox.TabIndex = 1
        Me.periodoGroupBox.Text = "Período"
        'periodoFinalComboBox
        Me.periodoFinalComboBox.Location = New System.Drawing.Point(62, 49)
        Me.periodoFinalComboBox.Name = "periodoFinalComboBox"
        Me.periodoFinalComboBox.Size = New System.Drawing.Size(170, 21)
        Me.periodoFinalComboBox.TabIndex = 3
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 52)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Final"
        'periodoInicialComboBox
        Me.periodoInicialComboBox.Location = New System.Drawing.Point(62, 20)
        Me.periodoInicialComboBox.Name = "periodoInicialComboBox"
        Me.periodoInicialComboBox.Size = New System.Drawing.Size(170, 21)
        Me.periodoInicialComboBox.TabIndex = 1
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(8, 23)
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Inicial"
        'ativoRelatorioCheckBox
        Me.ativoRelatorioCheckBox.Location = New System.Drawing.Point(8, 307)
        Me.ativoRelatorioCheckBox.Name = "ativoRelatorioCheckBox"
        Me.ativoRelatorioCheckBox.Size = New System.Drawing.Size(122, 17)
        Me.ativoRelatorioCheckBox.TabIndex = 5
        Me.ativoRelatorioCheckBox.Text = "Somente ativos"
        Me.ativoRelatorioCheckBox.UseVisualStyleBackColor = True
        'prioridadeRadioButton
        Me.prioridadeRadioButton.Location = New System.Drawing.Point(102, 20)
        Me.prioridadeRadioButton.Name = "prioridadeRadioButton"
        Me.prioridadeRadioButton.Size = New System.Drawing.Size(94, 17)
        Me.prioridadeRadioButton.TabIndex = 1
        Me.prioridadeRadioButton.Text = "Prioridade"
        Me.prioridadeRadioButton.UseVisualStyleBackColor = True
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.descontosCheckBox)
        Me.GroupBox2.Controls.Add(Me.vencimentosCheckBox)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 98)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(278, 55)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.Text = "Tipo"
        'descontosCheckBox
        Me.descontosCheckBox.Location = New System.Drawing.Point(123, 20)
        Me.descontosCheckBox.Name = "descontosCheckBox"
        Me.descontosCheckBox.Size = New System.Drawing.Size(87, 17)
        Me.descontosCheckBox.TabIndex = 1
        Me.descontosCheckBox.Text = "Descontos"
        Me.descontosCheckBox.UseVisualStyleBackColor = True
        'vencimentosCheckBox
        Me.vencimentosCheckBox.Location = New System.Drawing.Point(8, 20)
        Me.vencimentosCheckBox.Name = "vencimentosCheckBox"
        Me.vencimentosCheckBox.Size = New System.Drawing.Size(101, 17)
        Me.vencimentosCheckBox.TabIndex = 0
        Me.vencimentosCheckBox.Text = "Vencimentos"
        Me.vencimentosCheckBox.UseVisualStyleBackColor = True
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.IRRFCheckBox)
        Me.GroupBox3.Controls.Add(Me.INSSCheckBox)
        Me.GroupBox3.Controls.Add(Me.RPPSCheckBox)
        Me.GroupBox3.Controls.Add(Me.FGTSCheckBox)
        Me.GroupBox3.Controls.Add(Me.EmpenhoCheckBox)
        Me.GroupBox3.Controls.Add(Me.decimoTerCheckBox)
        Me.GroupBox3.Location = New System.Drawing.Point(300, 98)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(278, 113)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.Text = "Incidências"
        'IRRFCheckBox
        Me.IRRFCheckBox.Location = New System.Drawing.Point(102, 49)
        Me.IRRFCheckBox.Name = "IRRFCheckBox"
        Me.IRRFCheckBox.Size = New System.Drawing.Size(80, 17)
        Me.IRRFCheckBox.TabIndex = 3
        Me.IRRFCheckBox.Text = "IRRF"
        Me.IRRFCheckBox.UseVisualStyleBackColor = True
        'INSSCheckBox
        Me.INSSCheckBox.Location = New System.Drawing.Point(8, 20)
        Me.INSSCheckBox.Name = "INSSCheckBox"
        Me.INSSCheckBox.Size = New System.Drawing.Size(80, 17)
        Me.INSSCheckBox.TabIndex = 0
        Me.INSSCheckBox.Text = "INSS"
        Me.INSSCheckBox.UseVisualStyleBackColor = True
        'RPPSCheckBox
        Me.RPPSCheckBox.Location = New System.Drawing.Point(102, 20)
        Me.RPPSCheckBox.Name = "RPPSCheckBox"
        Me.RPPSCheckBox.Size = New System.Drawing.Size(80, 17)
        Me.RPPSCheckBox.TabIndex = 1
        Me.RPPSCheckBox.Text = "RPPS"
        Me.RPPSCheckBox.UseVisualStyleBackColor = True
        'FGTSCheckBox
        Me.FGTSCheckBox.Location = New System.Drawing.Point(8, 49)
        Me.FGTSCheckBox.Name = "FGTSCheckBox"
        Me.FGTSCheckBox.Size = New System.Drawing.Size(80, 17)
        Me.FGTSCheckBox.TabIndex = 2
        Me.FGTSCheckBox.Text = "FGTS"
        Me.FGTSCheckBox.UseVisualStyleBackColor = True
        'EmpenhoCheckBox
        Me.EmpenhoCheckBox.Location = New System.Drawing.Point(8, 78)
        Me.EmpenhoCheckBox.Name = "EmpenhoCheckBox"
        Me.EmpenhoCheckBox.Size = New System.Drawing.Size(80, 17)
        Me.EmpenhoCheckBox.TabIndex = 4
        Me.EmpenhoCheckBox.Text = "Empenho"
        Me.EmpenhoCheckBox.UseVisualStyleBackColor = True
        'decimoTerCheckBox
        Me.decimoTerCheckBox.Location = New System.Drawing.Point(102, 78)
        Me.decimoTerCheckBox.Name = "decimoTerCheckBox"
        Me.decimoTerCheckBox.Size = New System.Drawing.Size(101, 17)
        Me.decimoTerCheckBox.TabIndex = 5
        Me.decimoTerCheckBox.Text = "13º Salário"
        Me.decimoTerCheckBox.UseVisualStyleBackColor = True
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.inssRelatorioComboBox)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.decimoTerRelarorioComboBox)
        Me.GroupBox5.Controls.Add(Me.empenhoRelatorioComboBox)
        Me.GroupBox5.Controls.Add(Me.rppsRelatorioComboBox)
        Me.GroupBox5.Controls.Add(Me.Label50)
        Me.GroupBox5.Controls.Add(Me.irrfRelatorioComboBox)
        Me.GroupBox5.Controls.Add(Me.Label49)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.Label46)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Controls.Add(Me.fgtsRelatorioComboBox)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 217)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(572, 84)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.Text = "Filtros"
        'inssRelatorioComboBox
        Me.inssRelatorioComboBox.Location = New System.Drawing.Point(62, 20)
        Me.inssRelatorioComboBox.Name = "inssRelatorioComboBox"
        Me.inssRelatorioComboBox.Size = New System.Drawing.Size(90, 21)
        Me.inssRelatorioComboBox.TabIndex = 1
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "INSS"
        'decimoTerRelarorioComboBox
        Me.decimoTerRelarorioComboBox.Location = New System.Drawing.Point(402, 49)
        Me.decimoTerRelarorioComboBox.Name = "decimoTerRelarorioComboBox"
        Me.decimoTerRelarorioComboBox.Size = New System.Drawing.Size(90, 21)
        Me.decimoTerRelarorioComboBox.TabIndex = 11
        'empenhoRelatorioComboBox
        Me.empenhoRelatorioComboBox.Location = New System.Drawing.Point(220, 49)
        Me.empenhoRelatorioComboBox.Name = "empenhoRelatorioComboBox"
        Me.empenhoRelatorioComboBox.Size = New System.Drawing.Size(90, 21)
        Me.empenhoRelatorioComboBox.TabIndex = 9
        'rppsRelatorioComboBox
        Me.rppsRelatorioComboBox.Location = New System.Drawing.Point(220, 20)
        Me.rppsRelatorioComboBox.Name = "rppsRelatorioComboBox"
        Me.rppsRelatorioComboBox.Size = New System.Drawing.Size(90, 21)
        Me.rppsRelatorioComboBox.TabIndex = 3
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(166, 23)
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 2
        Me.Label50.Text = "RPPS"
        'irrfRelatorioComboBox
        Me.irrfRelatorioComboBox.Location = New System.Drawing.Point(62, 49)
        Me.irrfRelatorioComboBox.Name = "irrfRelatorioComboBox"
        Me.irrfRelatorioComboBox.Size = New System.Drawing.Size(90, 21)
        Me.irrfRelatorioComboBox.TabIndex = 7
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(324, 23)
        Me.Label49.Name = "Label49"
        Me.Label49.TabIndex = 4
        Me.Label49.Text = "FGTS"
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(8, 52)
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 6
        Me.Label44.Text = "IRRF"
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(166, 52)
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 8
        Me.Label46.Text = "Empenho"
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(324, 52)
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 10
        Me.Label45.Text = "13º Salário"
        'fgtsRelatorioComboBox
        Me.fgtsRelatorioComboBox.Location = New System.Drawing.Point(378, 20)
        Me.fgtsRelatorioComboBox.Name = "fgtsRelatorioComboBox"
        Me.fgtsRelatorioComboBox.Size = New System.Drawing.Size(90, 21)
        Me.fgtsRelatorioComboBox.TabIndex = 5
        'TabPrincipal
        Me.TabPrincipal.Controls.Add(Me.parametrosPage)
        Me.TabPrincipal.Controls.Add(Me.IncidenciasPage)
        Me.TabPrincipal.Controls.Add(Me.formulaTabPage)
        Me.TabPrincipal.Controls.Add(Me.baseCalculoPage)
        Me.TabPrincipal.Controls.Add(Me.contabilizacaoTabPage)
        Me.TabPrincipal.Controls.Add(Me.DIRFTabPage)
        Me.TabPrincipal.Controls.Add(Me.eSocialTabPage)
        Me.TabPrincipal.Controls.Add(Me.eConsignadoTabPage)
        Me.TabPrincipal.Location = New System.Drawing.Point(8, 156)
        Me.TabPrincipal.Name = "TabPrincipal"
        Me.TabPrincipal.Size = New System.Drawing.Size(808, 430)
        Me.TabPrincipal.TabIndex = 1
        'parametrosPage
        Me.parametrosPage.Controls.Add(Me.lancamentoGroupBox)
        Me.parametrosPage.Controls.Add(Me.parametrosGroupBox)
        Me.parametrosPage.Controls.Add(Me.calculoAniversarioGroupBox)
        Me.parametrosPage.Controls.Add(Me.categoriaGroupBox)
        Me.parametrosPage.Controls.Add(Me.OutrosParametrosGroupBox)
        Me.parametrosPage.Controls.Add(Me.ShapeContainer1)
        Me.parametrosPage.Location = New System.Drawing.Point(4, 22)
        Me.parametrosPage.Name = "parametrosPage"
        Me.parametrosPage.Padding = New System.Windows.Forms.Padding(3)
        Me.parametrosPage.Size = New System.Drawing.Size(800, 404)
        Me.parametrosPage.AutoScroll = True
        Me.parametrosPage.TabIndex = 0
        Me.parametrosPage.Text = "Parâmetros"
        'lancamentoGroupBox
        Me.lancamentoGroupBox.Controls.Add(Me.itemComboBox)
        Me.lancamentoGroupBox.Controls.Add(Me.lancamentoComboBox)
        Me.lancamentoGroupBox.Controls.Add(Me.Label4)
        Me.lancamentoGroupBox.Controls.Add(Me.Label1)
        Me.lancamentoGroupBox.Location = New System.Drawing.Point(8, 8)
        Me.lancamentoGroupBox.Name = "lancamentoGroupBox"
        Me.lancamentoGroupBox.Size = New System.Drawing.Size(384, 84)
        Me.lancamentoGroupBox.TabIndex = 0
        Me.lancamentoGroupBox.Text = "Lançamento"
        'itemComboBox
        Me.itemComboBox.Items.AddRange(New Object() {"Direto", "Variável"})
        Me.itemComboBox.Location = New System.Drawing.Point(62, 49)
        Me.itemComboBox.Name = "itemComboBox"
        Me.itemComboBox.Size = New System.Drawing.Size(170, 21)
        Me.itemComboBox.TabIndex = 3
        'lancamentoComboBox
        Me.lancamentoComboBox.Items.AddRange(New Object() {"Fixo", "Horas", "Valores"})
        Me.lancamentoComboBox.Location = New System.Drawing.Point(80, 20)
        Me.lancamentoComboBox.Name = "lancamentoComboBox"
        Me.lancamentoComboBox.Size = New System.Drawing.Size(170, 21)
        Me.lancamentoComboBox.TabIndex = 1
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Item"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Lançamento"
        'parametrosGroupBox
        Me.parametrosGroupBox.Controls.Add(Me.siopeRemuneracaoCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.calcuPropDiasTrabCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.siopeVencimentoCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.atuarialCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.recalFinalCalculoCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.recalBasePrevidenciaCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.portTranpTotalBrutoLiquidoCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.margConsigCompulsorioDVDCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.margConsignavelDVDCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.naoUnificaAuxDoencaCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.portTranTotalMesCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.calcuAuxDoeSomAcidTraCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.naoUnifLincMaterCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.naoCalAuxDoencaCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.propTempServicoCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.valItemIntCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.naoCalLincMatCheckBox)
        Me.parametrosGroupBox.Controls.Add(Me.oculHolWebCheckBox)
        Me.parametrosGroupBox.Location = New System.Drawing.Point(8, 98)
        Me.parametrosGroupBox.Name = "parametrosGroupBox"
        Me.parametrosGroupBox.Size = New System.Drawing.Size(784, 200)
        Me.parametrosGroupBox.TabIndex = 2
        Me.parametrosGroupBox.Text = "Parâmetros"
        'siopeRemuneracaoCheckBox
        Me.siopeRemuneracaoCheckBox.Location = New System.Drawing.Point(8, 165)
        Me.siopeRemuneracaoCheckBox.Name = "siopeRemuneracaoCheckBox"
        Me.siopeRemuneracaoCheckBox.Size = New System.Drawing.Size(143, 17)
        Me.siopeRemuneracaoCheckBox.TabIndex = 16
        Me.siopeRemuneracaoCheckBox.Text = "SIOPE remuneração"
        Me.siopeRemuneracaoCheckBox.UseVisualStyleBackColor = True
        'calcuPropDiasTrabCheckBox
        Me.calcuPropDiasTrabCheckBox.Location = New System.Drawing.Point(462, 20)
        Me.calcuPropDiasTrabCheckBox.Name = "calcuPropDiasTrabCheckBox"
        Me.calcuPropDiasTrabCheckBox.Size = New System.Drawing.Size(255, 17)
        Me.calcuPropDiasTrabCheckBox.TabIndex = 2
        Me.calcuPropDiasTrabCheckBox.Text = "Proporcional aos dias trabalhados"
        Me.calcuPropDiasTrabCheckBox.UseVisualStyleBackColor = True
        'siopeVencimentoCheckBox
        Me.siopeVencimentoCheckBox.Location = New System.Drawing.Point(563, 136)
        Me.siopeVencimentoCheckBox.Name = "siopeVencimentoCheckBox"
        Me.siopeVencimentoCheckBox.Size = New System.Drawing.Size(136, 17)
        Me.siopeVencimentoCheckBox.TabIndex = 15
        Me.siopeVencimentoCheckBox.Text = "SIOPE vencimento"
        Me.siopeVencimentoCheckBox.UseVisualStyleBackColor = True
        'atuarialCheckBox
        Me.atuarialCheckBox.Location = New System.Drawing.Point(469, 136)
        Me.atuarialCheckBox.Name = "atuarialCheckBox"
        Me.atuarialCheckBox.Size = New System.Drawing.Size(80, 17)
        Me.atuarialCheckBox.TabIndex = 14
        Me.atuarialCheckBox.Text = "Atuarial"
        Me.atuarialCheckBox.UseVisualStyleBackColor = True
        'recalFinalCalculoCheckBox
        Me.recalFinalCalculoCheckBox.Location = New System.Drawing.Point(228, 136)
        Me.recalFinalCalculoCheckBox.Name = "recalFinalCalculoCheckBox"
        Me.recalFinalCalculoCheckBox.Size = New System.Drawing.Size(227, 17)
        Me.recalFinalCalculoCheckBox.TabIndex = 13
        Me.recalFinalCalculoCheckBox.Text = "Recalcula no final do cálculo"
        Me.recalFinalCalculoCheckBox.UseVisualStyleBackColor = True
        'recalBasePrevidenciaCheckBox
        Me.recalBasePrevidenciaCheckBox.Location = New System.Drawing.Point(8, 136)
        Me.recalBasePrevidenciaCheckBox.Name = "recalBasePrevidenciaCheckBox"
        Me.recalBasePrevidenciaCheckBox.Size = New System.Drawing.Size(206, 17)
        Me.recalBasePrevidenciaCheckBox.TabIndex = 12
        Me.recalBasePrevidenciaCheckBox.Text = "Recalcula base previdência"
        Me.recalBasePrevidenciaCheckBox.UseVisualStyleBackColor = True
        'portTranpTotalBrutoLiquidoCheckBox
        Me.portTranpTotalBrutoLiquidoCheckBox.Location = New System.Drawing.Point(8, 107)
        Me.portTranpTotalBrutoLiquidoCheckBox.Name = "portTranpTotalBrutoLiquidoCheckBox"
        Me.portTranpTotalBrutoLiquidoCheckBox.Size = New System.Drawing.Size(297, 17)
        Me.portTranpTotalBrutoLiquidoCheckBox.TabIndex = 9
        Me.portTranpTotalBrutoLiquidoCheckBox.Text = "Portaria transporte total bruto/líquido"
        Me.portTranpTotalBrutoLiquidoCheckBox.UseVisualStyleBackColor = True
        'margConsigCompulsorioDVDCheckBox
        Me.margConsigCompulsorioDVDCheckBox.Location = New System.Drawing.Point(483, 107)
        Me.margConsigCompulsorioDVDCheckBox.Name = "margConsigCompulsorioDVDCheckBox"
        Me.margConsigCompulsorioDVDCheckBox.Size = New System.Drawing.Size(234, 17)
        Me.margConsigCompulsorioDVDCheckBox.TabIndex = 11
        Me.margConsigCompulsorioDVDCheckBox.Text = "Margem consignável compulsório"
        Me.margConsigCompulsorioDVDCheckBox.UseVisualStyleBackColor = True
        'margConsignavelDVDCheckBox
        Me.margConsignavelDVDCheckBox.Location = New System.Drawing.Point(319, 107)
        Me.margConsignavelDVDCheckBox.Name = "margConsignavelDVDCheckBox"
        Me.margConsignavelDVDCheckBox.Size = New System.Drawing.Size(150, 17)
        Me.margConsignavelDVDCheckBox.TabIndex = 10
        Me.margConsignavelDVDCheckBox.Text = "Margem consignável"
        Me.margConsignavelDVDCheckBox.UseVisualStyleBackColor = True
        'naoUnificaAuxDoencaCheckBox
        Me.naoUnificaAuxDoencaCheckBox.Location = New System.Drawing.Point(249, 49)
        Me.naoUnificaAuxDoencaCheckBox.Name = "naoUnificaAuxDoencaCheckBox"
        Me.naoUnificaAuxDoencaCheckBox.Size = New System.Drawing.Size(206, 17)
        Me.naoUnificaAuxDoencaCheckBox.TabIndex = 4
        Me.naoUnificaAuxDoencaCheckBox.Text = "Não unifica auxílio doença"
        Me.naoUnificaAuxDoencaCheckBox.UseVisualStyleBackColor = True
        'portTranTotalMesCheckBox
        Me.portTranTotalMesCheckBox.Location = New System.Drawing.Point(539, 78)
        Me.portTranTotalMesCheckBox.Name = "portTranTotalMesCheckBox"
        Me.portTranTotalMesCheckBox.Size = New System.Drawing.Size(227, 17)
        Me.portTranTotalMesCheckBox.TabIndex = 8
        Me.portTranTotalMesCheckBox.Text = "Portaria transporte total mês"
        Me.portTranTotalMesCheckBox.UseVisualStyleBackColor = True
        'calcuAuxDoeSomAcidTraCheckBox
        Me.calcuAuxDoeSomAcidTraCheckBox.Location = New System.Drawing.Point(469, 49)
        Me.calcuAuxDoeSomAcidTraCheckBox.Name = "calcuAuxDoeSomAcidTraCheckBox"
        Me.calcuAuxDoeSomAcidTraCheckBox.Size = New System.Drawing.Size(290, 17)
        Me.calcuAuxDoeSomAcidTraCheckBox.TabIndex = 5
        Me.calcuAuxDoeSomAcidTraCheckBox.Text = "Auxílio doença só acidente de trabalho"
        Me.calcuAuxDoeSomAcidTraCheckBox.UseVisualStyleBackColor = True
        'naoUnifLincMaterCheckBox
        Me.naoUnifLincMaterCheckBox.Location = New System.Drawing.Point(284, 78)
        Me.naoUnifLincMaterCheckBox.Name = "naoUnifLincMaterCheckBox"
        Me.naoUnifLincMaterCheckBox.Size = New System.Drawing.Size(241, 17)
        Me.naoUnifLincMaterCheckBox.TabIndex = 7
        Me.naoUnifLincMaterCheckBox.Text = "Não unifica licença maternidade"
        Me.naoUnifLincMaterCheckBox.UseVisualStyleBackColor = True
        'naoCalAuxDoencaCheckBox
        Me.naoCalAuxDoencaCheckBox.Location = New System.Drawing.Point(8, 49)
        Me.naoCalAuxDoencaCheckBox.Name = "naoCalAuxDoencaCheckBox"
        Me.naoCalAuxDoencaCheckBox.Size = New System.Drawing.Size(227, 17)
        Me.naoCalAuxDoencaCheckBox.TabIndex = 3
        Me.naoCalAuxDoencaCheckBox.Text = "Não calcula no auxílio doença"
        Me.naoCalAuxDoencaCheckBox.UseVisualStyleBackColor = True
        'propTempServicoCheckBox
        Me.propTempServicoCheckBox.Location = New System.Drawing.Point(200, 20)
        Me.propTempServicoCheckBox.Name = "propTempServicoCheckBox"
        Me.propTempServicoCheckBox.Size = New System.Drawing.Size(248, 17)
        Me.propTempServicoCheckBox.TabIndex = 1
        Me.propTempServicoCheckBox.Text = "Proporcional ao tempo de serviço"
        Me.propTempServicoCheckBox.UseVisualStyleBackColor = True
        'valItemIntCheckBox
        Me.valItemIntCheckBox.Location = New System.Drawing.Point(8, 20)
        Me.valItemIntCheckBox.Name = "valItemIntCheckBox"
        Me.valItemIntCheckBox.Size = New System.Drawing.Size(178, 17)
        Me.valItemIntCheckBox.TabIndex = 0
        Me.valItemIntCheckBox.Text = "Valor do item integral"
        Me.valItemIntCheckBox.UseVisualStyleBackColor = True
        'naoCalLincMatCheckBox
        Me.naoCalLincMatCheckBox.Location = New System.Drawing.Point(8, 78)
        Me.naoCalLincMatCheckBox.Name = "naoCalLincMatCheckBox"
        Me.naoCalLincMatCheckBox.Size = New System.Drawing.Size(262, 17)
        Me.naoCalLincMatCheckBox.TabIndex = 6
        Me.naoCalLincMatCheckBox.Text = "Não calcula na licença maternidade"
        Me.naoCalLincMatCheckBox.UseVisualStyleBackColor = True
        'oculHolWebCheckBox
        Me.oculHolWebCheckBox.Location = New System.Drawing.Point(165, 165)
        Me.oculHolWebCheckBox.Name = "oculHolWebCheckBox"
        Me.oculHolWebCheckBox.Size = New System.Drawing.Size(178, 17)
        Me.oculHolWebCheckBox.TabIndex = 17
        Me.oculHolWebCheckBox.Text = "Oculta no holerith web"
        Me.oculHolWebCheckBox.UseVisualStyleBackColor = True
        'calculoAniversarioGroupBox
        Me.calculoAniversarioGroupBox.Controls.Add(Me.naoCalcula12CheckBox)
        Me.calculoAniversarioGroupBox.Controls.Add(Me.novCalcAniNovDezCheckBox)
        Me.calculoAniversarioGroupBox.Controls.Add(Me.naoPagaProAnoAdmCheckBox)
        Me.calculoAniversarioGroupBox.Controls.Add(Me.quantMesesAteMesAniCheckBox)
        Me.calculoAniversarioGroupBox.Controls.Add(Me.janCalAniJanFevCheckBox)
        Me.calculoAniversarioGroupBox.Location = New System.Drawing.Point(8, 304)
        Me.calculoAniversarioGroupBox.Name = "calculoAniversarioGroupBox"
        Me.calculoAniversarioGroupBox.Size = New System.Drawing.Size(384, 171)
        Me.calculoAniversarioGroupBox.TabIndex = 3
        Me.calculoAniversarioGroupBox.Text = "Cálculo no Aniversário"
        'naoCalcula12CheckBox
        Me.naoCalcula12CheckBox.Location = New System.Drawing.Point(8, 136)
        Me.naoCalcula12CheckBox.Name = "naoCalcula12CheckBox"
        Me.naoCalcula12CheckBox.Size = New System.Drawing.Size(164, 17)
        Me.naoCalcula12CheckBox.TabIndex = 4
        Me.naoCalcula12CheckBox.Text = "Não calcula 12 meses"
        Me.naoCalcula12CheckBox.UseVisualStyleBackColor = True
        'novCalcAniNovDezCheckBox
        Me.novCalcAniNovDezCheckBox.Location = New System.Drawing.Point(8, 107)
        Me.novCalcAniNovDezCheckBox.Name = "novCalcAniNovDezCheckBox"
        Me.novCalcAniNovDezCheckBox.Size = New System.Drawing.Size(388, 17)
        Me.novCalcAniNovDezCheckBox.TabIndex = 3
        Me.novCalcAniNovDezCheckBox.Text = "Novembro calcula aniversários de novembro e dezembro"
        Me.novCalcAniNovDezCheckBox.UseVisualStyleBackColor = True
        'naoPagaProAnoAdmCheckBox
        Me.naoPagaProAnoAdmCheckBox.Location = New System.Drawing.Point(8, 78)
        Me.naoPagaProAnoAdmCheckBox.Name = "naoPagaProAnoAdmCheckBox"
        Me.naoPagaProAnoAdmCheckBox.Size = New System.Drawing.Size(304, 17)
        Me.naoPagaProAnoAdmCheckBox.TabIndex = 2
        Me.naoPagaProAnoAdmCheckBox.Text = "Não paga proporcional no ano da admissão"
        Me.naoPagaProAnoAdmCheckBox.UseVisualStyleBackColor = True
        'quantMesesAteMesAniCheckBox
        Me.quantMesesAteMesAniCheckBox.Location = New System.Drawing.Point(8, 49)
        Me.quantMesesAteMesAniCheckBox.Name = "quantMesesAteMesAniCheckBox"
        Me.quantMesesAteMesAniCheckBox.Size = New System.Drawing.Size(283, 17)
        Me.quantMesesAteMesAniCheckBox.TabIndex = 1
        Me.quantMesesAteMesAniCheckBox.Text = "Quantidade de meses até o aniversário"
        Me.quantMesesAteMesAniCheckBox.UseVisualStyleBackColor = True
        'janCalAniJanFevCheckBox
        Me.janCalAniJanFevCheckBox.Location = New System.Drawing.Point(8, 20)
        Me.janCalAniJanFevCheckBox.Name = "janCalAniJanFevCheckBox"
        Me.janCalAniJanFevCheckBox.Size = New System.Drawing.Size(381, 17)
        Me.janCalAniJanFevCheckBox.TabIndex = 0
        Me.janCalAniJanFevCheckBox.Text = "Janeiro calcula aniversários de janeiro e fevereiro"
        Me.janCalAniJanFevCheckBox.UseVisualStyleBackColor = True
        'categoriaGroupBox
        Me.categoriaGroupBox.Controls.Add(Me.anivVinculo03TextBox)
        Me.categoriaGroupBox.Controls.Add(Me.anivVinculo02TextBox)
        Me.categoriaGroupBox.Controls.Add(Me.anivVinculo01TextBox)
        Me.categoriaGroupBox.Controls.Add(Me.mesAniversarioComboBox)
        Me.categoriaGroupBox.Controls.Add(Me.calculaComboBox)
        Me.categoriaGroupBox.Controls.Add(Me.mesAniversarioLabel)
        Me.categoriaGroupBox.Controls.Add(Me.Label2)
        Me.categoriaGroupBox.Controls.Add(Me.Label23)
        Me.categoriaGroupBox.Location = New System.Drawing.Point(406, 304)
        Me.categoriaGroupBox.Name = "categoriaGroupBox"
        Me.categoriaGroupBox.Size = New System.Drawing.Size(384, 113)
        Me.categoriaGroupBox.TabIndex = 4
        Me.categoriaGroupBox.Text = "Categoria"
        'anivVinculo03TextBox
        Me.anivVinculo03TextBox.Location = New System.Drawing.Point(156, 78)
        Me.anivVinculo03TextBox.Name = "anivVinculo03TextBox"
        Me.anivVinculo03TextBox.Size = New System.Drawing.Size(40, 20)
        Me.anivVinculo03TextBox.TabIndex = 7
        'anivVinculo02TextBox
        Me.anivVinculo02TextBox.Location = New System.Drawing.Point(112, 78)
        Me.anivVinculo02TextBox.Name = "anivVinculo02TextBox"
        Me.anivVinculo02TextBox.Size = New System.Drawing.Size(40, 20)
        Me.anivVinculo02TextBox.TabIndex = 6
        'anivVinculo01TextBox
        Me.anivVinculo01TextBox.Location = New System.Drawing.Point(68, 78)
        Me.anivVinculo01TextBox.Name = "anivVinculo01TextBox"
        Me.anivVinculo01TextBox.Size = New System.Drawing.Size(40, 20)
        Me.anivVinculo01TextBox.TabIndex = 5
        'mesAniversarioComboBox
        Me.mesAniversarioComboBox.Items.AddRange(New Object() {"01 - Mês Corrente", "02 - Mês Posterior"})
        Me.mesAniversarioComboBox.Location = New System.Drawing.Point(110, 49)
        Me.mesAniversarioComboBox.Name = "mesAniversarioComboBox"
        Me.mesAniversarioComboBox.Size = New System.Drawing.Size(170, 21)
        Me.mesAniversarioComboBox.TabIndex = 3
        'calculaComboBox
        Me.calculaComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.calculaComboBox.Location = New System.Drawing.Point(62, 20)
        Me.calculaComboBox.Name = "calculaComboBox"
        Me.calculaComboBox.Size = New System.Drawing.Size(170, 21)
        Me.calculaComboBox.TabIndex = 1
        'mesAniversarioLabel
        Me.mesAniversarioLabel.AutoSize = True
        Me.mesAniversarioLabel.Location = New System.Drawing.Point(8, 52)
        Me.mesAniversarioLabel.Name = "mesAniversarioLabel"
        Me.mesAniversarioLabel.TabIndex = 2
        Me.mesAniversarioLabel.Text = "Mês Aniversário"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Calcula"
        'OutrosParametrosGroupBox
        Me.OutrosParametrosGroupBox.Controls.Add(Me.IncorporarSBCheckBox)
        Me.OutrosParametrosGroupBox.Location = New System.Drawing.Point(406, 8)
        Me.OutrosParametrosGroupBox.Name = "OutrosParametrosGroupBox"
        Me.OutrosParametrosGroupBox.Size = New System.Drawing.Size(384, 55)
        Me.OutrosParametrosGroupBox.TabIndex = 1
        Me.OutrosParametrosGroupBox.Text = "Outros Parâmetros"
        'IncorporarSBCheckBox
        Me.IncorporarSBCheckBox.Location = New System.Drawing.Point(8, 20)
        Me.IncorporarSBCheckBox.Name = "IncorporarSBCheckBox"
        Me.IncorporarSBCheckBox.Size = New System.Drawing.Size(199, 17)
        Me.IncorporarSBCheckBox.TabIndex = 0
        Me.IncorporarSBCheckBox.Text = "Incorpora no salário base"
        Me.IncorporarSBCheckBox.UseVisualStyleBackColor = True
        'IncidenciasPage
        Me.IncidenciasPage.Controls.Add(Me.GroupBox6)
        Me.IncidenciasPage.Controls.Add(Me.tipoMediaGroupBox)
        Me.IncidenciasPage.Controls.Add(Me.IncidenciasGroupBox)
        Me.IncidenciasPage.Controls.Add(Me.GroupBox8)
        Me.IncidenciasPage.Controls.Add(Me.ShapeContainer4)
        Me.IncidenciasPage.Location = New System.Drawing.Point(4, 22)
        Me.IncidenciasPage.Name = "IncidenciasPage"
        Me.IncidenciasPage.Padding = New System.Windows.Forms.Padding(3)
        Me.IncidenciasPage.Size = New System.Drawing.Size(800, 404)
        Me.IncidenciasPage.AutoScroll = True
        Me.IncidenciasPage.TabIndex = 0
        Me.IncidenciasPage.Text = "Incidências"
        'ShapeContainer4
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame2})
        Me.ShapeContainer4.Size = New System.Drawing.Size(800, 304)
        Me.ShapeContainer4.TabStop = False
        'principalFrame2
        Me.principalFrame2.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame2.Name = "principalFrame2"
        Me.principalFrame2.Size = New System.Drawing.Size(832, 632)
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.codIncPisPasepComboBox)
        Me.GroupBox6.Location = New System.Drawing.Point(406, 214)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(384, 55)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.Text = "PIS/PASEP"
        'codIncPisPasepComboBox
        Me.codIncPisPasepComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.codIncPisPasepComboBox.Location = New System.Drawing.Point(8, 20)
        Me.codIncPisPasepComboBox.Name = "codIncPisPasepComboBox"
        Me.codIncPisPasepComboBox.Size = New System.Drawing.Size(170, 21)
        Me.codIncPisPasepComboBox.TabIndex = 0
        'tipoMediaGroupBox
        Me.tipoMediaGroupBox.Controls.Add(Me.pesquisaFeriasButton)
        Me.tipoMediaGroupBox.Controls.Add(Me.pesquisaLicencaMaternidadeButton)
        Me.tipoMediaGroupBox.Controls.Add(Me.pesquisa13SalarioButton)
        Me.tipoMediaGroupBox.Controls.Add(Me.rescisaoComboBox)
        Me.tipoMediaGroupBox.Controls.Add(Me.licencaMaternidadeComboBox)
        Me.tipoMediaGroupBox.Controls.Add(Me.licencaPremioComboBox)
        Me.tipoMediaGroupBox.Controls.Add(Me.feriasComboBox)
        Me.tipoMediaGroupBox.Controls.Add(Me.decimoTerceiroComboBox)
        Me.tipoMediaGroupBox.Controls.Add(Me.Label22)
        Me.tipoMediaGroupBox.Controls.Add(Me.Label24)
        Me.tipoMediaGroupBox.Controls.Add(Me.Label25)
        Me.tipoMediaGroupBox.Controls.Add(Me.Label27)
        Me.tipoMediaGroupBox.Controls.Add(Me.Label28)
        Me.tipoMediaGroupBox.Location = New System.Drawing.Point(406, 8)
        Me.tipoMediaGroupBox.Name = "tipoMediaGroupBox"
        Me.tipoMediaGroupBox.Size = New System.Drawing.Size(384, 171)
        Me.tipoMediaGroupBox.TabIndex = 1
        Me.tipoMediaGroupBox.Text = "Médias"
        'pesquisaFeriasButton
        Me.pesquisaFeriasButton.Location = New System.Drawing.Point(236, 20)
        Me.pesquisaFeriasButton.Name = "pesquisaFeriasButton"
        Me.pesquisaFeriasButton.Size = New System.Drawing.Size(28, 22)
        Me.pesquisaFeriasButton.TabIndex = 2
        Me.pesquisaFeriasButton.Text = "..."
        'pesquisaLicencaMaternidadeButton
        Me.pesquisaLicencaMaternidadeButton.Location = New System.Drawing.Point(308, 78)
        Me.pesquisaLicencaMaternidadeButton.Name = "pesquisaLicencaMaternidadeButton"
        Me.pesquisaLicencaMaternidadeButton.Size = New System.Drawing.Size(28, 22)
        Me.pesquisaLicencaMaternidadeButton.TabIndex = 8
        Me.pesquisaLicencaMaternidadeButton.Text = "..."
        'pesquisa13SalarioButton
        Me.pesquisa13SalarioButton.Location = New System.Drawing.Point(260, 49)
        Me.pesquisa13SalarioButton.Name = "pesquisa13SalarioButton"
        Me.pesquisa13SalarioButton.Size = New System.Drawing.Size(28, 22)
        Me.pesquisa13SalarioButton.TabIndex = 5
        Me.pesquisa13SalarioButton.Text = "..."
        'rescisaoComboBox
        Me.rescisaoComboBox.Location = New System.Drawing.Point(68, 136)
        Me.rescisaoComboBox.Name = "rescisaoComboBox"
        Me.rescisaoComboBox.Size = New System.Drawing.Size(170, 21)
        Me.rescisaoComboBox.TabIndex = 12
        'licencaMaternidadeComboBox
        Me.licencaMaternidadeComboBox.Location = New System.Drawing.Point(134, 78)
        Me.licencaMaternidadeComboBox.Name = "licencaMaternidadeComboBox"
        Me.licencaMaternidadeComboBox.Size = New System.Drawing.Size(170, 21)
        Me.licencaMaternidadeComboBox.TabIndex = 7
        'licencaPremioComboBox
        Me.licencaPremioComboBox.Items.AddRange(New Object() {"V - Valores Médio", "H - Horas Média (Período Aquisitivo)", "M - Média 6 meses", "A - Atual/Proporcional", "1 - Horas Média (Últimos 12 meses)", "N - Não", "P - Atual/Proporcional (Período Aquisitivo)"})
        Me.licencaPremioComboBox.Location = New System.Drawing.Point(104, 107)
        Me.licencaPremioComboBox.Name = "licencaPremioComboBox"
        Me.licencaPremioComboBox.Size = New System.Drawing.Size(170, 21)
        Me.licencaPremioComboBox.TabIndex = 10
        'feriasComboBox
        Me.feriasComboBox.Items.AddRange(New Object() {"V - Valores Médio (Período Aquisitivo)", "H - Horas Média (Período Aquisitivo)", "M - Média 6 meses", "A - Atual/Proporcional", "F - Horas Média * Faixa Salarial", "1 - Horas Média (Últimos 12 meses)", "N - Não", "P - Atual/Proporcional (Período Aquisitivo)"})
        Me.feriasComboBox.Location = New System.Drawing.Point(62, 20)
        Me.feriasComboBox.Name = "feriasComboBox"
        Me.feriasComboBox.Size = New System.Drawing.Size(170, 21)
        Me.feriasComboBox.TabIndex = 1
        'decimoTerceiroComboBox
        Me.decimoTerceiroComboBox.Items.AddRange(New Object() {"H - Horas Média (Ano Corrente)", "V - Valores Médio", "C - Valor Seco", "U - Último Salário", "P - Proporcional", "A - Atual/Proporcional", "M - Maternidade", "B - Substituição", "S - Sim", "N - Não", "F - Horas Média * Faixa Salarial"})
        Me.decimoTerceiroComboBox.Location = New System.Drawing.Point(86, 49)
        Me.decimoTerceiroComboBox.Name = "decimoTerceiroComboBox"
        Me.decimoTerceiroComboBox.Size = New System.Drawing.Size(170, 21)
        Me.decimoTerceiroComboBox.TabIndex = 4
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 23)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Férias"
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 52)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "13º Salário"
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(8, 81)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "Licença Maternidade"
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 110)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "Licença Prêmio"
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(8, 139)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 11
        Me.Label28.Text = "Rescisão"
        'IncidenciasGroupBox
        Me.IncidenciasGroupBox.Controls.Add(Me.tetoConstitucionalComboBox)
        Me.IncidenciasGroupBox.Controls.Add(Me.descricaoRaisTextBox)
        Me.IncidenciasGroupBox.Controls.Add(Me.raisTextBox)
        Me.IncidenciasGroupBox.Controls.Add(Me.irrfComboBox)
        Me.IncidenciasGroupBox.Controls.Add(Me.fgtsComboBox)
        Me.IncidenciasGroupBox.Controls.Add(Me.rppsComboBox)
        Me.IncidenciasGroupBox.Controls.Add(Me.inssComboBox)
        Me.IncidenciasGroupBox.Controls.Add(Me.Label21)
        Me.IncidenciasGroupBox.Controls.Add(Me.Label20)
        Me.IncidenciasGroupBox.Controls.Add(Me.Label8)
        Me.IncidenciasGroupBox.Controls.Add(Me.Label9)
        Me.IncidenciasGroupBox.Controls.Add(Me.Label5)
        Me.IncidenciasGroupBox.Controls.Add(Me.Label6)
        Me.IncidenciasGroupBox.Location = New System.Drawing.Point(8, 8)
        Me.IncidenciasGroupBox.Name = "IncidenciasGroupBox"
        Me.IncidenciasGroupBox.Size = New System.Drawing.Size(384, 200)
        Me.IncidenciasGroupBox.TabIndex = 0
        Me.IncidenciasGroupBox.Text = "Incidências"
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.contribuicaoSindicalLaboralCheckBox)
        Me.GroupBox8.Controls.Add(Me.decimoTerceiroCheckBox)
        Me.GroupBox8.Controls.Add(Me.feriasCheckBox)
        Me.GroupBox8.Controls.Add(Me.rescisaoCheckBox)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 214)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(384, 84)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.Text = "Incide em"
        'contribuicaoSindicalLaboralCheckBox
        Me.contribuicaoSindicalLaboralCheckBox.Location = New System.Drawing.Point(102, 49)
        Me.contribuicaoSindicalLaboralCheckBox.Name = "contribuicaoSindicalLaboralCheckBox"
        Me.contribuicaoSindicalLaboralCheckBox.Size = New System.Drawing.Size(227, 17)
        Me.contribuicaoSindicalLaboralCheckBox.TabIndex = 3
        Me.contribuicaoSindicalLaboralCheckBox.Text = "Contribuição sindical laboral"
        Me.contribuicaoSindicalLaboralCheckBox.UseVisualStyleBackColor = True
        'decimoTerceiroCheckBox
        Me.decimoTerceiroCheckBox.Location = New System.Drawing.Point(102, 20)
        Me.decimoTerceiroCheckBox.Name = "decimoTerceiroCheckBox"
        Me.decimoTerceiroCheckBox.Size = New System.Drawing.Size(101, 17)
        Me.decimoTerceiroCheckBox.TabIndex = 1
        Me.decimoTerceiroCheckBox.Text = "13º Salário"
        Me.decimoTerceiroCheckBox.UseVisualStyleBackColor = True
        'feriasCheckBox
        Me.feriasCheckBox.Location = New System.Drawing.Point(8, 20)
        Me.feriasCheckBox.Name = "feriasCheckBox"
        Me.feriasCheckBox.Size = New System.Drawing.Size(80, 17)
        Me.feriasCheckBox.TabIndex = 0
        Me.feriasCheckBox.Text = "Férias"
        Me.feriasCheckBox.UseVisualStyleBackColor = True
        'rescisaoCheckBox
        Me.rescisaoCheckBox.Location = New System.Drawing.Point(8, 49)
        Me.rescisaoCheckBox.Name = "rescisaoCheckBox"
        Me.rescisaoCheckBox.Size = New System.Drawing.Size(80, 17)
        Me.rescisaoCheckBox.TabIndex = 2
        Me.rescisaoCheckBox.Text = "Rescisão"
        Me.rescisaoCheckBox.UseVisualStyleBackColor = True
        'tetoConstitucionalComboBox
        Me.tetoConstitucionalComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.tetoConstitucionalComboBox.Location = New System.Drawing.Point(134, 136)
        Me.tetoConstitucionalComboBox.Name = "tetoConstitucionalComboBox"
        Me.tetoConstitucionalComboBox.Size = New System.Drawing.Size(170, 21)
        Me.tetoConstitucionalComboBox.TabIndex = 9
        'descricaoRaisTextBox
        Me.descricaoRaisTextBox.Location = New System.Drawing.Point(156, 165)
        Me.descricaoRaisTextBox.Name = "descricaoRaisTextBox"
        Me.descricaoRaisTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoRaisTextBox.TabIndex = 12
        'raisTextBox
        Me.raisTextBox.Location = New System.Drawing.Point(62, 165)
        Me.raisTextBox.Name = "raisTextBox"
        Me.raisTextBox.Size = New System.Drawing.Size(90, 20)
        Me.raisTextBox.TabIndex = 11
        'irrfComboBox
        Me.irrfComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.irrfComboBox.Location = New System.Drawing.Point(62, 107)
        Me.irrfComboBox.Name = "irrfComboBox"
        Me.irrfComboBox.Size = New System.Drawing.Size(170, 21)
        Me.irrfComboBox.TabIndex = 7
        'fgtsComboBox
        Me.fgtsComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.fgtsComboBox.Location = New System.Drawing.Point(62, 78)
        Me.fgtsComboBox.Name = "fgtsComboBox"
        Me.fgtsComboBox.Size = New System.Drawing.Size(170, 21)
        Me.fgtsComboBox.TabIndex = 5
        'rppsComboBox
        Me.rppsComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.rppsComboBox.Location = New System.Drawing.Point(62, 49)
        Me.rppsComboBox.Name = "rppsComboBox"
        Me.rppsComboBox.Size = New System.Drawing.Size(170, 21)
        Me.rppsComboBox.TabIndex = 3
        'inssComboBox
        Me.inssComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.inssComboBox.Location = New System.Drawing.Point(62, 20)
        Me.inssComboBox.Name = "inssComboBox"
        Me.inssComboBox.Size = New System.Drawing.Size(170, 21)
        Me.inssComboBox.TabIndex = 1
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 168)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "RAIS"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 139)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Teto Constitucional"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "FGTS"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 110)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "IRRF"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "INSS"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "RPPS"
        'formulaTabPage
        Me.formulaTabPage.Controls.Add(Me.GroupBox14)
        Me.formulaTabPage.Controls.Add(Me.regimeJuridicoGroupBox)
        Me.formulaTabPage.Controls.Add(Me.tipoCadastroGroupBox)
        Me.formulaTabPage.Controls.Add(Me.ShapeContainer5)
        Me.formulaTabPage.Location = New System.Drawing.Point(4, 22)
        Me.formulaTabPage.Name = "formulaTabPage"
        Me.formulaTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.formulaTabPage.Size = New System.Drawing.Size(800, 404)
        Me.formulaTabPage.AutoScroll = True
        Me.formulaTabPage.TabIndex = 0
        Me.formulaTabPage.Text = "Fórmula"
        'ShapeContainer5
        Me.ShapeContainer5.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame3})
        Me.ShapeContainer5.Size = New System.Drawing.Size(800, 265)
        Me.ShapeContainer5.TabStop = False
        'principalFrame3
        Me.principalFrame3.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame3.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame3.Name = "principalFrame3"
        Me.principalFrame3.Size = New System.Drawing.Size(832, 632)
        'FxSalRefButton
        Me.FxSalRefButton.Location = New System.Drawing.Point(228, 20)
        Me.FxSalRefButton.Name = "FxSalRefButton"
        Me.FxSalRefButton.Size = New System.Drawing.Size(28, 22)
        Me.FxSalRefButton.TabIndex = 2
        Me.FxSalRefButton.Text = "..."
        'GroupBox14
        Me.GroupBox14.Controls.Add(Me.divisorComboBox)
        Me.GroupBox14.Controls.Add(Me.percentualTextBox)
        Me.GroupBox14.Controls.Add(Me.variavelTextBox)
        Me.GroupBox14.Controls.Add(Me.operadorComboBox)
        Me.GroupBox14.Controls.Add(Me.Label30)
        Me.GroupBox14.Controls.Add(Me.divisorLabel)
        Me.GroupBox14.Controls.Add(Me.jornadaSemanalLabel)
        Me.GroupBox14.Controls.Add(Me.jornadaMensalLabel)
        Me.GroupBox14.Controls.Add(Me.operadorLabel)
        Me.GroupBox14.Controls.Add(Me.Label26)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(384, 161)
        Me.GroupBox14.TabIndex = 0
        Me.GroupBox14.Text = "Fórmula"
        'divisorComboBox
        Me.divisorComboBox.Location = New System.Drawing.Point(62, 107)
        Me.divisorComboBox.Name = "divisorComboBox"
        Me.divisorComboBox.Size = New System.Drawing.Size(170, 21)
        Me.divisorComboBox.TabIndex = 7
        'percentualTextBox
        Me.percentualTextBox.Location = New System.Drawing.Point(80, 49)
        Me.percentualTextBox.Name = "percentualTextBox"
        Me.percentualTextBox.Size = New System.Drawing.Size(90, 20)
        Me.percentualTextBox.TabIndex = 3
        'variavelTextBox
        Me.variavelTextBox.Location = New System.Drawing.Point(68, 78)
        Me.variavelTextBox.Name = "variavelTextBox"
        Me.variavelTextBox.Size = New System.Drawing.Size(90, 20)
        Me.variavelTextBox.TabIndex = 5
        'operadorComboBox
        Me.operadorComboBox.Location = New System.Drawing.Point(68, 20)
        Me.operadorComboBox.Name = "operadorComboBox"
        Me.operadorComboBox.Size = New System.Drawing.Size(170, 21)
        Me.operadorComboBox.TabIndex = 1
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(8, 52)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Percentual"
        'divisorLabel
        Me.divisorLabel.AutoSize = True
        Me.divisorLabel.Location = New System.Drawing.Point(8, 110)
        Me.divisorLabel.Name = "divisorLabel"
        Me.divisorLabel.TabIndex = 6
        Me.divisorLabel.Text = "Divisor"
        'jornadaSemanalLabel
        Me.jornadaSemanalLabel.AutoSize = True
        Me.jornadaSemanalLabel.Location = New System.Drawing.Point(8, 139)
        Me.jornadaSemanalLabel.Name = "jornadaSemanalLabel"
        Me.jornadaSemanalLabel.TabIndex = 8
        Me.jornadaSemanalLabel.Text = "Jornada Semanal"
        'jornadaMensalLabel
        Me.jornadaMensalLabel.AutoSize = True
        Me.jornadaMensalLabel.Location = New System.Drawing.Point(120, 139)
        Me.jornadaMensalLabel.Name = "jornadaMensalLabel"
        Me.jornadaMensalLabel.TabIndex = 9
        Me.jornadaMensalLabel.Text = "Jornada Mensal"
        'operadorLabel
        Me.operadorLabel.AutoSize = True
        Me.operadorLabel.Location = New System.Drawing.Point(8, 23)
        Me.operadorLabel.Name = "operadorLabel"
        Me.operadorLabel.TabIndex = 0
        Me.operadorLabel.Text = "Operador"
        'regimeJuridicoGroupBox
        Me.regimeJuridicoGroupBox.Controls.Add(Me.valorReferenciaTextBox)
        Me.regimeJuridicoGroupBox.Controls.Add(Me.Label17)
        Me.regimeJuridicoGroupBox.Location = New System.Drawing.Point(406, 8)
        Me.regimeJuridicoGroupBox.Name = "regimeJuridicoGroupBox"
        Me.regimeJuridicoGroupBox.Size = New System.Drawing.Size(384, 55)
        Me.regimeJuridicoGroupBox.TabIndex = 1
        Me.regimeJuridicoGroupBox.Text = "Regime Jurídico"
        'valorReferenciaTextBox
        Me.valorReferenciaTextBox.Location = New System.Drawing.Point(116, 20)
        Me.valorReferenciaTextBox.Name = "valorReferenciaTextBox"
        Me.valorReferenciaTextBox.Size = New System.Drawing.Size(90, 20)
        Me.valorReferenciaTextBox.TabIndex = 1
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Valor Referência"
        'tipoCadastroGroupBox
        Me.tipoCadastroGroupBox.Controls.Add(Me.FxSalRefButton)
        Me.tipoCadastroGroupBox.Controls.Add(Me.Label51)
        Me.tipoCadastroGroupBox.Controls.Add(Me.FxSalRefTextBox)
        Me.tipoCadastroGroupBox.Controls.Add(Me.calcularPropDiasTrabaCheckBox)
        Me.tipoCadastroGroupBox.Controls.Add(Me.baseTextBox)
        Me.tipoCadastroGroupBox.Controls.Add(Me.atualizarBaseAcorSalaMinCheckBox)
        Me.tipoCadastroGroupBox.Controls.Add(Me.Label29)
        Me.tipoCadastroGroupBox.Location = New System.Drawing.Point(8, 175)
        Me.tipoCadastroGroupBox.Name = "tipoCadastroGroupBox"
        Me.tipoCadastroGroupBox.Size = New System.Drawing.Size(784, 84)
        Me.tipoCadastroGroupBox.TabIndex = 2
        Me.tipoCadastroGroupBox.Text = "Tipo de Cadastro"
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(8, 23)
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Faixa Salarial Ref."
        'FxSalRefTextBox
        Me.FxSalRefTextBox.Location = New System.Drawing.Point(134, 20)
        Me.FxSalRefTextBox.Name = "FxSalRefTextBox"
        Me.FxSalRefTextBox.Size = New System.Drawing.Size(90, 20)
        Me.FxSalRefTextBox.TabIndex = 1
        'calcularPropDiasTrabaCheckBox
        Me.calcularPropDiasTrabaCheckBox.Location = New System.Drawing.Point(8, 49)
        Me.calcularPropDiasTrabaCheckBox.Name = "calcularPropDiasTrabaCheckBox"
        Me.calcularPropDiasTrabaCheckBox.Size = New System.Drawing.Size(255, 17)
        Me.calcularPropDiasTrabaCheckBox.TabIndex = 5
        Me.calcularPropDiasTrabaCheckBox.Text = "Proporcional aos dias trabalhados"
        Me.calcularPropDiasTrabaCheckBox.UseVisualStyleBackColor = True
        'baseTextBox
        Me.baseTextBox.Location = New System.Drawing.Point(324, 20)
        Me.baseTextBox.Name = "baseTextBox"
        Me.baseTextBox.Size = New System.Drawing.Size(90, 20)
        Me.baseTextBox.TabIndex = 4
        'atualizarBaseAcorSalaMinCheckBox
        Me.atualizarBaseAcorSalaMinCheckBox.Location = New System.Drawing.Point(277, 49)
        Me.atualizarBaseAcorSalaMinCheckBox.Name = "atualizarBaseAcorSalaMinCheckBox"
        Me.atualizarBaseAcorSalaMinCheckBox.Size = New System.Drawing.Size(255, 17)
        Me.atualizarBaseAcorSalaMinCheckBox.TabIndex = 6
        Me.atualizarBaseAcorSalaMinCheckBox.Text = "Atualiza base pelo salário mínimo"
        Me.atualizarBaseAcorSalaMinCheckBox.UseVisualStyleBackColor = True
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(270, 23)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Base"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 81)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Variável"
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 81)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Vínculos"
        'baseCalculoPage
        Me.baseCalculoPage.Controls.Add(Me.parametroBaseCalculoTextBox)
        Me.baseCalculoPage.Controls.Add(Me.itemTextBox)
        Me.baseCalculoPage.Controls.Add(Me.descricaoItemTextBox)
        Me.baseCalculoPage.Controls.Add(Me.GroupBox7)
        Me.baseCalculoPage.Controls.Add(Me.baseGridControl)
        Me.baseCalculoPage.Controls.Add(Me.Label12)
        Me.baseCalculoPage.Controls.Add(Me.Label42)
        Me.baseCalculoPage.Controls.Add(Me.Label10)
        Me.baseCalculoPage.Controls.Add(Me.baseCalculoPanel)
        Me.baseCalculoPage.Controls.Add(Me.ShapeContainer3)
        Me.baseCalculoPage.Location = New System.Drawing.Point(4, 22)
        Me.baseCalculoPage.Name = "baseCalculoPage"
        Me.baseCalculoPage.Padding = New System.Windows.Forms.Padding(3)
        Me.baseCalculoPage.Size = New System.Drawing.Size(800, 404)
        Me.baseCalculoPage.AutoScroll = True
        Me.baseCalculoPage.TabIndex = 0
        Me.baseCalculoPage.Text = "Base de Cálculo"
        'ShapeContainer3
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame4})
        Me.ShapeContainer3.Size = New System.Drawing.Size(800, 384)
        Me.ShapeContainer3.TabStop = False
        'principalFrame4
        Me.principalFrame4.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame4.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame4.Name = "principalFrame4"
        Me.principalFrame4.Size = New System.Drawing.Size(832, 632)
        'parametroBaseCalculoTextBox
        Me.parametroBaseCalculoTextBox.Location = New System.Drawing.Point(496, 42)
        Me.parametroBaseCalculoTextBox.Name = "parametroBaseCalculoTextBox"
        Me.parametroBaseCalculoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.parametroBaseCalculoTextBox.TabIndex = 5
        'itemTextBox
        Me.itemTextBox.Location = New System.Drawing.Point(62, 42)
        Me.itemTextBox.Name = "itemTextBox"
        Me.itemTextBox.Size = New System.Drawing.Size(90, 20)
        Me.itemTextBox.TabIndex = 2
        'descricaoItemTextBox
        Me.descricaoItemTextBox.Location = New System.Drawing.Point(156, 42)
        Me.descricaoItemTextBox.Name = "descricaoItemTextBox"
        Me.descricaoItemTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoItemTextBox.TabIndex = 3
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.baseSalRefCarEfetivoCheckBox)
        Me.GroupBox7.Controls.Add(Me.baseCalCompeAnteriorCheckBox)
        Me.GroupBox7.Controls.Add(Me.baseCalculoNuncaMenorSalMinCheckBox)
        Me.GroupBox7.Controls.Add(Me.valorBaseIntegralRadioButton)
        Me.GroupBox7.Controls.Add(Me.valorBaseProporcionalRadioButton)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 71)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(784, 132)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.Text = "Base de Cálculo"
        'baseSalRefCarEfetivoCheckBox
        Me.baseSalRefCarEfetivoCheckBox.Location = New System.Drawing.Point(8, 68)
        Me.baseSalRefCarEfetivoCheckBox.Name = "baseSalRefCarEfetivoCheckBox"
        Me.baseSalRefCarEfetivoCheckBox.Size = New System.Drawing.Size(290, 17)
        Me.baseSalRefCarEfetivoCheckBox.TabIndex = 4
        Me.baseSalRefCarEfetivoCheckBox.Text = "Salário de referência do cargo efetivo"
        Me.baseSalRefCarEfetivoCheckBox.UseVisualStyleBackColor = True
        'baseCalCompeAnteriorCheckBox
        Me.baseCalCompeAnteriorCheckBox.Location = New System.Drawing.Point(312, 68)
        Me.baseCalCompeAnteriorCheckBox.Name = "baseCalCompeAnteriorCheckBox"
        Me.baseCalCompeAnteriorCheckBox.Size = New System.Drawing.Size(164, 17)
        Me.baseCalCompeAnteriorCheckBox.TabIndex = 5
        Me.baseCalCompeAnteriorCheckBox.Text = "Competência anterior"
        Me.baseCalCompeAnteriorCheckBox.UseVisualStyleBackColor = True
        'baseCalculoNuncaMenorSalMinCheckBox
        Me.baseCalculoNuncaMenorSalMinCheckBox.Location = New System.Drawing.Point(8, 97)
        Me.baseCalculoNuncaMenorSalMinCheckBox.Name = "baseCalculoNuncaMenorSalMinCheckBox"
        Me.baseCalculoNuncaMenorSalMinCheckBox.Size = New System.Drawing.Size(248, 17)
        Me.baseCalculoNuncaMenorSalMinCheckBox.TabIndex = 6
        Me.baseCalculoNuncaMenorSalMinCheckBox.Text = "Nunca menor que o salário mínimo"
        Me.baseCalculoNuncaMenorSalMinCheckBox.UseVisualStyleBackColor = True
        'valorBaseIntegralRadioButton
        Me.valorBaseIntegralRadioButton.Location = New System.Drawing.Point(114, 20)
        Me.valorBaseIntegralRadioButton.Name = "valorBaseIntegralRadioButton"
        Me.valorBaseIntegralRadioButton.Size = New System.Drawing.Size(80, 17)
        Me.valorBaseIntegralRadioButton.TabIndex = 1
        Me.valorBaseIntegralRadioButton.Text = "Integral"
        Me.valorBaseIntegralRadioButton.UseVisualStyleBackColor = True
        'valorBaseProporcionalRadioButton
        Me.valorBaseProporcionalRadioButton.Location = New System.Drawing.Point(208, 20)
        Me.valorBaseProporcionalRadioButton.Name = "valorBaseProporcionalRadioButton"
        Me.valorBaseProporcionalRadioButton.Size = New System.Drawing.Size(108, 17)
        Me.valorBaseProporcionalRadioButton.TabIndex = 2
        Me.valorBaseProporcionalRadioButton.Text = "Proporcional"
        Me.valorBaseProporcionalRadioButton.UseVisualStyleBackColor = True
        'baseGridControl
        Me.baseGridControl.MainView = Me.baseGridView
        Me.baseGridControl.Location = New System.Drawing.Point(8, 228)
        Me.baseGridControl.Name = "baseGridControl"
        Me.baseGridControl.Size = New System.Drawing.Size(784, 150)
        Me.baseGridControl.TabIndex = 8
        'baseGridView
        Me.baseGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colItem, Me.colDescricaoItem, Me.colItemBase, Me.colProporcional})
        Me.baseGridView.GridControl = Me.baseGridControl
        Me.baseGridView.Name = "baseGridView"
        Me.baseGridView.OptionsView.ShowGroupPanel = False
        'colItem
        Me.colItem.Caption = "Item"
        Me.colItem.FieldName = "Item"
        Me.colItem.Name = "colItem"
        Me.colItem.VisibleIndex = 0
        'colDescricaoItem
        Me.colDescricaoItem.Caption = "Descrição"
        Me.colDescricaoItem.FieldName = "DescricaoItem"
        Me.colDescricaoItem.Name = "colDescricaoItem"
        Me.colDescricaoItem.VisibleIndex = 1
        'colItemBase
        Me.colItemBase.Caption = "Item Base"
        Me.colItemBase.FieldName = "ItemBase"
        Me.colItemBase.Name = "colItemBase"
        Me.colItemBase.VisibleIndex = 2
        'colProporcional
        Me.colProporcional.Caption = "Proporcional"
        Me.colProporcional.FieldName = "Proporcional"
        Me.colProporcional.Name = "colProporcional"
        Me.colProporcional.VisibleIndex = 3
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 45)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Item"
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(430, 45)
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 4
        Me.Label42.Text = "Parâmetro"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Valor da base:"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 212)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Itens da base de cálculo"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Opções da base"
        'baseCalculoPanel
        Me.baseCalculoPanel.Controls.Add(Me.baseCalculoToolStrip)
        Me.baseCalculoPanel.Location = New System.Drawing.Point(8, 8)
        Me.baseCalculoPanel.Name = "baseCalculoPanel"
        Me.baseCalculoPanel.Size = New System.Drawing.Size(784, 28)
        Me.baseCalculoPanel.TabIndex = 0
        'baseCalculoToolStrip
        Me.baseCalculoToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoBaseButton, Me.salvarBaseButton, Me.excluirBaseButton, Me.cancelarBaseButton, Me.ToolStripSeparator2})
        Me.baseCalculoToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.baseCalculoToolStrip.Name = "baseCalculoToolStrip"
        Me.baseCalculoToolStrip.Size = New System.Drawing.Size(840, 25)
        Me.baseCalculoToolStrip.TabIndex = 0
        'novoBaseButton
        Me.novoBaseButton.Name = "novoBaseButton"
        Me.novoBaseButton.Text = "Novo"
        'salvarBaseButton
        Me.salvarBaseButton.Name = "salvarBaseButton"
        Me.salvarBaseButton.Text = "Salvar"
        'excluirBaseButton
        Me.excluirBaseButton.Name = "excluirBaseButton"
        Me.excluirBaseButton.Text = "Excluir"
        'cancelarBaseButton
        Me.cancelarBaseButton.Name = "cancelarBaseButton"
        Me.cancelarBaseButton.Text = "Cancelar"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        'contabilizacaoTabPage
        Me.contabilizacaoTabPage.Controls.Add(Me.receitaOrcamentariaGroupBox)
        Me.contabilizacaoTabPage.Controls.Add(Me.fichaReceitaGroupBox)
        Me.contabilizacaoTabPage.Controls.Add(Me.cancelarEmpenhoComboBox)
        Me.contabilizacaoTabPage.Controls.Add(Me.empenhoComboBox)
        Me.contabilizacaoTabPage.Controls.Add(Me.empenhoLabel)
        Me.contabilizacaoTabPage.Controls.Add(Me.Label40)
        Me.contabilizacaoTabPage.Controls.Add(Me.subElementoPanel)
        Me.contabilizacaoTabPage.Controls.Add(Me.codigoBancoTextBox)
        Me.contabilizacaoTabPage.Controls.Add(Me.descricaobancoTextBox)
        Me.contabilizacaoTabPage.Controls.Add(Me.Label52)
        Me.contabilizacaoTabPage.Controls.Add(Me.Label53)
        Me.contabilizacaoTabPage.Controls.Add(Me.ShapeContainer6)
        Me.contabilizacaoTabPage.Location = New System.Drawing.Point(4, 22)
        Me.contabilizacaoTabPage.Name = "contabilizacaoTabPage"
        Me.contabilizacaoTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.contabilizacaoTabPage.Size = New System.Drawing.Size(800, 404)
        Me.contabilizacaoTabPage.AutoScroll = True
        Me.contabilizacaoTabPage.TabIndex = 0
        Me.contabilizacaoTabPage.Text = "Contabilização"
        'ShapeContainer6
        Me.ShapeContainer6.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame5})
        Me.ShapeContainer6.Size = New System.Drawing.Size(800, 400)
        Me.ShapeContainer6.TabStop = False
        'principalFrame5
        Me.principalFrame5.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame5.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame5.Name = "principalFrame5"
        Me.principalFrame5.Size = New System.Drawing.Size(832, 632)
        'receitaOrcamentariaGroupBox
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.descricaoElementoDespesaTextBox)
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.digitoFornecedorTextBox)
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.digitoFichaTextBox)
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.elementoDespesaTextBox)
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.descricaoFichaTextBox)
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.fichaTextBox)
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.descricaoFornecedorTextBox)
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.fornecedorTextBox)
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.lancamentoReceitaOrcamenComboBox)
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.Label38)
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.Label37)
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.Label36)
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.Label34)
        Me.receitaOrcamentariaGroupBox.Controls.Add(Me.Label31)
        Me.receitaOrcamentariaGroupBox.Location = New System.Drawing.Point(8, 37)
        Me.receitaOrcamentariaGroupBox.Name = "receitaOrcamentariaGroupBox"
        Me.receitaOrcamentariaGroupBox.Size = New System.Drawing.Size(784, 142)
        Me.receitaOrcamentariaGroupBox.TabIndex = 4
        Me.receitaOrcamentariaGroupBox.Text = "Receita Orçamentária"
        'descricaoElementoDespesaTextBox
        Me.descricaoElementoDespesaTextBox.Location = New System.Drawing.Point(210, 107)
        Me.descricaoElementoDespesaTextBox.Name = "descricaoElementoDespesaTextBox"
        Me.descricaoElementoDespesaTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoElementoDespesaTextBox.TabIndex = 13
        'digitoFornecedorTextBox
        Me.digitoFornecedorTextBox.Location = New System.Drawing.Point(174, 78)
        Me.digitoFornecedorTextBox.Name = "digitoFornecedorTextBox"
        Me.digitoFornecedorTextBox.Size = New System.Drawing.Size(25, 20)
        Me.digitoFornecedorTextBox.TabIndex = 9
        'digitoFichaTextBox
        Me.digitoFichaTextBox.Location = New System.Drawing.Point(156, 49)
        Me.digitoFichaTextBox.Name = "digitoFichaTextBox"
        Me.digitoFichaTextBox.Size = New System.Drawing.Size(25, 20)
        Me.digitoFichaTextBox.TabIndex = 5
        'elementoDespesaTextBox
        Me.elementoDespesaTextBox.Location = New System.Drawing.Point(116, 107)
        Me.elementoDespesaTextBox.Name = "elementoDespesaTextBox"
        Me.elementoDespesaTextBox.Size = New System.Drawing.Size(90, 20)
        Me.elementoDespesaTextBox.TabIndex = 12
        'descricaoFichaTextBox
        Me.descricaoFichaTextBox.Location = New System.Drawing.Point(185, 49)
        Me.descricaoFichaTextBox.Name = "descricaoFichaTextBox"
        Me.descricaoFichaTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoFichaTextBox.TabIndex = 6
        'fichaTextBox
        Me.fichaTextBox.Location = New System.Drawing.Point(62, 49)
        Me.fichaTextBox.Name = "fichaTextBox"
        Me.fichaTextBox.Size = New System.Drawing.Size(90, 20)
        Me.fichaTextBox.TabIndex = 4
        'descricaoFornecedorTextBox
        Me.descricaoFornecedorTextBox.Location = New System.Drawing.Point(203, 78)
        Me.descricaoFornecedorTextBox.Name = "descricaoFornecedorTextBox"
        Me.descricaoFornecedorTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoFornecedorTextBox.TabIndex = 10
        'fornecedorTextBox
        Me.fornecedorTextBox.Location = New System.Drawing.Point(80, 78)
        Me.fornecedorTextBox.Name = "fornecedorTextBox"
        Me.fornecedorTextBox.Size = New System.Drawing.Size(90, 20)
        Me.fornecedorTextBox.TabIndex = 8
        'lancamentoReceitaOrcamenComboBox
        Me.lancamentoReceitaOrcamenComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.lancamentoReceitaOrcamenComboBox.Location = New System.Drawing.Point(80, 20)
        Me.lancamentoReceitaOrcamenComboBox.Name = "lancamentoReceitaOrcamenComboBox"
        Me.lancamentoReceitaOrcamenComboBox.Size = New System.Drawing.Size(170, 21)
        Me.lancamentoReceitaOrcamenComboBox.TabIndex = 1
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(264, 23)
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "Código, dígito e descrição"
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 110)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 11
        Me.Label37.Text = "Elemento Despesa"
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 81)
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 7
        Me.Label36.Text = "Fornecedor"
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 52)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Ficha"
        'fichaReceitaGroupBox
        Me.fichaReceitaGroupBox.Controls.Add(Me.digitoFichaReceitaTextBox)
        Me.fichaReceitaGroupBox.Controls.Add(Me.descricaoFichaReceitaTextBox)
        Me.fichaReceitaGroupBox.Controls.Add(Me.fichaReceitaTextBox)
        Me.fichaReceitaGroupBox.Controls.Add(Me.Label35)
        Me.fichaReceitaGroupBox.Location = New System.Drawing.Point(8, 185)
        Me.fichaReceitaGroupBox.Name = "fichaReceitaGroupBox"
        Me.fichaReceitaGroupBox.Size = New System.Drawing.Size(384, 55)
        Me.fichaReceitaGroupBox.TabIndex = 5
        Me.fichaReceitaGroupBox.Text = "Ficha Receita"
        'digitoFichaReceitaTextBox
        Me.digitoFichaReceitaTextBox.Location = New System.Drawing.Point(156, 20)
        Me.digitoFichaReceitaTextBox.Name = "digitoFichaReceitaTextBox"
        Me.digitoFichaReceitaTextBox.Size = New System.Drawing.Size(25, 20)
        Me.digitoFichaReceitaTextBox.TabIndex = 2
        'descricaoFichaReceitaTextBox
        Me.descricaoFichaReceitaTextBox.Location = New System.Drawing.Point(185, 20)
        Me.descricaoFichaReceitaTextBox.Name = "descricaoFichaReceitaTextBox"
        Me.descricaoFichaReceitaTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoFichaReceitaTextBox.TabIndex = 3
        'fichaReceitaTextBox
        Me.fichaReceitaTextBox.Location = New System.Drawing.Point(62, 20)
        Me.fichaReceitaTextBox.Name = "fichaReceitaTextBox"
        Me.fichaReceitaTextBox.Size = New System.Drawing.Size(90, 20)
        Me.fichaReceitaTextBox.TabIndex = 1
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 23)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Ficha"
        'cancelarEmpenhoComboBox
        Me.cancelarEmpenhoComboBox.Location = New System.Drawing.Point(354, 8)
        Me.cancelarEmpenhoComboBox.Name = "cancelarEmpenhoComboBox"
        Me.cancelarEmpenhoComboBox.Size = New System.Drawing.Size(170, 21)
        Me.cancelarEmpenhoComboBox.TabIndex = 3
        'empenhoComboBox
        Me.empenhoComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.empenhoComboBox.Location = New System.Drawing.Point(62, 8)
        Me.empenhoComboBox.Name = "empenhoComboBox"
        Me.empenhoComboBox.Size = New System.Drawing.Size(170, 21)
        Me.empenhoComboBox.TabIndex = 1
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 23)
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Lançamento"
        'empenhoLabel
        Me.empenhoLabel.AutoSize = True
        Me.empenhoLabel.Location = New System.Drawing.Point(8, 11)
        Me.empenhoLabel.Name = "empenhoLabel"
        Me.empenhoLabel.TabIndex = 0
        Me.empenhoLabel.Text = "Empenho"
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(246, 11)
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "Cancelar Empenho"
        'subElementoPanel
        Me.subElementoPanel.Controls.Add(Me.subElementoGridControl)
        Me.subElementoPanel.Controls.Add(Me.GroupBox10)
        Me.subElementoPanel.Controls.Add(Me.SubElementoToolStrip)
        Me.subElementoPanel.Location = New System.Drawing.Point(8, 275)
        Me.subElementoPanel.Name = "subElementoPanel"
        Me.subElementoPanel.Size = New System.Drawing.Size(784, 227)
        Me.subElementoPanel.TabIndex = 10
        'subElementoGridControl
        Me.subElementoGridControl.MainView = Me.subElementoGridView
        Me.subElementoGridControl.Location = New System.Drawing.Point(8, 95)
        Me.subElementoGridControl.Name = "subElementoGridControl"
        Me.subElementoGridControl.Size = New System.Drawing.Size(768, 120)
        Me.subElementoGridControl.TabIndex = 1
        'subElementoGridView
        Me.subElementoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSubElemento, Me.colDescricao, Me.colTipMovto, Me.colItem1})
        Me.subElementoGridView.GridControl = Me.subElementoGridControl
        Me.subElementoGridView.Name = "subElementoGridView"
        Me.subElementoGridView.OptionsView.ShowGroupPanel = False
        'colSubElemento
        Me.colSubElemento.Caption = "Subelemento"
        Me.colSubElemento.FieldName = "SubElemento"
        Me.colSubElemento.Name = "colSubElemento"
        Me.colSubElemento.VisibleIndex = 0
        'colDescricao
        Me.colDescricao.Caption = "Descrição"
        Me.colDescricao.FieldName = "Descricao"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.VisibleIndex = 1
        'colTipMovto
        Me.colTipMovto.Caption = "Tipo Movimento"
        Me.colTipMovto.FieldName = "TipMovto"
        Me.colTipMovto.Name = "colTipMovto"
        Me.colTipMovto.VisibleIndex = 2
        'colItem1
        Me.colItem1.Caption = "Item"
        Me.colItem1.FieldName = "Item"
        Me.colItem1.Name = "colItem1"
        Me.colItem1.VisibleIndex = 3
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.tipoMovimentoComboBox)
        Me.GroupBox10.Controls.Add(Me.descricaoSubelementoTextBox)
        Me.GroupBox10.Controls.Add(Me.subelementoTextBox)
        Me.GroupBox10.Controls.Add(Me.Label33)
        Me.GroupBox10.Controls.Add(Me.Label32)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 34)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(768, 55)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.Text = "Subelemento"
        'tipoMovimentoComboBox
        Me.tipoMovimentoComboBox.Location = New System.Drawing.Point(550, 20)
        Me.tipoMovimentoComboBox.Name = "tipoMovimentoComboBox"
        Me.tipoMovimentoComboBox.Size = New System.Drawing.Size(170, 21)
        Me.tipoMovimentoComboBox.TabIndex = 4
        'descricaoSubelementoTextBox
        Me.descricaoSubelementoTextBox.Location = New System.Drawing.Point(180, 20)
        Me.descricaoSubelementoTextBox.Name = "descricaoSubelementoTextBox"
        Me.descricaoSubelementoTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaoSubelementoTextBox.TabIndex = 2
        'subelementoTextBox
        Me.subelementoTextBox.Location = New System.Drawing.Point(86, 20)
        Me.subelementoTextBox.Name = "subelementoTextBox"
        Me.subelementoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.subelementoTextBox.TabIndex = 1
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(454, 23)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "Tipo Movimento"
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(8, 23)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Subelemento"
        'DIRFTabPage
        Me.DIRFTabPage.Controls.Add(Me.comprovanteRendimentoComboBox)
        Me.DIRFTabPage.Controls.Add(Me.Label39)
        Me.DIRFTabPage.Controls.Add(Me.ShapeContainer7)
        Me.DIRFTabPage.Location = New System.Drawing.Point(4, 22)
        Me.DIRFTabPage.Name = "DIRFTabPage"
        Me.DIRFTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.DIRFTabPage.Size = New System.Drawing.Size(800, 404)
        Me.DIRFTabPage.AutoScroll = True
        Me.DIRFTabPage.TabIndex = 0
        Me.DIRFTabPage.Text = "DIRF"
        'ShapeContainer7
        Me.ShapeContainer7.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer7.Name = "ShapeContainer7"
        Me.ShapeContainer7.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame6})
        Me.ShapeContainer7.Size = New System.Drawing.Size(800, 37)
        Me.ShapeContainer7.TabStop = False
        'principalFrame6
        Me.principalFrame6.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame6.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame6.Name = "principalFrame6"
        Me.principalFrame6.Size = New System.Drawing.Size(832, 632)
        'comprovanteRendimentoComboBox
        Me.comprovanteRendimentoComboBox.Items.AddRange(New Object() {"0 - Não Informar", "1 - Rendimentos Tributáveis", "2 - Previdência Oficial", "3 - Previdência Privada", "4 - Pensão Alimentícia", "5 - Imposto Retido", "6 - Rendimentos Isentos", "7 - Diárias e Ajuda de Custo", "8 - Indenizações por Rescisão", "9 - Plano de Saúde"})
        Me.comprovanteRendimentoComboBox.Location = New System.Drawing.Point(176, 8)
        Me.comprovanteRendimentoComboBox.Name = "comprovanteRendimentoComboBox"
        Me.comprovanteRendimentoComboBox.Size = New System.Drawing.Size(170, 21)
        Me.comprovanteRendimentoComboBox.TabIndex = 1
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 11)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Comprovante de Rendimentos"
        'eSocialTabPage
        Me.eSocialTabPage.Controls.Add(Me.observacaoTextBox)
        Me.eSocialTabPage.Controls.Add(Me.Label41)
        Me.eSocialTabPage.Controls.Add(Me.ShapeContainer8)
        Me.eSocialTabPage.Location = New System.Drawing.Point(4, 22)
        Me.eSocialTabPage.Name = "eSocialTabPage"
        Me.eSocialTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.eSocialTabPage.Size = New System.Drawing.Size(800, 404)
        Me.eSocialTabPage.AutoScroll = True
        Me.eSocialTabPage.TabIndex = 0
        Me.eSocialTabPage.Text = "eSocial"
        'ShapeContainer8
        Me.ShapeContainer8.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer8.Name = "ShapeContainer8"
        Me.ShapeContainer8.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame7})
        Me.ShapeContainer8.Size = New System.Drawing.Size(800, 37)
        Me.ShapeContainer8.TabStop = False
        'principalFrame7
        Me.principalFrame7.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame7.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame7.Name = "principalFrame7"
        Me.principalFrame7.Size = New System.Drawing.Size(832, 632)
        'observacaoTextBox
        Me.observacaoTextBox.Location = New System.Drawing.Point(80, 8)
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.Size = New System.Drawing.Size(260, 20)
        Me.observacaoTextBox.TabIndex = 1
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 11)
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Observação"
        'eConsignadoTabPage
        Me.eConsignadoTabPage.Controls.Add(Me.eConsignadoFrame)
        Me.eConsignadoTabPage.Controls.Add(Me.ShapeContainer9)
        Me.eConsignadoTabPage.Location = New System.Drawing.Point(4, 22)
        Me.eConsignadoTabPage.Name = "eConsignadoTabPage"
        Me.eConsignadoTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.eConsignadoTabPage.Size = New System.Drawing.Size(800, 404)
        Me.eConsignadoTabPage.AutoScroll = True
        Me.eConsignadoTabPage.TabIndex = 0
        Me.eConsignadoTabPage.Text = "eConsignado"
        'GridView1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowGroupPanel = False
        'GridView2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsView.ShowGroupPanel = False
        'ShapeContainer9
        Me.ShapeContainer9.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer9.Name = "ShapeContainer9"
        Me.ShapeContainer9.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame8})
        Me.ShapeContainer9.Size = New System.Drawing.Size(800, 69)
        Me.ShapeContainer9.TabStop = False
        'principalFrame8
        Me.principalFrame8.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame8.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame8.Name = "principalFrame8"
        Me.principalFrame8.Size = New System.Drawing.Size(832, 632)
        'eConsignadoFrame
        Me.eConsignadoFrame.Controls.Add(Me.itemPensaoCheckBox)
        Me.eConsignadoFrame.Location = New System.Drawing.Point(8, 8)
        Me.eConsignadoFrame.Name = "eConsignadoFrame"
        Me.eConsignadoFrame.Size = New System.Drawing.Size(784, 55)
        Me.eConsignadoFrame.TabIndex = 0
        Me.eConsignadoFrame.Text = "eConsignado"
        'itemPensaoCheckBox
        Me.itemPensaoCheckBox.Location = New System.Drawing.Point(8, 20)
        Me.itemPensaoCheckBox.Name = "itemPensaoCheckBox"
        Me.itemPensaoCheckBox.Size = New System.Drawing.Size(122, 17)
        Me.itemPensaoCheckBox.TabIndex = 0
        Me.itemPensaoCheckBox.Text = "Item de pensão"
        Me.itemPensaoCheckBox.UseVisualStyleBackColor = True
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(800, 400)
        Me.ShapeContainer1.TabStop = False
        'principalFrame1
        Me.principalFrame1.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame1.Name = "principalFrame1"
        Me.principalFrame1.Size = New System.Drawing.Size(832, 632)
        'ManutençãoCompetenciaESocialToolStripMenuItem
        Me.ManutençãoCompetenciaESocialToolStripMenuItem.Name = "ManutençãoCompetenciaESocialToolStripMenuItem"
        Me.ManutençãoCompetenciaESocialToolStripMenuItem.Text = "Manutenção Competência eSocial"
        'SubElementoToolStrip
        Me.SubElementoToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoSubElementoButton, Me.alterarSubElementoButton, Me.salvarSubElementoButton, Me.excluirSubElementoButton, Me.cancelarSubElementoButton, Me.ToolStripSeparator3})
        Me.SubElementoToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.SubElementoToolStrip.Name = "SubElementoToolStrip"
        Me.SubElementoToolStrip.Size = New System.Drawing.Size(840, 25)
        Me.SubElementoToolStrip.TabIndex = 0
        'novoSubElementoButton
        Me.novoSubElementoButton.Name = "novoSubElementoButton"
        Me.novoSubElementoButton.Text = "Novo"
        'alterarSubElementoButton
        Me.alterarSubElementoButton.Name = "alterarSubElementoButton"
        Me.alterarSubElementoButton.Text = "Alterar"
        'salvarSubElementoButton
        Me.salvarSubElementoButton.Name = "salvarSubElementoButton"
        Me.salvarSubElementoButton.Text = "Salvar"
        'excluirSubElementoButton
        Me.excluirSubElementoButton.Name = "excluirSubElementoButton"
        Me.excluirSubElementoButton.Text = "Excluir"
        'cancelarSubElementoButton
        Me.cancelarSubElementoButton.Name = "cancelarSubElementoButton"
        Me.cancelarSubElementoButton.Text = "Cancelar"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        'codigoBancoTextBox
        Me.codigoBancoTextBox.Location = New System.Drawing.Point(62, 246)
        Me.codigoBancoTextBox.Name = "codigoBancoTextBox"
        Me.codigoBancoTextBox.Size = New System.Drawing.Size(90, 20)
        Me.codigoBancoTextBox.TabIndex = 8
        'descricaobancoTextBox
        Me.descricaobancoTextBox.Location = New System.Drawing.Point(156, 246)
        Me.descricaobancoTextBox.Name = "descricaobancoTextBox"
        Me.descricaobancoTextBox.Size = New System.Drawing.Size(260, 20)
        Me.descricaobancoTextBox.TabIndex = 9
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(8, 249)
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 7
        Me.Label52.Text = "Código"
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(406, 188)
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 6
        Me.Label53.Text = "Banco"
        '
        'ItemForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 670)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.FlyoutPanel1)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.arquivoToolStrip)
        Me.KeyPreview = True
        Me.Name = "ItemForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Itens"
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.subElementoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.subElementoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.baseGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.baseGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemSubElementoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BaseCalculoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.prioridadeNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SubElementoToolStrip.ResumeLayout(False)
        Me.SubElementoToolStrip.PerformLayout()
        Me.eConsignadoFrame.ResumeLayout(False)
        Me.eConsignadoFrame.PerformLayout()
        Me.eConsignadoTabPage.ResumeLayout(False)
        Me.eConsignadoTabPage.PerformLayout()
        Me.eSocialTabPage.ResumeLayout(False)
        Me.eSocialTabPage.PerformLayout()
        Me.DIRFTabPage.ResumeLayout(False)
        Me.DIRFTabPage.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.subElementoPanel.ResumeLayout(False)
        Me.subElementoPanel.PerformLayout()
        Me.fichaReceitaGroupBox.ResumeLayout(False)
        Me.fichaReceitaGroupBox.PerformLayout()
        Me.receitaOrcamentariaGroupBox.ResumeLayout(False)
        Me.receitaOrcamentariaGroupBox.PerformLayout()
        Me.contabilizacaoTabPage.ResumeLayout(False)
        Me.contabilizacaoTabPage.PerformLayout()
        Me.baseCalculoToolStrip.ResumeLayout(False)
        Me.baseCalculoToolStrip.PerformLayout()
        Me.baseCalculoPanel.ResumeLayout(False)
        Me.baseCalculoPanel.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.baseCalculoPage.ResumeLayout(False)
        Me.baseCalculoPage.PerformLayout()
        Me.tipoCadastroGroupBox.ResumeLayout(False)
        Me.tipoCadastroGroupBox.PerformLayout()
        Me.regimeJuridicoGroupBox.ResumeLayout(False)
        Me.regimeJuridicoGroupBox.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.formulaTabPage.ResumeLayout(False)
        Me.formulaTabPage.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.IncidenciasGroupBox.ResumeLayout(False)
        Me.IncidenciasGroupBox.PerformLayout()
        Me.tipoMediaGroupBox.ResumeLayout(False)
        Me.tipoMediaGroupBox.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.IncidenciasPage.ResumeLayout(False)
        Me.IncidenciasPage.PerformLayout()
        Me.OutrosParametrosGroupBox.ResumeLayout(False)
        Me.OutrosParametrosGroupBox.PerformLayout()
        Me.categoriaGroupBox.ResumeLayout(False)
        Me.categoriaGroupBox.PerformLayout()
        Me.calculoAniversarioGroupBox.ResumeLayout(False)
        Me.calculoAniversarioGroupBox.PerformLayout()
        Me.parametrosGroupBox.ResumeLayout(False)
        Me.parametrosGroupBox.PerformLayout()
        Me.lancamentoGroupBox.ResumeLayout(False)
        Me.lancamentoGroupBox.PerformLayout()
        Me.parametrosPage.ResumeLayout(False)
        Me.parametrosPage.PerformLayout()
        Me.TabPrincipal.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.periodoGroupBox.ResumeLayout(False)
        Me.periodoGroupBox.PerformLayout()
        Me.imprimirToolStrip.ResumeLayout(False)
        Me.imprimirToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.arquivoToolStrip.ResumeLayout(False)
        Me.arquivoToolStrip.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

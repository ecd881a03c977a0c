Partial Class ControleFeriasForm
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControleFeriasForm))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.ControleFeriasBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cancelamentoConvoButton = New System.Windows.Forms.Button()
        Me.tipoComboBox = New System.Windows.Forms.ComboBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.periodoGroupBox = New System.Windows.Forms.GroupBox()
        Me.apenasInformativoCheckBox = New System.Windows.Forms.CheckBox()
        Me.pagarIntegralCheckBox = New System.Windows.Forms.CheckBox()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.recibosGroupBox = New System.Windows.Forms.GroupBox()
        Me.portariaTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dataComunicacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.periodoGozoGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.pecuniaTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.gozoTextBox = New System.Windows.Forms.TextBox()
        Me.finalGozoTextBox = New System.Windows.Forms.TextBox()
        Me.inicioGozoTextBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.competenciaCalculoTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.finalAquisitivoTextBox = New System.Windows.Forms.TextBox()
        Me.inicialAquisitivoTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.afastadoTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.faltasInjustificadasTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.situacaoTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.limitePagamentoTextBox = New System.Windows.Forms.TextBox()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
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
        Me.imprimirButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.AvisoFeriasButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReciboFeriasButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReciboCTPSButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripSeparator()
        Me.parametroButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.GravarDataVerificacaoButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlteraPagtoMassaButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExcluirAquisitivoButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.IncluirPeriodoAquisitivoButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.excluirTodosPeriodosAquisitivosButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.TabPrincipal = New System.Windows.Forms.TabControl()
        Me.IndividualTabPage = New System.Windows.Forms.TabPage()
        Me.controleGridControl = New DevExpress.XtraGrid.GridControl()
        Me.controleGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colAquisitivoInicial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAquisitivofinal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLimitePagamento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFaltas = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAfastado = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColConvocacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGozo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPecunia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSaldo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colImageAlterar = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDTAADMISSAO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFerias_Prescrita = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDIGITO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPrescrito = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVerificado = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataVerificacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAlt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFaltasInjustificadas = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lancamentoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.FeriasLancamentoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.lancamentoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colFaltasInjustificadasL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAfastadoL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGozoInicial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGozoFinal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGozoL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPecuniaL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataPagamento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataComunicacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoConcessao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.prescritoLabel = New System.Windows.Forms.Label()
        Me.relacaoVerificadosButton = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dataAdmissaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.digitoTextBox = New System.Windows.Forms.TextBox()
        Me.dataVerificadoTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.verificadoCheckBox = New System.Windows.Forms.CheckBox()
        Me.ColetivoTabPage = New System.Windows.Forms.TabPage()
        Me.coletivoToolStrip = New System.Windows.Forms.ToolStrip()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.pagarIntegralColetivoCheckBox = New System.Windows.Forms.CheckBox()
        Me.reciboAvisoColetivoGroupBox = New System.Windows.Forms.GroupBox()
        Me.tipoColetivoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.dataComuColetivoTextBox = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.periodoGozoColetivoGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.pecuniaColetivoTextBox = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.gozoColetivoTextBox = New System.Windows.Forms.TextBox()
        Me.finalGozoColetivoTextBox = New System.Windows.Forms.TextBox()
        Me.inicioGozoColetivoTextBox = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.previsaoPagamentoTextBox = New System.Windows.Forms.TextBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.principalFlyoutPanel = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.observacaoPeriodoTextBox = New System.Windows.Forms.TextBox()
        Me.prescritoCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.saldoPeriodoTextBox = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.gozoPeriodoTextBox = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.pecuniaPeriodoTextBox = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.afastadoPeriodoTextBox = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.atualizaTodosPeriodosCheckBox = New System.Windows.Forms.CheckBox()
        Me.faltasPeriodoTextBox = New System.Windows.Forms.TextBox()
        Me.limitePagamentoPerTextBox = New System.Windows.Forms.TextBox()
        Me.aquisitivoFinalPerTextBox = New System.Windows.Forms.TextBox()
        Me.aquisitivoInicialPerTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.atualizarButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarRelatorioButton = New System.Windows.Forms.ToolStripButton()
        Me.FlyoutPanel2 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl1 = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rhControleTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoRhControleTextBox = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.funcaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.descricaoFuncaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.verificadosCheckBox = New System.Windows.Forms.CheckBox()
        Me.naoVerificadosCheckBox = New System.Windows.Forms.CheckBox()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.imprimirVerificadoButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarVerificadosButton = New System.Windows.Forms.ToolStripButton()
        Me.FlyoutPanel3 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl2 = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.movimentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.novaDataTextBox = New System.Windows.Forms.TextBox()
        Me.consultaButton = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.dataPagamentoTextBox = New System.Windows.Forms.TextBox()
        Me.codigoFuncaoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFuncaoTextBox = New System.Windows.Forms.TextBox()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.confirmarAlteracaoMassaButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarAlteracaoMassaButton = New System.Windows.Forms.ToolStripButton()
        Me.FlyoutPanel4 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl3 = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.limitePagaPeriAquiTextBox = New System.Windows.Forms.TextBox()
        Me.aquisitivoFinalPeriodoAquiTextBox = New System.Windows.Forms.TextBox()
        Me.aquisitivoInicialPeriodoAquiTextBox = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.gravarPeriodoAquiButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarPeriodoAquiButton = New System.Windows.Forms.ToolStripButton()
        Me.FlyoutPanel5 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl4 = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.numeroDocumentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.observacaoCancelamentoTextBox = New System.Windows.Forms.TextBox()
        Me.tipoDocumentoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.dataDocumentoTextBox = New System.Windows.Forms.TextBox()
        Me.dataConvocacaoTextBox = New System.Windows.Forms.TextBox()
        Me.dataCancelamentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.gravarConvocacaoFeriasButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirConvocacaoFeriasButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarConvocacaoFeriasButton = New System.Windows.Forms.ToolStripButton()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ControleFeriasBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.periodoGroupBox.SuspendLayout()
        Me.recibosGroupBox.SuspendLayout()
        Me.periodoGozoGroupBox.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.TabPrincipal.SuspendLayout()
        Me.IndividualTabPage.SuspendLayout()
        CType(Me.controleGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.controleGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lancamentoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FeriasLancamentoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lancamentoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.ColetivoTabPage.SuspendLayout()
        Me.coletivoToolStrip.SuspendLayout()
        Me.reciboAvisoColetivoGroupBox.SuspendLayout()
        Me.periodoGozoColetivoGroupBox.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalFlyoutPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.FlyoutPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel2.SuspendLayout()
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.FlyoutPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel3.SuspendLayout()
        CType(Me.FlyoutPanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        CType(Me.FlyoutPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel4.SuspendLayout()
        CType(Me.FlyoutPanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        CType(Me.FlyoutPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel5.SuspendLayout()
        CType(Me.FlyoutPanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(91, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nome do Funcionário(a)"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(623, 689)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(109, 13)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "* Campos obrigatórios"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.PictureChecked = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureGrayed = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureUnchecked = My.Resources.Resources.excluirButton
        '
        'ControleFeriasBindingSource
        '
        Me.ControleFeriasBindingSource.DataSource = GetType(Business.ControleFerias)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código*"
        '
        'cancelamentoConvoButton
        '
        Me.cancelamentoConvoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cancelamentoConvoButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelamentoConvoButton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cancelamentoConvoButton.Location = New System.Drawing.Point(382, 32)
        Me.cancelamentoConvoButton.Name = "cancelamentoConvoButton"
        Me.cancelamentoConvoButton.Size = New System.Drawing.Size(162, 25)
        Me.cancelamentoConvoButton.TabIndex = 11
        Me.cancelamentoConvoButton.Text = "Cancelamento/Convocação"
        Me.cancelamentoConvoButton.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cancelamentoConvoButton.UseVisualStyleBackColor = True
        '
        'tipoComboBox
        '
        Me.tipoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoComboBox.FormattingEnabled = True
        Me.tipoComboBox.Items.AddRange(New Object() {"1 - Férias Gozadas", "2 - Férias Vendidas", "3 - Férias Gozadas e Vendidas"})
        Me.tipoComboBox.Location = New System.Drawing.Point(110, 37)
        Me.tipoComboBox.Name = "tipoComboBox"
        Me.tipoComboBox.Size = New System.Drawing.Size(168, 21)
        Me.tipoComboBox.TabIndex = 10
        '
        'nomeTextBox
        '
        Me.nomeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeTextBox.Location = New System.Drawing.Point(94, 37)
        Me.nomeTextBox.MaxLength = 100
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.Size = New System.Drawing.Size(510, 21)
        Me.nomeTextBox.TabIndex = 3
        '
        'periodoGroupBox
        '
        Me.periodoGroupBox.Controls.Add(Me.apenasInformativoCheckBox)
        Me.periodoGroupBox.Controls.Add(Me.pagarIntegralCheckBox)
        Me.periodoGroupBox.Controls.Add(Me.observacaoTextBox)
        Me.periodoGroupBox.Controls.Add(Me.Label4)
        Me.periodoGroupBox.Controls.Add(Me.recibosGroupBox)
        Me.periodoGroupBox.Controls.Add(Me.periodoGozoGroupBox)
        Me.periodoGroupBox.Controls.Add(Me.GroupBox3)
        Me.periodoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoGroupBox.Location = New System.Drawing.Point(9, 250)
        Me.periodoGroupBox.Name = "periodoGroupBox"
        Me.periodoGroupBox.Size = New System.Drawing.Size(699, 301)
        Me.periodoGroupBox.TabIndex = 4
        Me.periodoGroupBox.TabStop = False
        '
        'apenasInformativoCheckBox
        '
        Me.apenasInformativoCheckBox.AutoSize = True
        Me.apenasInformativoCheckBox.Location = New System.Drawing.Point(452, 230)
        Me.apenasInformativoCheckBox.Name = "apenasInformativoCheckBox"
        Me.apenasInformativoCheckBox.Size = New System.Drawing.Size(121, 17)
        Me.apenasInformativoCheckBox.TabIndex = 78
        Me.apenasInformativoCheckBox.Text = "Apenas Informativo"
        Me.apenasInformativoCheckBox.UseVisualStyleBackColor = True
        Me.apenasInformativoCheckBox.Visible = False
        '
        'pagarIntegralCheckBox
        '
        Me.pagarIntegralCheckBox.AutoSize = True
        Me.pagarIntegralCheckBox.Location = New System.Drawing.Point(579, 230)
        Me.pagarIntegralCheckBox.Name = "pagarIntegralCheckBox"
        Me.pagarIntegralCheckBox.Size = New System.Drawing.Size(112, 17)
        Me.pagarIntegralCheckBox.TabIndex = 77
        Me.pagarIntegralCheckBox.Text = "Pagar 1/3 integral"
        Me.pagarIntegralCheckBox.UseVisualStyleBackColor = True
        '
        'observacaoTextBox
        '
        Me.observacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.observacaoTextBox.Location = New System.Drawing.Point(9, 253)
        Me.observacaoTextBox.MaxLength = 100
        Me.observacaoTextBox.Multiline = True
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.Size = New System.Drawing.Size(682, 40)
        Me.observacaoTextBox.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 236)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Observação"
        '
        'recibosGroupBox
        '
        Me.recibosGroupBox.Controls.Add(Me.portariaTextBox)
        Me.recibosGroupBox.Controls.Add(Me.Label3)
        Me.recibosGroupBox.Controls.Add(Me.tipoComboBox)
        Me.recibosGroupBox.Controls.Add(Me.Label7)
        Me.recibosGroupBox.Controls.Add(Me.dataComunicacaoTextBox)
        Me.recibosGroupBox.Controls.Add(Me.Label5)
        Me.recibosGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.recibosGroupBox.Location = New System.Drawing.Point(10, 158)
        Me.recibosGroupBox.Name = "recibosGroupBox"
        Me.recibosGroupBox.Size = New System.Drawing.Size(681, 66)
        Me.recibosGroupBox.TabIndex = 15
        Me.recibosGroupBox.TabStop = False
        Me.recibosGroupBox.Text = "Recibos/Aviso"
        '
        'portariaTextBox
        '
        Me.portariaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.portariaTextBox.Location = New System.Drawing.Point(284, 37)
        Me.portariaTextBox.MaxLength = 100
        Me.portariaTextBox.Name = "portariaTextBox"
        Me.portariaTextBox.Size = New System.Drawing.Size(388, 21)
        Me.portariaTextBox.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(281, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Portaria/Observação"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(107, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Tipo"
        '
        'dataComunicacaoTextBox
        '
        Me.dataComunicacaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataComunicacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataComunicacaoTextBox.Location = New System.Drawing.Point(11, 37)
        Me.dataComunicacaoTextBox.MaxLength = 10
        Me.dataComunicacaoTextBox.Name = "dataComunicacaoTextBox"
        Me.dataComunicacaoTextBox.Size = New System.Drawing.Size(93, 21)
        Me.dataComunicacaoTextBox.TabIndex = 13
        Me.dataComunicacaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Data Comunicação"
        '
        'periodoGozoGroupBox
        '
        Me.periodoGozoGroupBox.Controls.Add(Me.Label18)
        Me.periodoGozoGroupBox.Controls.Add(Me.pecuniaTextBox)
        Me.periodoGozoGroupBox.Controls.Add(Me.Label6)
        Me.periodoGozoGroupBox.Controls.Add(Me.gozoTextBox)
        Me.periodoGozoGroupBox.Controls.Add(Me.finalGozoTextBox)
        Me.periodoGozoGroupBox.Controls.Add(Me.inicioGozoTextBox)
        Me.periodoGozoGroupBox.Controls.Add(Me.cancelamentoConvoButton)
        Me.periodoGozoGroupBox.Controls.Add(Me.Label17)
        Me.periodoGozoGroupBox.Controls.Add(Me.Label19)
        Me.periodoGozoGroupBox.Controls.Add(Me.GroupBox12)
        Me.periodoGozoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoGozoGroupBox.Location = New System.Drawing.Point(9, 83)
        Me.periodoGozoGroupBox.Name = "periodoGozoGroupBox"
        Me.periodoGozoGroupBox.Size = New System.Drawing.Size(682, 69)
        Me.periodoGozoGroupBox.TabIndex = 13
        Me.periodoGozoGroupBox.TabStop = False
        Me.periodoGozoGroupBox.Text = "Período de Gozo"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(187, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 13)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "Pecúnia"
        '
        'pecuniaTextBox
        '
        Me.pecuniaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.pecuniaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pecuniaTextBox.Location = New System.Drawing.Point(189, 35)
        Me.pecuniaTextBox.MaxLength = 6
        Me.pecuniaTextBox.Name = "pecuniaTextBox"
        Me.pecuniaTextBox.Size = New System.Drawing.Size(46, 21)
        Me.pecuniaTextBox.TabIndex = 17
        Me.pecuniaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(81, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Gozo"
        '
        'gozoTextBox
        '
        Me.gozoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.gozoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gozoTextBox.Location = New System.Drawing.Point(83, 35)
        Me.gozoTextBox.MaxLength = 6
        Me.gozoTextBox.Name = "gozoTextBox"
        Me.gozoTextBox.Size = New System.Drawing.Size(29, 21)
        Me.gozoTextBox.TabIndex = 15
        Me.gozoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'finalGozoTextBox
        '
        Me.finalGozoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.finalGozoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.finalGozoTextBox.Location = New System.Drawing.Point(118, 35)
        Me.finalGozoTextBox.MaxLength = 10
        Me.finalGozoTextBox.Name = "finalGozoTextBox"
        Me.finalGozoTextBox.ReadOnly = True
        Me.finalGozoTextBox.Size = New System.Drawing.Size(65, 21)
        Me.finalGozoTextBox.TabIndex = 14
        Me.finalGozoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'inicioGozoTextBox
        '
        Me.inicioGozoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.inicioGozoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inicioGozoTextBox.Location = New System.Drawing.Point(12, 35)
        Me.inicioGozoTextBox.MaxLength = 10
        Me.inicioGozoTextBox.Name = "inicioGozoTextBox"
        Me.inicioGozoTextBox.Size = New System.Drawing.Size(65, 21)
        Me.inicioGozoTextBox.TabIndex = 13
        Me.inicioGozoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(115, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Final"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(9, 18)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 13)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Início"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.competenciaCalculoTextBox)
        Me.GroupBox12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(245, 14)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(128, 49)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Competência Cálculo"
        '
        'competenciaCalculoTextBox
        '
        Me.competenciaCalculoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.competenciaCalculoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.competenciaCalculoTextBox.Location = New System.Drawing.Point(9, 21)
        Me.competenciaCalculoTextBox.MaxLength = 10
        Me.competenciaCalculoTextBox.Name = "competenciaCalculoTextBox"
        Me.competenciaCalculoTextBox.Size = New System.Drawing.Size(110, 21)
        Me.competenciaCalculoTextBox.TabIndex = 15
        Me.competenciaCalculoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.finalAquisitivoTextBox)
        Me.GroupBox3.Controls.Add(Me.inicialAquisitivoTextBox)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(9, 14)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(682, 69)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Período Aquisitivo"
        '
        'finalAquisitivoTextBox
        '
        Me.finalAquisitivoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.finalAquisitivoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.finalAquisitivoTextBox.Location = New System.Drawing.Point(116, 34)
        Me.finalAquisitivoTextBox.MaxLength = 10
        Me.finalAquisitivoTextBox.Name = "finalAquisitivoTextBox"
        Me.finalAquisitivoTextBox.ReadOnly = True
        Me.finalAquisitivoTextBox.Size = New System.Drawing.Size(84, 21)
        Me.finalAquisitivoTextBox.TabIndex = 14
        Me.finalAquisitivoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'inicialAquisitivoTextBox
        '
        Me.inicialAquisitivoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.inicialAquisitivoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inicialAquisitivoTextBox.Location = New System.Drawing.Point(12, 34)
        Me.inicialAquisitivoTextBox.MaxLength = 10
        Me.inicialAquisitivoTextBox.Name = "inicialAquisitivoTextBox"
        Me.inicialAquisitivoTextBox.ReadOnly = True
        Me.inicialAquisitivoTextBox.Size = New System.Drawing.Size(84, 21)
        Me.inicialAquisitivoTextBox.TabIndex = 13
        Me.inicialAquisitivoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(113, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Final"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(99, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(14, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "a"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Inicial"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.afastadoTextBox)
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(571, 14)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(102, 48)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Afastado"
        '
        'afastadoTextBox
        '
        Me.afastadoTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.afastadoTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.afastadoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.afastadoTextBox.Location = New System.Drawing.Point(9, 25)
        Me.afastadoTextBox.MaxLength = 6
        Me.afastadoTextBox.Name = "afastadoTextBox"
        Me.afastadoTextBox.Size = New System.Drawing.Size(84, 14)
        Me.afastadoTextBox.TabIndex = 20
        Me.afastadoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.faltasInjustificadasTextBox)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(437, 14)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(128, 48)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Faltas Injustificadas"
        '
        'faltasInjustificadasTextBox
        '
        Me.faltasInjustificadasTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.faltasInjustificadasTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.faltasInjustificadasTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faltasInjustificadasTextBox.Location = New System.Drawing.Point(9, 25)
        Me.faltasInjustificadasTextBox.MaxLength = 6
        Me.faltasInjustificadasTextBox.Name = "faltasInjustificadasTextBox"
        Me.faltasInjustificadasTextBox.Size = New System.Drawing.Size(110, 14)
        Me.faltasInjustificadasTextBox.TabIndex = 20
        Me.faltasInjustificadasTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.situacaoTextBox)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(340, 14)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(91, 48)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Situação"
        '
        'situacaoTextBox
        '
        Me.situacaoTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.situacaoTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.situacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.situacaoTextBox.Location = New System.Drawing.Point(9, 25)
        Me.situacaoTextBox.MaxLength = 6
        Me.situacaoTextBox.Name = "situacaoTextBox"
        Me.situacaoTextBox.Size = New System.Drawing.Size(73, 14)
        Me.situacaoTextBox.TabIndex = 19
        Me.situacaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.limitePagamentoTextBox)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(206, 14)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(128, 48)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Limite de Pagamento"
        '
        'limitePagamentoTextBox
        '
        Me.limitePagamentoTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.limitePagamentoTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.limitePagamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.limitePagamentoTextBox.Location = New System.Drawing.Point(10, 25)
        Me.limitePagamentoTextBox.MaxLength = 10
        Me.limitePagamentoTextBox.Name = "limitePagamentoTextBox"
        Me.limitePagamentoTextBox.ReadOnly = True
        Me.limitePagamentoTextBox.Size = New System.Drawing.Size(109, 14)
        Me.limitePagamentoTextBox.TabIndex = 15
        Me.limitePagamentoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton, Me.ToolStripButton2, Me.parametroButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(769, 25)
        Me.botoesToolStrip.TabIndex = 15
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        '
        'alterarButton
        '
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'excluirButton
        '
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ultimoButton
        '
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = My.Resources.Resources.ultimoButton
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        '
        'proximoButton
        '
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = My.Resources.Resources.proximoButton
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        '
        'anteriorButton
        '
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = My.Resources.Resources.anteriorButton
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        '
        'primeiroButton
        '
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = My.Resources.Resources.primeiroButton
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        '
        'imprimirButton
        '
        Me.imprimirButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator9, Me.AvisoFeriasButton, Me.ToolStripSeparator10, Me.ReciboFeriasButton, Me.ToolStripSeparator11, Me.ReciboCTPSButton, Me.ToolStripSeparator12})
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(87, 22)
        Me.imprimirButton.Text = "&Relatórios"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(150, 6)
        '
        'AvisoFeriasButton
        '
        Me.AvisoFeriasButton.Image = My.Resources.Resources.imprimirButton
        Me.AvisoFeriasButton.Name = "AvisoFeriasButton"
        Me.AvisoFeriasButton.Size = New System.Drawing.Size(153, 22)
        Me.AvisoFeriasButton.Text = "&Aviso de Férias"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(150, 6)
        '
        'ReciboFeriasButton
        '
        Me.ReciboFeriasButton.Image = My.Resources.Resources.imprimirButton
        Me.ReciboFeriasButton.Name = "ReciboFeriasButton"
        Me.ReciboFeriasButton.Size = New System.Drawing.Size(153, 22)
        Me.ReciboFeriasButton.Text = "&Recibo de Férias"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(150, 6)
        '
        'ReciboCTPSButton
        '
        Me.ReciboCTPSButton.Image = My.Resources.Resources.imprimirButton
        Me.ReciboCTPSButton.Name = "ReciboCTPSButton"
        Me.ReciboCTPSButton.Size = New System.Drawing.Size(153, 22)
        Me.ReciboCTPSButton.Text = "&Recibo CTPS"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(150, 6)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(6, 25)
        '
        'parametroButton
        '
        Me.parametroButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.GravarDataVerificacaoButton, Me.ToolStripSeparator3, Me.AlteraPagtoMassaButton, Me.ToolStripSeparator4, Me.ExcluirAquisitivoButton, Me.ToolStripSeparator5, Me.IncluirPeriodoAquisitivoButton, Me.ToolStripSeparator6, Me.excluirTodosPeriodosAquisitivosButton, Me.ToolStripSeparator7})
        Me.parametroButton.Image = My.Resources.Resources.parametroButton
        Me.parametroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.parametroButton.Name = "parametroButton"
        Me.parametroButton.Size = New System.Drawing.Size(94, 22)
        Me.parametroButton.Text = "Parâmetros"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(232, 6)
        '
        'GravarDataVerificacaoButton
        '
        Me.GravarDataVerificacaoButton.Image = My.Resources.Resources.salvarButton
        Me.GravarDataVerificacaoButton.Name = "GravarDataVerificacaoButton"
        Me.GravarDataVerificacaoButton.Size = New System.Drawing.Size(235, 22)
        Me.GravarDataVerificacaoButton.Text = "&Gravar data verificação"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(232, 6)
        '
        'AlteraPagtoMassaButton
        '
        Me.AlteraPagtoMassaButton.Image = My.Resources.Resources.alterarButton
        Me.AlteraPagtoMassaButton.Name = "AlteraPagtoMassaButton"
        Me.AlteraPagtoMassaButton.Size = New System.Drawing.Size(235, 22)
        Me.AlteraPagtoMassaButton.Text = "&Altera Pagto massa"
        Me.AlteraPagtoMassaButton.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(232, 6)
        Me.ToolStripSeparator4.Visible = False
        '
        'ExcluirAquisitivoButton
        '
        Me.ExcluirAquisitivoButton.Image = My.Resources.Resources.excluirButton
        Me.ExcluirAquisitivoButton.Name = "ExcluirAquisitivoButton"
        Me.ExcluirAquisitivoButton.Size = New System.Drawing.Size(235, 22)
        Me.ExcluirAquisitivoButton.Text = "&Excluir Aquisitivo "
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(232, 6)
        '
        'IncluirPeriodoAquisitivoButton
        '
        Me.IncluirPeriodoAquisitivoButton.Image = My.Resources.Resources.salvarButton
        Me.IncluirPeriodoAquisitivoButton.Name = "IncluirPeriodoAquisitivoButton"
        Me.IncluirPeriodoAquisitivoButton.Size = New System.Drawing.Size(235, 22)
        Me.IncluirPeriodoAquisitivoButton.Text = "&Incluir Período Aquisitivo"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(232, 6)
        '
        'excluirTodosPeriodosAquisitivosButton
        '
        Me.excluirTodosPeriodosAquisitivosButton.Image = My.Resources.Resources.excluirButton
        Me.excluirTodosPeriodosAquisitivosButton.Name = "excluirTodosPeriodosAquisitivosButton"
        Me.excluirTodosPeriodosAquisitivosButton.Size = New System.Drawing.Size(235, 22)
        Me.excluirTodosPeriodosAquisitivosButton.Text = "&Excluir Todos Períodos Aquisitivos"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(232, 6)
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.Location = New System.Drawing.Point(12, 37)
        Me.codigoTextBox.MaxLength = 6
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.Size = New System.Drawing.Size(43, 21)
        Me.codigoTextBox.TabIndex = 1
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.Label21)
        Me.principalPanel.Controls.Add(Me.TabPrincipal)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(745, 709)
        Me.principalPanel.TabIndex = 16
        '
        'TabPrincipal
        '
        Me.TabPrincipal.Controls.Add(Me.IndividualTabPage)
        Me.TabPrincipal.Controls.Add(Me.ColetivoTabPage)
        Me.TabPrincipal.Location = New System.Drawing.Point(9, 8)
        Me.TabPrincipal.Name = "TabPrincipal"
        Me.TabPrincipal.SelectedIndex = 0
        Me.TabPrincipal.Size = New System.Drawing.Size(727, 678)
        Me.TabPrincipal.TabIndex = 75
        '
        'IndividualTabPage
        '
        Me.IndividualTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.IndividualTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IndividualTabPage.Controls.Add(Me.controleGridControl)
        Me.IndividualTabPage.Controls.Add(Me.lancamentoGridControl)
        Me.IndividualTabPage.Controls.Add(Me.prescritoLabel)
        Me.IndividualTabPage.Controls.Add(Me.relacaoVerificadosButton)
        Me.IndividualTabPage.Controls.Add(Me.GroupBox2)
        Me.IndividualTabPage.Controls.Add(Me.periodoGroupBox)
        Me.IndividualTabPage.Controls.Add(Me.dataVerificadoTextBox)
        Me.IndividualTabPage.Controls.Add(Me.Label9)
        Me.IndividualTabPage.Controls.Add(Me.verificadoCheckBox)
        Me.IndividualTabPage.Location = New System.Drawing.Point(4, 22)
        Me.IndividualTabPage.Name = "IndividualTabPage"
        Me.IndividualTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.IndividualTabPage.Size = New System.Drawing.Size(719, 652)
        Me.IndividualTabPage.TabIndex = 0
        Me.IndividualTabPage.Text = "Individual"
        '
        'controleGridControl
        '
        Me.controleGridControl.DataSource = Me.ControleFeriasBindingSource
        Me.controleGridControl.Location = New System.Drawing.Point(9, 77)
        Me.controleGridControl.MainView = Me.controleGridView
        Me.controleGridControl.Name = "controleGridControl"
        Me.controleGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit3})
        Me.controleGridControl.Size = New System.Drawing.Size(699, 134)
        Me.controleGridControl.TabIndex = 73
        Me.controleGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.controleGridView})
        '
        'controleGridView
        '
        Me.controleGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colAquisitivoInicial, Me.colAquisitivofinal, Me.colLimitePagamento, Me.colFaltas, Me.colAfastado, Me.ColConvocacao, Me.colGozo, Me.colPecunia, Me.colSaldo, Me.colImageAlterar, Me.colCodigo, Me.colNome, Me.colDTAADMISSAO, Me.colFerias_Prescrita, Me.colDIGITO, Me.colPrescrito, Me.colVerificado, Me.colDataVerificacao, Me.colAlt, Me.colFaltasInjustificadas})
        Me.controleGridView.GridControl = Me.controleGridControl
        Me.controleGridView.Name = "controleGridView"
        Me.controleGridView.OptionsCustomization.AllowColumnMoving = False
        Me.controleGridView.OptionsCustomization.AllowColumnResizing = False
        Me.controleGridView.OptionsCustomization.AllowFilter = False
        Me.controleGridView.OptionsCustomization.AllowGroup = False
        Me.controleGridView.OptionsCustomization.AllowSort = False
        Me.controleGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.controleGridView.OptionsView.ShowGroupPanel = False
        Me.controleGridView.OptionsView.ShowIndicator = False
        '
        'colAquisitivoInicial
        '
        Me.colAquisitivoInicial.AppearanceCell.Options.UseTextOptions = True
        Me.colAquisitivoInicial.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAquisitivoInicial.AppearanceHeader.Options.UseTextOptions = True
        Me.colAquisitivoInicial.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAquisitivoInicial.Caption = "Aquisitivo Inicial"
        Me.colAquisitivoInicial.FieldName = "AquisitivoInicial"
        Me.colAquisitivoInicial.Name = "colAquisitivoInicial"
        Me.colAquisitivoInicial.OptionsColumn.AllowEdit = False
        Me.colAquisitivoInicial.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAquisitivoInicial.OptionsColumn.AllowIncrementalSearch = False
        Me.colAquisitivoInicial.OptionsColumn.AllowMove = False
        Me.colAquisitivoInicial.OptionsColumn.AllowShowHide = False
        Me.colAquisitivoInicial.OptionsColumn.AllowSize = False
        Me.colAquisitivoInicial.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAquisitivoInicial.OptionsColumn.FixedWidth = True
        Me.colAquisitivoInicial.OptionsColumn.ReadOnly = True
        Me.colAquisitivoInicial.OptionsFilter.AllowAutoFilter = False
        Me.colAquisitivoInicial.OptionsFilter.AllowFilter = False
        Me.colAquisitivoInicial.Visible = True
        Me.colAquisitivoInicial.VisibleIndex = 0
        Me.colAquisitivoInicial.Width = 102
        '
        'colAquisitivofinal
        '
        Me.colAquisitivofinal.AppearanceCell.Options.UseTextOptions = True
        Me.colAquisitivofinal.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAquisitivofinal.AppearanceHeader.Options.UseTextOptions = True
        Me.colAquisitivofinal.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAquisitivofinal.Caption = "Aquisitivo Final"
        Me.colAquisitivofinal.FieldName = "Aquisitivofinal"
        Me.colAquisitivofinal.Name = "colAquisitivofinal"
        Me.colAquisitivofinal.OptionsColumn.AllowEdit = False
        Me.colAquisitivofinal.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAquisitivofinal.OptionsColumn.AllowIncrementalSearch = False
        Me.colAquisitivofinal.OptionsColumn.AllowMove = False
        Me.colAquisitivofinal.OptionsColumn.AllowShowHide = False
        Me.colAquisitivofinal.OptionsColumn.AllowSize = False
        Me.colAquisitivofinal.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAquisitivofinal.OptionsColumn.FixedWidth = True
        Me.colAquisitivofinal.OptionsColumn.ReadOnly = True
        Me.colAquisitivofinal.OptionsFilter.AllowAutoFilter = False
        Me.colAquisitivofinal.OptionsFilter.AllowFilter = False
        Me.colAquisitivofinal.Visible = True
        Me.colAquisitivofinal.VisibleIndex = 1
        Me.colAquisitivofinal.Width = 98
        '
        'colLimitePagamento
        '
        Me.colLimitePagamento.AppearanceCell.Options.UseTextOptions = True
        Me.colLimitePagamento.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLimitePagamento.AppearanceHeader.Options.UseTextOptions = True
        Me.colLimitePagamento.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLimitePagamento.FieldName = "LimitePagamento"
        Me.colLimitePagamento.Name = "colLimitePagamento"
        Me.colLimitePagamento.OptionsColumn.AllowEdit = False
        Me.colLimitePagamento.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLimitePagamento.OptionsColumn.AllowIncrementalSearch = False
        Me.colLimitePagamento.OptionsColumn.AllowMove = False
        Me.colLimitePagamento.OptionsColumn.AllowShowHide = False
        Me.colLimitePagamento.OptionsColumn.AllowSize = False
        Me.colLimitePagamento.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colLimitePagamento.OptionsColumn.FixedWidth = True
        Me.colLimitePagamento.OptionsColumn.ReadOnly = True
        Me.colLimitePagamento.OptionsFilter.AllowAutoFilter = False
        Me.colLimitePagamento.OptionsFilter.AllowFilter = False
        Me.colLimitePagamento.Visible = True
        Me.colLimitePagamento.VisibleIndex = 2
        Me.colLimitePagamento.Width = 110
        '
        'colFaltas
        '
        Me.colFaltas.AppearanceCell.Options.UseTextOptions = True
        Me.colFaltas.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colFaltas.AppearanceHeader.Options.UseTextOptions = True
        Me.colFaltas.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colFaltas.FieldName = "Faltas"
        Me.colFaltas.Name = "colFaltas"
        Me.colFaltas.OptionsColumn.AllowEdit = False
        Me.colFaltas.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFaltas.OptionsColumn.AllowIncrementalSearch = False
        Me.colFaltas.OptionsColumn.AllowMove = False
        Me.colFaltas.OptionsColumn.AllowShowHide = False
        Me.colFaltas.OptionsColumn.AllowSize = False
        Me.colFaltas.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFaltas.OptionsColumn.FixedWidth = True
        Me.colFaltas.OptionsColumn.ReadOnly = True
        Me.colFaltas.OptionsFilter.AllowAutoFilter = False
        Me.colFaltas.OptionsFilter.AllowFilter = False
        Me.colFaltas.Visible = True
        Me.colFaltas.VisibleIndex = 3
        Me.colFaltas.Width = 57
        '
        'colAfastado
        '
        Me.colAfastado.AppearanceCell.Options.UseTextOptions = True
        Me.colAfastado.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAfastado.AppearanceHeader.Options.UseTextOptions = True
        Me.colAfastado.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAfastado.FieldName = "Afastado"
        Me.colAfastado.Name = "colAfastado"
        Me.colAfastado.OptionsColumn.AllowEdit = False
        Me.colAfastado.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAfastado.OptionsColumn.AllowIncrementalSearch = False
        Me.colAfastado.OptionsColumn.AllowMove = False
        Me.colAfastado.OptionsColumn.AllowShowHide = False
        Me.colAfastado.OptionsColumn.AllowSize = False
        Me.colAfastado.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAfastado.OptionsColumn.FixedWidth = True
        Me.colAfastado.OptionsColumn.ReadOnly = True
        Me.colAfastado.OptionsFilter.AllowAutoFilter = False
        Me.colAfastado.OptionsFilter.AllowFilter = False
        Me.colAfastado.Visible = True
        Me.colAfastado.VisibleIndex = 4
        Me.colAfastado.Width = 66
        '
        'ColConvocacao
        '
        Me.ColConvocacao.AppearanceCell.Options.UseTextOptions = True
        Me.ColConvocacao.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColConvocacao.AppearanceHeader.Options.UseTextOptions = True
        Me.ColConvocacao.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColConvocacao.Caption = "Convocação"
        Me.ColConvocacao.FieldName = "Convocacao"
        Me.ColConvocacao.Name = "ColConvocacao"
        Me.ColConvocacao.OptionsColumn.AllowEdit = False
        Me.ColConvocacao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.ColConvocacao.OptionsColumn.AllowIncrementalSearch = False
        Me.ColConvocacao.OptionsColumn.AllowMove = False
        Me.ColConvocacao.OptionsColumn.AllowShowHide = False
        Me.ColConvocacao.OptionsColumn.AllowSize = False
        Me.ColConvocacao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.ColConvocacao.OptionsColumn.FixedWidth = True
        Me.ColConvocacao.OptionsColumn.ReadOnly = True
        Me.ColConvocacao.OptionsFilter.AllowAutoFilter = False
        Me.ColConvocacao.OptionsFilter.AllowFilter = False
        Me.ColConvocacao.Visible = True
        Me.ColConvocacao.VisibleIndex = 5
        '
        'colGozo
        '
        Me.colGozo.AppearanceCell.Options.UseTextOptions = True
        Me.colGozo.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGozo.AppearanceHeader.Options.UseTextOptions = True
        Me.colGozo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGozo.FieldName = "Gozo"
        Me.colGozo.Name = "colGozo"
        Me.colGozo.OptionsColumn.AllowEdit = False
        Me.colGozo.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colGozo.OptionsColumn.AllowIncrementalSearch = False
        Me.colGozo.OptionsColumn.AllowMove = False
        Me.colGozo.OptionsColumn.AllowShowHide = False
        Me.colGozo.OptionsColumn.AllowSize = False
        Me.colGozo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colGozo.OptionsColumn.FixedWidth = True
        Me.colGozo.OptionsColumn.ReadOnly = True
        Me.colGozo.OptionsFilter.AllowAutoFilter = False
        Me.colGozo.OptionsFilter.AllowFilter = False
        Me.colGozo.Visible = True
        Me.colGozo.VisibleIndex = 6
        Me.colGozo.Width = 52
        '
        'colPecunia
        '
        Me.colPecunia.AppearanceCell.Options.UseTextOptions = True
        Me.colPecunia.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPecunia.AppearanceHeader.Options.UseTextOptions = True
        Me.colPecunia.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPecunia.Caption = "Pecúnia"
        Me.colPecunia.FieldName = "Pecunia"
        Me.colPecunia.Name = "colPecunia"
        Me.colPecunia.OptionsColumn.AllowEdit = False
        Me.colPecunia.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPecunia.OptionsColumn.AllowIncrementalSearch = False
        Me.colPecunia.OptionsColumn.AllowMove = False
        Me.colPecunia.OptionsColumn.AllowShowHide = False
        Me.colPecunia.OptionsColumn.AllowSize = False
        Me.colPecunia.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPecunia.OptionsColumn.FixedWidth = True
        Me.colPecunia.OptionsColumn.ReadOnly = True
        Me.colPecunia.OptionsFilter.AllowAutoFilter = False
        Me.colPecunia.OptionsFilter.AllowFilter = False
        Me.colPecunia.Visible = True
        Me.colPecunia.VisibleIndex = 7
        Me.colPecunia.Width = 62
        '
        'colSaldo
        '
        Me.colSaldo.AppearanceCell.Options.UseTextOptions = True
        Me.colSaldo.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSaldo.AppearanceHeader.Options.UseTextOptions = True
        Me.colSaldo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSaldo.FieldName = "Saldo"
        Me.colSaldo.Name = "colSaldo"
        Me.colSaldo.OptionsColumn.AllowEdit = False
        Me.colSaldo.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSaldo.OptionsColumn.AllowIncrementalSearch = False
        Me.colSaldo.OptionsColumn.AllowMove = False
        Me.colSaldo.OptionsColumn.AllowShowHide = False
        Me.colSaldo.OptionsColumn.AllowSize = False
        Me.colSaldo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSaldo.OptionsColumn.FixedWidth = True
        Me.colSaldo.OptionsColumn.ReadOnly = True
        Me.colSaldo.OptionsFilter.AllowAutoFilter = False
        Me.colSaldo.OptionsFilter.AllowFilter = False
        Me.colSaldo.Visible = True
        Me.colSaldo.VisibleIndex = 8
        Me.colSaldo.Width = 46
        '
        'colImageAlterar
        '
        Me.colImageAlterar.ColumnEdit = Me.RepositoryItemCheckEdit3
        Me.colImageAlterar.Name = "colImageAlterar"
        Me.colImageAlterar.OptionsColumn.AllowEdit = False
        Me.colImageAlterar.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colImageAlterar.OptionsColumn.AllowIncrementalSearch = False
        Me.colImageAlterar.OptionsColumn.AllowMove = False
        Me.colImageAlterar.OptionsColumn.AllowShowHide = False
        Me.colImageAlterar.OptionsColumn.AllowSize = False
        Me.colImageAlterar.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colImageAlterar.OptionsColumn.FixedWidth = True
        Me.colImageAlterar.OptionsColumn.ReadOnly = True
        Me.colImageAlterar.OptionsFilter.AllowAutoFilter = False
        Me.colImageAlterar.OptionsFilter.AllowFilter = False
        Me.colImageAlterar.Visible = True
        Me.colImageAlterar.VisibleIndex = 9
        Me.colImageAlterar.Width = 25
        '
        'RepositoryItemCheckEdit3
        '
        Me.RepositoryItemCheckEdit3.AutoHeight = False
        Me.RepositoryItemCheckEdit3.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit3.Name = "RepositoryItemCheckEdit3"
        Me.RepositoryItemCheckEdit3.PictureChecked = My.Resources.Resources.alterarButton
        Me.RepositoryItemCheckEdit3.PictureGrayed = My.Resources.Resources.alterarButton
        Me.RepositoryItemCheckEdit3.PictureUnchecked = My.Resources.Resources.alterarButton
        '
        'colCodigo
        '
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.OptionsFilter.AllowAutoFilter = False
        Me.colCodigo.OptionsFilter.AllowFilter = False
        '
        'colNome
        '
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        '
        'colDTAADMISSAO
        '
        Me.colDTAADMISSAO.FieldName = "DTAADMISSAO"
        Me.colDTAADMISSAO.Name = "colDTAADMISSAO"
        '
        'colFerias_Prescrita
        '
        Me.colFerias_Prescrita.FieldName = "Ferias_Prescrita"
        Me.colFerias_Prescrita.Name = "colFerias_Prescrita"
        '
        'colDIGITO
        '
        Me.colDIGITO.FieldName = "DIGITO"
        Me.colDIGITO.Name = "colDIGITO"
        '
        'colPrescrito
        '
        Me.colPrescrito.FieldName = "Prescrito"
        Me.colPrescrito.Name = "colPrescrito"
        '
        'colVerificado
        '
        Me.colVerificado.FieldName = "Verificado"
        Me.colVerificado.Name = "colVerificado"
        '
        'colDataVerificacao
        '
        Me.colDataVerificacao.FieldName = "DataVerificacao"
        Me.colDataVerificacao.Name = "colDataVerificacao"
        '
        'colAlt
        '
        Me.colAlt.FieldName = "Alt"
        Me.colAlt.Name = "colAlt"
        '
        'colFaltasInjustificadas
        '
        Me.colFaltasInjustificadas.FieldName = "FaltasInjustificadas"
        Me.colFaltasInjustificadas.Name = "colFaltasInjustificadas"
        '
        'lancamentoGridControl
        '
        Me.lancamentoGridControl.DataSource = Me.FeriasLancamentoBindingSource
        Me.lancamentoGridControl.Location = New System.Drawing.Point(9, 555)
        Me.lancamentoGridControl.MainView = Me.lancamentoGridView
        Me.lancamentoGridControl.Name = "lancamentoGridControl"
        Me.lancamentoGridControl.Size = New System.Drawing.Size(699, 87)
        Me.lancamentoGridControl.TabIndex = 76
        Me.lancamentoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.lancamentoGridView})
        '
        'FeriasLancamentoBindingSource
        '
        Me.FeriasLancamentoBindingSource.DataSource = GetType(Business.FeriasLancamento)
        '
        'lancamentoGridView
        '
        Me.lancamentoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colFaltasInjustificadasL, Me.colAfastadoL, Me.colGozoInicial, Me.colGozoFinal, Me.colGozoL, Me.colPecuniaL, Me.colDataPagamento, Me.colDataComunicacao, Me.colTipoConcessao})
        Me.lancamentoGridView.GridControl = Me.lancamentoGridControl
        Me.lancamentoGridView.Name = "lancamentoGridView"
        Me.lancamentoGridView.OptionsCustomization.AllowColumnMoving = False
        Me.lancamentoGridView.OptionsCustomization.AllowColumnResizing = False
        Me.lancamentoGridView.OptionsCustomization.AllowFilter = False
        Me.lancamentoGridView.OptionsCustomization.AllowGroup = False
        Me.lancamentoGridView.OptionsCustomization.AllowSort = False
        Me.lancamentoGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.lancamentoGridView.OptionsView.ShowGroupPanel = False
        Me.lancamentoGridView.OptionsView.ShowIndicator = False
        '
        'colFaltasInjustificadasL
        '
        Me.colFaltasInjustificadasL.AppearanceCell.Options.UseTextOptions = True
        Me.colFaltasInjustificadasL.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colFaltasInjustificadasL.AppearanceHeader.Options.UseTextOptions = True
        Me.colFaltasInjustificadasL.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colFaltasInjustificadasL.Caption = "Faltas"
        Me.colFaltasInjustificadasL.FieldName = "FaltasInjustificadas"
        Me.colFaltasInjustificadasL.Name = "colFaltasInjustificadasL"
        Me.colFaltasInjustificadasL.OptionsColumn.AllowEdit = False
        Me.colFaltasInjustificadasL.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFaltasInjustificadasL.OptionsColumn.AllowIncrementalSearch = False
        Me.colFaltasInjustificadasL.OptionsColumn.AllowMove = False
        Me.colFaltasInjustificadasL.OptionsColumn.AllowShowHide = False
        Me.colFaltasInjustificadasL.OptionsColumn.AllowSize = False
        Me.colFaltasInjustificadasL.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFaltasInjustificadasL.OptionsColumn.FixedWidth = True
        Me.colFaltasInjustificadasL.OptionsColumn.ReadOnly = True
        Me.colFaltasInjustificadasL.OptionsFilter.AllowAutoFilter = False
        Me.colFaltasInjustificadasL.OptionsFilter.AllowFilter = False
        Me.colFaltasInjustificadasL.Visible = True
        Me.colFaltasInjustificadasL.VisibleIndex = 0
        Me.colFaltasInjustificadasL.Width = 40
        '
        'colAfastadoL
        '
        Me.colAfastadoL.AppearanceCell.Options.UseTextOptions = True
        Me.colAfastadoL.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAfastadoL.FieldName = "Afastado"
        Me.colAfastadoL.Name = "colAfastadoL"
        Me.colAfastadoL.OptionsColumn.AllowEdit = False
        Me.colAfastadoL.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAfastadoL.OptionsColumn.AllowIncrementalSearch = False
        Me.colAfastadoL.OptionsColumn.AllowMove = False
        Me.colAfastadoL.OptionsColumn.AllowShowHide = False
        Me.colAfastadoL.OptionsColumn.AllowSize = False
        Me.colAfastadoL.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAfastadoL.OptionsColumn.FixedWidth = True
        Me.colAfastadoL.OptionsColumn.ReadOnly = True
        Me.colAfastadoL.OptionsFilter.AllowAutoFilter = False
        Me.colAfastadoL.OptionsFilter.AllowFilter = False
        Me.colAfastadoL.Visible = True
        Me.colAfastadoL.VisibleIndex = 1
        Me.colAfastadoL.Width = 54
        '
        'colGozoInicial
        '
        Me.colGozoInicial.AppearanceCell.Options.UseTextOptions = True
        Me.colGozoInicial.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGozoInicial.AppearanceHeader.Options.UseTextOptions = True
        Me.colGozoInicial.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGozoInicial.FieldName = "GozoInicial"
        Me.colGozoInicial.Name = "colGozoInicial"
        Me.colGozoInicial.OptionsColumn.AllowEdit = False
        Me.colGozoInicial.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colGozoInicial.OptionsColumn.AllowIncrementalSearch = False
        Me.colGozoInicial.OptionsColumn.AllowMove = False
        Me.colGozoInicial.OptionsColumn.AllowShowHide = False
        Me.colGozoInicial.OptionsColumn.AllowSize = False
        Me.colGozoInicial.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colGozoInicial.OptionsColumn.FixedWidth = True
        Me.colGozoInicial.OptionsColumn.ReadOnly = True
        Me.colGozoInicial.OptionsFilter.AllowAutoFilter = False
        Me.colGozoInicial.OptionsFilter.AllowFilter = False
        Me.colGozoInicial.Visible = True
        Me.colGozoInicial.VisibleIndex = 2
        Me.colGozoInicial.Width = 70
        '
        'colGozoFinal
        '
        Me.colGozoFinal.AppearanceCell.Options.UseTextOptions = True
        Me.colGozoFinal.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGozoFinal.AppearanceHeader.Options.UseTextOptions = True
        Me.colGozoFinal.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGozoFinal.FieldName = "GozoFinal"
        Me.colGozoFinal.Name = "colGozoFinal"
        Me.colGozoFinal.OptionsColumn.AllowEdit = False
        Me.colGozoFinal.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colGozoFinal.OptionsColumn.AllowIncrementalSearch = False
        Me.colGozoFinal.OptionsColumn.AllowMove = False
        Me.colGozoFinal.OptionsColumn.AllowShowHide = False
        Me.colGozoFinal.OptionsColumn.AllowSize = False
        Me.colGozoFinal.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colGozoFinal.OptionsColumn.FixedWidth = True
        Me.colGozoFinal.OptionsColumn.ReadOnly = True
        Me.colGozoFinal.OptionsFilter.AllowAutoFilter = False
        Me.colGozoFinal.OptionsFilter.AllowFilter = False
        Me.colGozoFinal.Visible = True
        Me.colGozoFinal.VisibleIndex = 3
        Me.colGozoFinal.Width = 65
        '
        'colGozoL
        '
        Me.colGozoL.AppearanceCell.Options.UseTextOptions = True
        Me.colGozoL.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGozoL.AppearanceHeader.Options.UseTextOptions = True
        Me.colGozoL.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGozoL.FieldName = "Gozo"
        Me.colGozoL.Name = "colGozoL"
        Me.colGozoL.OptionsColumn.AllowEdit = False
        Me.colGozoL.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colGozoL.OptionsColumn.AllowIncrementalSearch = False
        Me.colGozoL.OptionsColumn.AllowMove = False
        Me.colGozoL.OptionsColumn.AllowShowHide = False
        Me.colGozoL.OptionsColumn.AllowSize = False
        Me.colGozoL.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colGozoL.OptionsColumn.FixedWidth = True
        Me.colGozoL.OptionsColumn.ReadOnly = True
        Me.colGozoL.OptionsFilter.AllowAutoFilter = False
        Me.colGozoL.OptionsFilter.AllowFilter = False
        Me.colGozoL.Visible = True
        Me.colGozoL.VisibleIndex = 4
        Me.colGozoL.Width = 40
        '
        'colPecuniaL
        '
        Me.colPecuniaL.AppearanceCell.Options.UseTextOptions = True
        Me.colPecuniaL.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPecuniaL.AppearanceHeader.Options.UseTextOptions = True
        Me.colPecuniaL.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPecuniaL.FieldName = "Pecunia"
        Me.colPecuniaL.Name = "colPecuniaL"
        Me.colPecuniaL.OptionsColumn.AllowEdit = False
        Me.colPecuniaL.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPecuniaL.OptionsColumn.AllowIncrementalSearch = False
        Me.colPecuniaL.OptionsColumn.AllowMove = False
        Me.colPecuniaL.OptionsColumn.AllowShowHide = False
        Me.colPecuniaL.OptionsColumn.AllowSize = False
        Me.colPecuniaL.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPecuniaL.OptionsColumn.FixedWidth = True
        Me.colPecuniaL.OptionsColumn.ReadOnly = True
        Me.colPecuniaL.OptionsFilter.AllowAutoFilter = False
        Me.colPecuniaL.OptionsFilter.AllowFilter = False
        Me.colPecuniaL.Visible = True
        Me.colPecuniaL.VisibleIndex = 5
        Me.colPecuniaL.Width = 50
        '
        'colDataPagamento
        '
        Me.colDataPagamento.AppearanceCell.Options.UseTextOptions = True
        Me.colDataPagamento.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataPagamento.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataPagamento.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataPagamento.Caption = "Competência Cálculo"
        Me.colDataPagamento.FieldName = "DescricaoDataPagamento"
        Me.colDataPagamento.Name = "colDataPagamento"
        Me.colDataPagamento.OptionsColumn.AllowEdit = False
        Me.colDataPagamento.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataPagamento.OptionsColumn.AllowIncrementalSearch = False
        Me.colDataPagamento.OptionsColumn.AllowMove = False
        Me.colDataPagamento.OptionsColumn.AllowShowHide = False
        Me.colDataPagamento.OptionsColumn.AllowSize = False
        Me.colDataPagamento.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataPagamento.OptionsColumn.FixedWidth = True
        Me.colDataPagamento.OptionsColumn.ReadOnly = True
        Me.colDataPagamento.OptionsFilter.AllowAutoFilter = False
        Me.colDataPagamento.OptionsFilter.AllowFilter = False
        Me.colDataPagamento.Visible = True
        Me.colDataPagamento.VisibleIndex = 6
        Me.colDataPagamento.Width = 110
        '
        'colDataComunicacao
        '
        Me.colDataComunicacao.AppearanceCell.Options.UseTextOptions = True
        Me.colDataComunicacao.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataComunicacao.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataComunicacao.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataComunicacao.Caption = "Data Comunicação"
        Me.colDataComunicacao.FieldName = "DataComunicacao"
        Me.colDataComunicacao.Name = "colDataComunicacao"
        Me.colDataComunicacao.OptionsColumn.AllowEdit = False
        Me.colDataComunicacao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataComunicacao.OptionsColumn.AllowIncrementalSearch = False
        Me.colDataComunicacao.OptionsColumn.AllowMove = False
        Me.colDataComunicacao.OptionsColumn.AllowShowHide = False
        Me.colDataComunicacao.OptionsColumn.AllowSize = False
        Me.colDataComunicacao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataComunicacao.OptionsColumn.FixedWidth = True
        Me.colDataComunicacao.OptionsColumn.ReadOnly = True
        Me.colDataComunicacao.OptionsFilter.AllowAutoFilter = False
        Me.colDataComunicacao.OptionsFilter.AllowFilter = False
        Me.colDataComunicacao.Visible = True
        Me.colDataComunicacao.VisibleIndex = 7
        Me.colDataComunicacao.Width = 103
        '
        'colTipoConcessao
        '
        Me.colTipoConcessao.Caption = "Tipo Concessão"
        Me.colTipoConcessao.FieldName = "DescricaoTipoConcessao"
        Me.colTipoConcessao.Name = "colTipoConcessao"
        Me.colTipoConcessao.OptionsColumn.AllowEdit = False
        Me.colTipoConcessao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipoConcessao.OptionsColumn.AllowIncrementalSearch = False
        Me.colTipoConcessao.OptionsColumn.AllowMove = False
        Me.colTipoConcessao.OptionsColumn.AllowShowHide = False
        Me.colTipoConcessao.OptionsColumn.AllowSize = False
        Me.colTipoConcessao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipoConcessao.OptionsColumn.FixedWidth = True
        Me.colTipoConcessao.OptionsColumn.ReadOnly = True
        Me.colTipoConcessao.OptionsFilter.AllowAutoFilter = False
        Me.colTipoConcessao.OptionsFilter.AllowFilter = False
        Me.colTipoConcessao.Visible = True
        Me.colTipoConcessao.VisibleIndex = 8
        Me.colTipoConcessao.Width = 165
        '
        'prescritoLabel
        '
        Me.prescritoLabel.AutoSize = True
        Me.prescritoLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prescritoLabel.ForeColor = System.Drawing.Color.Red
        Me.prescritoLabel.Location = New System.Drawing.Point(413, 222)
        Me.prescritoLabel.Name = "prescritoLabel"
        Me.prescritoLabel.Size = New System.Drawing.Size(139, 18)
        Me.prescritoLabel.TabIndex = 10
        Me.prescritoLabel.Text = "Período Prescrito"
        '
        'relacaoVerificadosButton
        '
        Me.relacaoVerificadosButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.relacaoVerificadosButton.Image = My.Resources.Resources.imprimirButton
        Me.relacaoVerificadosButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.relacaoVerificadosButton.Location = New System.Drawing.Point(250, 219)
        Me.relacaoVerificadosButton.Name = "relacaoVerificadosButton"
        Me.relacaoVerificadosButton.Size = New System.Drawing.Size(141, 25)
        Me.relacaoVerificadosButton.TabIndex = 12
        Me.relacaoVerificadosButton.Text = "Relação de Verificados"
        Me.relacaoVerificadosButton.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.relacaoVerificadosButton.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dataAdmissaoTextBox)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.digitoTextBox)
        Me.GroupBox2.Controls.Add(Me.nomeTextBox)
        Me.GroupBox2.Controls.Add(Me.codigoTextBox)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(699, 65)
        Me.GroupBox2.TabIndex = 73
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados do Contrato"
        '
        'dataAdmissaoTextBox
        '
        Me.dataAdmissaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.dataAdmissaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataAdmissaoTextBox.Location = New System.Drawing.Point(610, 37)
        Me.dataAdmissaoTextBox.MaxLength = 10
        Me.dataAdmissaoTextBox.Name = "dataAdmissaoTextBox"
        Me.dataAdmissaoTextBox.ReadOnly = True
        Me.dataAdmissaoTextBox.Size = New System.Drawing.Size(75, 21)
        Me.dataAdmissaoTextBox.TabIndex = 9
        Me.dataAdmissaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(607, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Data Admissão"
        '
        'digitoTextBox
        '
        Me.digitoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.digitoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.digitoTextBox.Location = New System.Drawing.Point(61, 37)
        Me.digitoTextBox.MaxLength = 6
        Me.digitoTextBox.Name = "digitoTextBox"
        Me.digitoTextBox.ReadOnly = True
        Me.digitoTextBox.Size = New System.Drawing.Size(27, 21)
        Me.digitoTextBox.TabIndex = 4
        '
        'dataVerificadoTextBox
        '
        Me.dataVerificadoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataVerificadoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataVerificadoTextBox.Location = New System.Drawing.Point(179, 220)
        Me.dataVerificadoTextBox.MaxLength = 10
        Me.dataVerificadoTextBox.Name = "dataVerificadoTextBox"
        Me.dataVerificadoTextBox.Size = New System.Drawing.Size(65, 21)
        Me.dataVerificadoTextBox.TabIndex = 18
        Me.dataVerificadoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(88, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Data Verificação"
        '
        'verificadoCheckBox
        '
        Me.verificadoCheckBox.AutoSize = True
        Me.verificadoCheckBox.Location = New System.Drawing.Point(9, 222)
        Me.verificadoCheckBox.Name = "verificadoCheckBox"
        Me.verificadoCheckBox.Size = New System.Drawing.Size(73, 17)
        Me.verificadoCheckBox.TabIndex = 74
        Me.verificadoCheckBox.Text = "Verificado"
        Me.verificadoCheckBox.UseVisualStyleBackColor = True
        '
        'ColetivoTabPage
        '
        Me.ColetivoTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.ColetivoTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ColetivoTabPage.Controls.Add(Me.coletivoToolStrip)
        Me.ColetivoTabPage.Controls.Add(Me.pagarIntegralColetivoCheckBox)
        Me.ColetivoTabPage.Controls.Add(Me.reciboAvisoColetivoGroupBox)
        Me.ColetivoTabPage.Controls.Add(Me.periodoGozoColetivoGroupBox)
        Me.ColetivoTabPage.Location = New System.Drawing.Point(4, 22)
        Me.ColetivoTabPage.Name = "ColetivoTabPage"
        Me.ColetivoTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ColetivoTabPage.Size = New System.Drawing.Size(719, 652)
        Me.ColetivoTabPage.TabIndex = 1
        Me.ColetivoTabPage.Text = "Coletivo"
        '
        'coletivoToolStrip
        '
        Me.coletivoToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coletivoToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.ToolStripSeparator8})
        Me.coletivoToolStrip.Location = New System.Drawing.Point(3, 3)
        Me.coletivoToolStrip.Name = "coletivoToolStrip"
        Me.coletivoToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.coletivoToolStrip.Size = New System.Drawing.Size(711, 25)
        Me.coletivoToolStrip.TabIndex = 79
        '
        'selecaoButton
        '
        Me.selecaoButton.Image = My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "&Seleção"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'pagarIntegralColetivoCheckBox
        '
        Me.pagarIntegralColetivoCheckBox.AutoSize = True
        Me.pagarIntegralColetivoCheckBox.Location = New System.Drawing.Point(10, 178)
        Me.pagarIntegralColetivoCheckBox.Name = "pagarIntegralColetivoCheckBox"
        Me.pagarIntegralColetivoCheckBox.Size = New System.Drawing.Size(112, 17)
        Me.pagarIntegralColetivoCheckBox.TabIndex = 78
        Me.pagarIntegralColetivoCheckBox.Text = "Pagar 1/3 integral"
        Me.pagarIntegralColetivoCheckBox.UseVisualStyleBackColor = True
        '
        'reciboAvisoColetivoGroupBox
        '
        Me.reciboAvisoColetivoGroupBox.Controls.Add(Me.tipoColetivoComboBox)
        Me.reciboAvisoColetivoGroupBox.Controls.Add(Me.Label22)
        Me.reciboAvisoColetivoGroupBox.Controls.Add(Me.dataComuColetivoTextBox)
        Me.reciboAvisoColetivoGroupBox.Controls.Add(Me.Label23)
        Me.reciboAvisoColetivoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.reciboAvisoColetivoGroupBox.Location = New System.Drawing.Point(10, 103)
        Me.reciboAvisoColetivoGroupBox.Name = "reciboAvisoColetivoGroupBox"
        Me.reciboAvisoColetivoGroupBox.Size = New System.Drawing.Size(699, 66)
        Me.reciboAvisoColetivoGroupBox.TabIndex = 17
        Me.reciboAvisoColetivoGroupBox.TabStop = False
        Me.reciboAvisoColetivoGroupBox.Text = "Recibos/Aviso"
        '
        'tipoColetivoComboBox
        '
        Me.tipoColetivoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoColetivoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoColetivoComboBox.FormattingEnabled = True
        Me.tipoColetivoComboBox.Items.AddRange(New Object() {"1- Criação", "2- Extinção", "3- Reestruturação"})
        Me.tipoColetivoComboBox.Location = New System.Drawing.Point(111, 37)
        Me.tipoColetivoComboBox.Name = "tipoColetivoComboBox"
        Me.tipoColetivoComboBox.Size = New System.Drawing.Size(193, 21)
        Me.tipoColetivoComboBox.TabIndex = 10
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(108, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(27, 13)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "Tipo"
        '
        'dataComuColetivoTextBox
        '
        Me.dataComuColetivoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataComuColetivoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataComuColetivoTextBox.Location = New System.Drawing.Point(12, 37)
        Me.dataComuColetivoTextBox.MaxLength = 10
        Me.dataComuColetivoTextBox.Name = "dataComuColetivoTextBox"
        Me.dataComuColetivoTextBox.Size = New System.Drawing.Size(93, 21)
        Me.dataComuColetivoTextBox.TabIndex = 13
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(9, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 13)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "Data Comunicação"
        '
        'periodoGozoColetivoGroupBox
        '
        Me.periodoGozoColetivoGroupBox.Controls.Add(Me.Label24)
        Me.periodoGozoColetivoGroupBox.Controls.Add(Me.pecuniaColetivoTextBox)
        Me.periodoGozoColetivoGroupBox.Controls.Add(Me.Label25)
        Me.periodoGozoColetivoGroupBox.Controls.Add(Me.gozoColetivoTextBox)
        Me.periodoGozoColetivoGroupBox.Controls.Add(Me.finalGozoColetivoTextBox)
        Me.periodoGozoColetivoGroupBox.Controls.Add(Me.inicioGozoColetivoTextBox)
        Me.periodoGozoColetivoGroupBox.Controls.Add(Me.Label26)
        Me.periodoGozoColetivoGroupBox.Controls.Add(Me.Label27)
        Me.periodoGozoColetivoGroupBox.Controls.Add(Me.GroupBox11)
        Me.periodoGozoColetivoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoGozoColetivoGroupBox.Location = New System.Drawing.Point(9, 31)
        Me.periodoGozoColetivoGroupBox.Name = "periodoGozoColetivoGroupBox"
        Me.periodoGozoColetivoGroupBox.Size = New System.Drawing.Size(699, 69)
        Me.periodoGozoColetivoGroupBox.TabIndex = 16
        Me.periodoGozoColetivoGroupBox.TabStop = False
        Me.periodoGozoColetivoGroupBox.Text = "Período de Gozo"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(187, 18)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(44, 13)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "Pecúnia"
        '
        'pecuniaColetivoTextBox
        '
        Me.pecuniaColetivoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.pecuniaColetivoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pecuniaColetivoTextBox.Location = New System.Drawing.Point(189, 35)
        Me.pecuniaColetivoTextBox.MaxLength = 6
        Me.pecuniaColetivoTextBox.Name = "pecuniaColetivoTextBox"
        Me.pecuniaColetivoTextBox.Size = New System.Drawing.Size(46, 21)
        Me.pecuniaColetivoTextBox.TabIndex = 17
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(81, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(37, 13)
        Me.Label25.TabIndex = 16
        Me.Label25.Text = "Gozo*"
        '
        'gozoColetivoTextBox
        '
        Me.gozoColetivoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.gozoColetivoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gozoColetivoTextBox.Location = New System.Drawing.Point(83, 35)
        Me.gozoColetivoTextBox.MaxLength = 6
        Me.gozoColetivoTextBox.Name = "gozoColetivoTextBox"
        Me.gozoColetivoTextBox.Size = New System.Drawing.Size(29, 21)
        Me.gozoColetivoTextBox.TabIndex = 15
        '
        'finalGozoColetivoTextBox
        '
        Me.finalGozoColetivoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.finalGozoColetivoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.finalGozoColetivoTextBox.Location = New System.Drawing.Point(118, 35)
        Me.finalGozoColetivoTextBox.MaxLength = 10
        Me.finalGozoColetivoTextBox.Name = "finalGozoColetivoTextBox"
        Me.finalGozoColetivoTextBox.ReadOnly = True
        Me.finalGozoColetivoTextBox.Size = New System.Drawing.Size(65, 21)
        Me.finalGozoColetivoTextBox.TabIndex = 14
        '
        'inicioGozoColetivoTextBox
        '
        Me.inicioGozoColetivoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.inicioGozoColetivoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inicioGozoColetivoTextBox.Location = New System.Drawing.Point(12, 35)
        Me.inicioGozoColetivoTextBox.MaxLength = 10
        Me.inicioGozoColetivoTextBox.Name = "inicioGozoColetivoTextBox"
        Me.inicioGozoColetivoTextBox.Size = New System.Drawing.Size(65, 21)
        Me.inicioGozoColetivoTextBox.TabIndex = 13
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(115, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 13)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Final"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(9, 18)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 13)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Início*"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.previsaoPagamentoTextBox)
        Me.GroupBox11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(245, 14)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(137, 49)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Previsão de Pagamento"
        '
        'previsaoPagamentoTextBox
        '
        Me.previsaoPagamentoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.previsaoPagamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.previsaoPagamentoTextBox.Location = New System.Drawing.Point(9, 21)
        Me.previsaoPagamentoTextBox.MaxLength = 10
        Me.previsaoPagamentoTextBox.Name = "previsaoPagamentoTextBox"
        Me.previsaoPagamentoTextBox.Size = New System.Drawing.Size(110, 21)
        Me.previsaoPagamentoTextBox.TabIndex = 15
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(743, 707)
        Me.ShapeContainer1.TabIndex = 72
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(-294, 18)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.Size = New System.Drawing.Size(899, 313)
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel1.Appearance.Options.UseBackColor = True
        Me.FlyoutPanel1.Controls.Add(Me.principalFlyoutPanel)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(814, 28)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.OptionsBeakPanel.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel1.OwnerControl = Me.controleGridControl
        Me.FlyoutPanel1.Size = New System.Drawing.Size(699, 134)
        Me.FlyoutPanel1.TabIndex = 17
        '
        'principalFlyoutPanel
        '
        Me.principalFlyoutPanel.Controls.Add(Me.Panel1)
        Me.principalFlyoutPanel.Controls.Add(Me.ToolStrip1)
        Me.principalFlyoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.principalFlyoutPanel.FlyoutPanel = Me.FlyoutPanel1
        Me.principalFlyoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.principalFlyoutPanel.Name = "principalFlyoutPanel"
        Me.principalFlyoutPanel.Size = New System.Drawing.Size(699, 134)
        Me.principalFlyoutPanel.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox15)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(2, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(695, 105)
        Me.Panel1.TabIndex = 2
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label32)
        Me.GroupBox15.Controls.Add(Me.observacaoPeriodoTextBox)
        Me.GroupBox15.Controls.Add(Me.prescritoCheckBox)
        Me.GroupBox15.Controls.Add(Me.Label31)
        Me.GroupBox15.Controls.Add(Me.saldoPeriodoTextBox)
        Me.GroupBox15.Controls.Add(Me.Label30)
        Me.GroupBox15.Controls.Add(Me.gozoPeriodoTextBox)
        Me.GroupBox15.Controls.Add(Me.Label29)
        Me.GroupBox15.Controls.Add(Me.pecuniaPeriodoTextBox)
        Me.GroupBox15.Controls.Add(Me.Label28)
        Me.GroupBox15.Controls.Add(Me.afastadoPeriodoTextBox)
        Me.GroupBox15.Controls.Add(Me.Label20)
        Me.GroupBox15.Controls.Add(Me.Label16)
        Me.GroupBox15.Controls.Add(Me.atualizaTodosPeriodosCheckBox)
        Me.GroupBox15.Controls.Add(Me.faltasPeriodoTextBox)
        Me.GroupBox15.Controls.Add(Me.limitePagamentoPerTextBox)
        Me.GroupBox15.Controls.Add(Me.aquisitivoFinalPerTextBox)
        Me.GroupBox15.Controls.Add(Me.aquisitivoInicialPerTextBox)
        Me.GroupBox15.Controls.Add(Me.Label15)
        Me.GroupBox15.Controls.Add(Me.Label14)
        Me.GroupBox15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(681, 102)
        Me.GroupBox15.TabIndex = 26
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Alteração do Período"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(279, 58)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(65, 13)
        Me.Label32.TabIndex = 77
        Me.Label32.Text = "Observação"
        '
        'observacaoPeriodoTextBox
        '
        Me.observacaoPeriodoTextBox.BackColor = System.Drawing.Color.White
        Me.observacaoPeriodoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.observacaoPeriodoTextBox.Location = New System.Drawing.Point(282, 75)
        Me.observacaoPeriodoTextBox.MaxLength = 100
        Me.observacaoPeriodoTextBox.Name = "observacaoPeriodoTextBox"
        Me.observacaoPeriodoTextBox.Size = New System.Drawing.Size(389, 21)
        Me.observacaoPeriodoTextBox.TabIndex = 76
        '
        'prescritoCheckBox
        '
        Me.prescritoCheckBox.AutoSize = True
        Me.prescritoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prescritoCheckBox.Location = New System.Drawing.Point(563, 37)
        Me.prescritoCheckBox.Name = "prescritoCheckBox"
        Me.prescritoCheckBox.Size = New System.Drawing.Size(68, 17)
        Me.prescritoCheckBox.TabIndex = 75
        Me.prescritoCheckBox.Text = "Prescrito"
        Me.prescritoCheckBox.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(226, 58)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(39, 13)
        Me.Label31.TabIndex = 33
        Me.Label31.Text = "Saldo*"
        '
        'saldoPeriodoTextBox
        '
        Me.saldoPeriodoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.saldoPeriodoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saldoPeriodoTextBox.Location = New System.Drawing.Point(228, 75)
        Me.saldoPeriodoTextBox.MaxLength = 6
        Me.saldoPeriodoTextBox.Name = "saldoPeriodoTextBox"
        Me.saldoPeriodoTextBox.Size = New System.Drawing.Size(48, 21)
        Me.saldoPeriodoTextBox.TabIndex = 32
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(115, 58)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(37, 13)
        Me.Label30.TabIndex = 31
        Me.Label30.Text = "Gozo*"
        '
        'gozoPeriodoTextBox
        '
        Me.gozoPeriodoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.gozoPeriodoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gozoPeriodoTextBox.Location = New System.Drawing.Point(117, 75)
        Me.gozoPeriodoTextBox.MaxLength = 6
        Me.gozoPeriodoTextBox.Name = "gozoPeriodoTextBox"
        Me.gozoPeriodoTextBox.Size = New System.Drawing.Size(48, 21)
        Me.gozoPeriodoTextBox.TabIndex = 30
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(169, 58)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(50, 13)
        Me.Label29.TabIndex = 29
        Me.Label29.Text = "Pecúnia*"
        '
        'pecuniaPeriodoTextBox
        '
        Me.pecuniaPeriodoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.pecuniaPeriodoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pecuniaPeriodoTextBox.Location = New System.Drawing.Point(171, 75)
        Me.pecuniaPeriodoTextBox.MaxLength = 6
        Me.pecuniaPeriodoTextBox.Name = "pecuniaPeriodoTextBox"
        Me.pecuniaPeriodoTextBox.Size = New System.Drawing.Size(48, 21)
        Me.pecuniaPeriodoTextBox.TabIndex = 28
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(54, 58)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(57, 13)
        Me.Label28.TabIndex = 27
        Me.Label28.Text = "Afastado*"
        '
        'afastadoPeriodoTextBox
        '
        Me.afastadoPeriodoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.afastadoPeriodoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.afastadoPeriodoTextBox.Location = New System.Drawing.Point(57, 75)
        Me.afastadoPeriodoTextBox.MaxLength = 6
        Me.afastadoPeriodoTextBox.Name = "afastadoPeriodoTextBox"
        Me.afastadoPeriodoTextBox.Size = New System.Drawing.Size(54, 21)
        Me.afastadoPeriodoTextBox.TabIndex = 26
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(188, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(97, 13)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "Limite Pagamento*"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 58)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 13)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Faltas*"
        '
        'atualizaTodosPeriodosCheckBox
        '
        Me.atualizaTodosPeriodosCheckBox.AutoSize = True
        Me.atualizaTodosPeriodosCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atualizaTodosPeriodosCheckBox.Location = New System.Drawing.Point(291, 37)
        Me.atualizaTodosPeriodosCheckBox.Name = "atualizaTodosPeriodosCheckBox"
        Me.atualizaTodosPeriodosCheckBox.Size = New System.Drawing.Size(266, 17)
        Me.atualizaTodosPeriodosCheckBox.TabIndex = 8
        Me.atualizaTodosPeriodosCheckBox.Text = "Atualizar todos os períodos aquisitivos posteriores"
        Me.atualizaTodosPeriodosCheckBox.UseVisualStyleBackColor = True
        '
        'faltasPeriodoTextBox
        '
        Me.faltasPeriodoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faltasPeriodoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faltasPeriodoTextBox.Location = New System.Drawing.Point(12, 75)
        Me.faltasPeriodoTextBox.MaxLength = 6
        Me.faltasPeriodoTextBox.Name = "faltasPeriodoTextBox"
        Me.faltasPeriodoTextBox.Size = New System.Drawing.Size(39, 21)
        Me.faltasPeriodoTextBox.TabIndex = 24
        '
        'limitePagamentoPerTextBox
        '
        Me.limitePagamentoPerTextBox.BackColor = System.Drawing.Color.White
        Me.limitePagamentoPerTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.limitePagamentoPerTextBox.Location = New System.Drawing.Point(191, 33)
        Me.limitePagamentoPerTextBox.MaxLength = 10
        Me.limitePagamentoPerTextBox.Name = "limitePagamentoPerTextBox"
        Me.limitePagamentoPerTextBox.Size = New System.Drawing.Size(94, 21)
        Me.limitePagamentoPerTextBox.TabIndex = 23
        '
        'aquisitivoFinalPerTextBox
        '
        Me.aquisitivoFinalPerTextBox.BackColor = System.Drawing.Color.White
        Me.aquisitivoFinalPerTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aquisitivoFinalPerTextBox.Location = New System.Drawing.Point(104, 33)
        Me.aquisitivoFinalPerTextBox.MaxLength = 10
        Me.aquisitivoFinalPerTextBox.Name = "aquisitivoFinalPerTextBox"
        Me.aquisitivoFinalPerTextBox.Size = New System.Drawing.Size(81, 21)
        Me.aquisitivoFinalPerTextBox.TabIndex = 22
        Me.aquisitivoFinalPerTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'aquisitivoInicialPerTextBox
        '
        Me.aquisitivoInicialPerTextBox.BackColor = System.Drawing.Color.White
        Me.aquisitivoInicialPerTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aquisitivoInicialPerTextBox.Location = New System.Drawing.Point(12, 33)
        Me.aquisitivoInicialPerTextBox.MaxLength = 10
        Me.aquisitivoInicialPerTextBox.Name = "aquisitivoInicialPerTextBox"
        Me.aquisitivoInicialPerTextBox.Size = New System.Drawing.Size(86, 21)
        Me.aquisitivoInicialPerTextBox.TabIndex = 21
        Me.aquisitivoInicialPerTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(9, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 13)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Aquisitivo Inicial*"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(101, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 13)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Aquisitivo Final*"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.atualizarButton, Me.ToolStripSeparator13, Me.cancelarRelatorioButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(695, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'atualizarButton
        '
        Me.atualizarButton.Image = CType(resources.GetObject("atualizarButton.Image"), System.Drawing.Image)
        Me.atualizarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.atualizarButton.Name = "atualizarButton"
        Me.atualizarButton.Size = New System.Drawing.Size(69, 22)
        Me.atualizarButton.Text = "&Atualizar"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'cancelarRelatorioButton
        '
        Me.cancelarRelatorioButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarRelatorioButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarRelatorioButton.Name = "cancelarRelatorioButton"
        Me.cancelarRelatorioButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarRelatorioButton.Text = "&Cancelar"
        '
        'FlyoutPanel2
        '
        Me.FlyoutPanel2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel2.Appearance.Options.UseBackColor = True
        Me.FlyoutPanel2.Controls.Add(Me.FlyoutPanelControl1)
        Me.FlyoutPanel2.Location = New System.Drawing.Point(812, 187)
        Me.FlyoutPanel2.Name = "FlyoutPanel2"
        Me.FlyoutPanel2.OptionsBeakPanel.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel2.OwnerControl = Me.periodoGroupBox
        Me.FlyoutPanel2.Size = New System.Drawing.Size(721, 253)
        Me.FlyoutPanel2.TabIndex = 18
        '
        'FlyoutPanelControl1
        '
        Me.FlyoutPanelControl1.Controls.Add(Me.Panel2)
        Me.FlyoutPanelControl1.Controls.Add(Me.ToolStrip2)
        Me.FlyoutPanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl1.FlyoutPanel = Me.FlyoutPanel2
        Me.FlyoutPanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl1.Name = "FlyoutPanelControl1"
        Me.FlyoutPanelControl1.Size = New System.Drawing.Size(721, 253)
        Me.FlyoutPanelControl1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(2, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(717, 224)
        Me.Panel2.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rhControleTextBox)
        Me.GroupBox1.Controls.Add(Me.descricaoRhControleTextBox)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.funcaoInicialTextBox)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.GroupBox13)
        Me.GroupBox1.Controls.Add(Me.descricaoFuncaoInicialTextBox)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.funcionarioInicialTextBox)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.descricaoInicialTextBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(701, 214)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Relação de Verificados"
        '
        'rhControleTextBox
        '
        Me.rhControleTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rhControleTextBox.Location = New System.Drawing.Point(12, 184)
        Me.rhControleTextBox.MaxLength = 8
        Me.rhControleTextBox.Name = "rhControleTextBox"
        Me.rhControleTextBox.Size = New System.Drawing.Size(61, 21)
        Me.rhControleTextBox.TabIndex = 82
        '
        'descricaoRhControleTextBox
        '
        Me.descricaoRhControleTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoRhControleTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoRhControleTextBox.Location = New System.Drawing.Point(76, 184)
        Me.descricaoRhControleTextBox.MaxLength = 255
        Me.descricaoRhControleTextBox.Name = "descricaoRhControleTextBox"
        Me.descricaoRhControleTextBox.ReadOnly = True
        Me.descricaoRhControleTextBox.Size = New System.Drawing.Size(619, 21)
        Me.descricaoRhControleTextBox.TabIndex = 83
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(9, 166)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(65, 13)
        Me.Label34.TabIndex = 81
        Me.Label34.Text = "RH Controle"
        '
        'funcaoInicialTextBox
        '
        Me.funcaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoInicialTextBox.Location = New System.Drawing.Point(12, 139)
        Me.funcaoInicialTextBox.MaxLength = 8
        Me.funcaoInicialTextBox.Name = "funcaoInicialTextBox"
        Me.funcaoInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcaoInicialTextBox.TabIndex = 20
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(9, 121)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 13)
        Me.Label33.TabIndex = 19
        Me.Label33.Text = "Função Inicial"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.numericaRadioButton)
        Me.GroupBox13.Controls.Add(Me.alfabeticaRadioButton)
        Me.GroupBox13.Location = New System.Drawing.Point(12, 20)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(169, 50)
        Me.GroupBox13.TabIndex = 80
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Ordem"
        '
        'numericaRadioButton
        '
        Me.numericaRadioButton.AutoSize = True
        Me.numericaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numericaRadioButton.Location = New System.Drawing.Point(88, 20)
        Me.numericaRadioButton.Name = "numericaRadioButton"
        Me.numericaRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.numericaRadioButton.TabIndex = 1
        Me.numericaRadioButton.Text = "Numérica"
        Me.numericaRadioButton.UseVisualStyleBackColor = True
        '
        'alfabeticaRadioButton
        '
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.Checked = True
        Me.alfabeticaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(9, 20)
        Me.alfabeticaRadioButton.Name = "alfabeticaRadioButton"
        Me.alfabeticaRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.alfabeticaRadioButton.TabIndex = 0
        Me.alfabeticaRadioButton.TabStop = True
        Me.alfabeticaRadioButton.Text = "Alfabética"
        Me.alfabeticaRadioButton.UseVisualStyleBackColor = True
        '
        'descricaoFuncaoInicialTextBox
        '
        Me.descricaoFuncaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoInicialTextBox.Location = New System.Drawing.Point(76, 139)
        Me.descricaoFuncaoInicialTextBox.MaxLength = 255
        Me.descricaoFuncaoInicialTextBox.Name = "descricaoFuncaoInicialTextBox"
        Me.descricaoFuncaoInicialTextBox.ReadOnly = True
        Me.descricaoFuncaoInicialTextBox.Size = New System.Drawing.Size(619, 21)
        Me.descricaoFuncaoInicialTextBox.TabIndex = 21
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.verificadosCheckBox)
        Me.GroupBox8.Controls.Add(Me.naoVerificadosCheckBox)
        Me.GroupBox8.Location = New System.Drawing.Point(187, 20)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(203, 50)
        Me.GroupBox8.TabIndex = 79
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Mostrar"
        '
        'verificadosCheckBox
        '
        Me.verificadosCheckBox.AutoSize = True
        Me.verificadosCheckBox.Checked = True
        Me.verificadosCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.verificadosCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.verificadosCheckBox.Location = New System.Drawing.Point(9, 23)
        Me.verificadosCheckBox.Name = "verificadosCheckBox"
        Me.verificadosCheckBox.Size = New System.Drawing.Size(78, 17)
        Me.verificadosCheckBox.TabIndex = 8
        Me.verificadosCheckBox.Text = "Verificados"
        Me.verificadosCheckBox.UseVisualStyleBackColor = True
        '
        'naoVerificadosCheckBox
        '
        Me.naoVerificadosCheckBox.AutoSize = True
        Me.naoVerificadosCheckBox.Checked = True
        Me.naoVerificadosCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.naoVerificadosCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.naoVerificadosCheckBox.Location = New System.Drawing.Point(93, 23)
        Me.naoVerificadosCheckBox.Name = "naoVerificadosCheckBox"
        Me.naoVerificadosCheckBox.Size = New System.Drawing.Size(100, 17)
        Me.naoVerificadosCheckBox.TabIndex = 75
        Me.naoVerificadosCheckBox.Text = "Não Verificados"
        Me.naoVerificadosCheckBox.UseVisualStyleBackColor = True
        '
        'funcionarioInicialTextBox
        '
        Me.funcionarioInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioInicialTextBox.Location = New System.Drawing.Point(12, 94)
        Me.funcionarioInicialTextBox.MaxLength = 8
        Me.funcionarioInicialTextBox.Name = "funcionarioInicialTextBox"
        Me.funcionarioInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioInicialTextBox.TabIndex = 77
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(9, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 13)
        Me.Label10.TabIndex = 76
        Me.Label10.Text = "Funcionário Inicial"
        '
        'descricaoInicialTextBox
        '
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(76, 94)
        Me.descricaoInicialTextBox.MaxLength = 255
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(619, 21)
        Me.descricaoInicialTextBox.TabIndex = 78
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.imprimirVerificadoButton, Me.ToolStripSeparator14, Me.cancelarVerificadosButton})
        Me.ToolStrip2.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(717, 25)
        Me.ToolStrip2.TabIndex = 1
        '
        'imprimirVerificadoButton
        '
        Me.imprimirVerificadoButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirVerificadoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirVerificadoButton.Name = "imprimirVerificadoButton"
        Me.imprimirVerificadoButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirVerificadoButton.Text = "&Imprimir"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'cancelarVerificadosButton
        '
        Me.cancelarVerificadosButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarVerificadosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarVerificadosButton.Name = "cancelarVerificadosButton"
        Me.cancelarVerificadosButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarVerificadosButton.Text = "&Cancelar"
        '
        'FlyoutPanel3
        '
        Me.FlyoutPanel3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel3.Appearance.Options.UseBackColor = True
        Me.FlyoutPanel3.Controls.Add(Me.FlyoutPanelControl2)
        Me.FlyoutPanel3.Location = New System.Drawing.Point(193, 782)
        Me.FlyoutPanel3.Name = "FlyoutPanel3"
        Me.FlyoutPanel3.OptionsBeakPanel.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel3.OwnerControl = Me.GroupBox2
        Me.FlyoutPanel3.Size = New System.Drawing.Size(723, 419)
        Me.FlyoutPanel3.TabIndex = 19
        '
        'FlyoutPanelControl2
        '
        Me.FlyoutPanelControl2.Controls.Add(Me.Panel3)
        Me.FlyoutPanelControl2.Controls.Add(Me.ToolStrip3)
        Me.FlyoutPanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl2.FlyoutPanel = Me.FlyoutPanel3
        Me.FlyoutPanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl2.Name = "FlyoutPanelControl2"
        Me.FlyoutPanelControl2.Size = New System.Drawing.Size(723, 419)
        Me.FlyoutPanelControl2.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.GroupBox14)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(2, 27)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(719, 390)
        Me.Panel3.TabIndex = 2
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.GridControl1)
        Me.GroupBox14.Controls.Add(Me.Label42)
        Me.GroupBox14.Controls.Add(Me.Label41)
        Me.GroupBox14.Controls.Add(Me.Label39)
        Me.GroupBox14.Controls.Add(Me.GroupBox16)
        Me.GroupBox14.Controls.Add(Me.consultaButton)
        Me.GroupBox14.Controls.Add(Me.Label38)
        Me.GroupBox14.Controls.Add(Me.dataPagamentoTextBox)
        Me.GroupBox14.Controls.Add(Me.codigoFuncaoTextBox)
        Me.GroupBox14.Controls.Add(Me.descricaoFuncaoTextBox)
        Me.GroupBox14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(7, 2)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(701, 378)
        Me.GroupBox14.TabIndex = 26
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Alteração em Massa"
        '
        'GridControl1
        '
        Me.GridControl1.DataSource = Me.FeriasLancamentoBindingSource
        Me.GridControl1.Location = New System.Drawing.Point(12, 65)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(680, 234)
        Me.GridControl1.TabIndex = 92
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowColumnResizing = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(548, 323)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(117, 13)
        Me.Label42.TabIndex = 91
        Me.Label42.Text = "registros selecionados."
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(461, 303)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(204, 13)
        Me.Label41.TabIndex = 90
        Me.Label41.Text = "* Clique sobre o registro para selecionar."
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(9, 21)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(72, 13)
        Me.Label39.TabIndex = 85
        Me.Label39.Text = "Função Inicial"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label40)
        Me.GroupBox16.Controls.Add(Me.movimentoTextBox)
        Me.GroupBox16.Controls.Add(Me.Label37)
        Me.GroupBox16.Controls.Add(Me.novaDataTextBox)
        Me.GroupBox16.Location = New System.Drawing.Point(12, 303)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(227, 66)
        Me.GroupBox16.TabIndex = 84
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Alteração"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(149, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(65, 13)
        Me.Label40.TabIndex = 89
        Me.Label40.Text = "Movimento*"
        '
        'movimentoTextBox
        '
        Me.movimentoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.movimentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.movimentoTextBox.Location = New System.Drawing.Point(152, 37)
        Me.movimentoTextBox.MaxLength = 6
        Me.movimentoTextBox.Name = "movimentoTextBox"
        Me.movimentoTextBox.Size = New System.Drawing.Size(62, 21)
        Me.movimentoTextBox.TabIndex = 88
        Me.movimentoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(9, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(136, 13)
        Me.Label37.TabIndex = 87
        Me.Label37.Text = "Nova Data de Pagamento*"
        '
        'novaDataTextBox
        '
        Me.novaDataTextBox.BackColor = System.Drawing.Color.White
        Me.novaDataTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.novaDataTextBox.Location = New System.Drawing.Point(12, 37)
        Me.novaDataTextBox.MaxLength = 10
        Me.novaDataTextBox.Name = "novaDataTextBox"
        Me.novaDataTextBox.Size = New System.Drawing.Size(133, 21)
        Me.novaDataTextBox.TabIndex = 86
        Me.novaDataTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'consultaButton
        '
        Me.consultaButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.consultaButton.Image = My.Resources.Resources.pesquisarButton
        Me.consultaButton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.consultaButton.Location = New System.Drawing.Point(613, 36)
        Me.consultaButton.Name = "consultaButton"
        Me.consultaButton.Size = New System.Drawing.Size(79, 23)
        Me.consultaButton.TabIndex = 19
        Me.consultaButton.Text = "Consultar"
        Me.consultaButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.consultaButton.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(514, 21)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(93, 13)
        Me.Label38.TabIndex = 79
        Me.Label38.Text = "Data Pagamento*"
        '
        'dataPagamentoTextBox
        '
        Me.dataPagamentoTextBox.BackColor = System.Drawing.Color.White
        Me.dataPagamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataPagamentoTextBox.Location = New System.Drawing.Point(517, 38)
        Me.dataPagamentoTextBox.MaxLength = 10
        Me.dataPagamentoTextBox.Name = "dataPagamentoTextBox"
        Me.dataPagamentoTextBox.Size = New System.Drawing.Size(90, 21)
        Me.dataPagamentoTextBox.TabIndex = 78
        '
        'codigoFuncaoTextBox
        '
        Me.codigoFuncaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoFuncaoTextBox.Location = New System.Drawing.Point(12, 38)
        Me.codigoFuncaoTextBox.MaxLength = 8
        Me.codigoFuncaoTextBox.Name = "codigoFuncaoTextBox"
        Me.codigoFuncaoTextBox.Size = New System.Drawing.Size(61, 21)
        Me.codigoFuncaoTextBox.TabIndex = 77
        '
        'descricaoFuncaoTextBox
        '
        Me.descricaoFuncaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoTextBox.Location = New System.Drawing.Point(76, 38)
        Me.descricaoFuncaoTextBox.MaxLength = 255
        Me.descricaoFuncaoTextBox.Name = "descricaoFuncaoTextBox"
        Me.descricaoFuncaoTextBox.ReadOnly = True
        Me.descricaoFuncaoTextBox.Size = New System.Drawing.Size(435, 21)
        Me.descricaoFuncaoTextBox.TabIndex = 78
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.confirmarAlteracaoMassaButton, Me.ToolStripSeparator15, Me.cancelarAlteracaoMassaButton})
        Me.ToolStrip3.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(719, 25)
        Me.ToolStrip3.TabIndex = 1
        '
        'confirmarAlteracaoMassaButton
        '
        Me.confirmarAlteracaoMassaButton.Image = My.Resources.Resources.salvarButton
        Me.confirmarAlteracaoMassaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.confirmarAlteracaoMassaButton.Name = "confirmarAlteracaoMassaButton"
        Me.confirmarAlteracaoMassaButton.Size = New System.Drawing.Size(74, 22)
        Me.confirmarAlteracaoMassaButton.Text = "&Confirmar"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'cancelarAlteracaoMassaButton
        '
        Me.cancelarAlteracaoMassaButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarAlteracaoMassaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarAlteracaoMassaButton.Name = "cancelarAlteracaoMassaButton"
        Me.cancelarAlteracaoMassaButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarAlteracaoMassaButton.Text = "&Cancelar"
        '
        'FlyoutPanel4
        '
        Me.FlyoutPanel4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel4.Appearance.Options.UseBackColor = True
        Me.FlyoutPanel4.Controls.Add(Me.FlyoutPanelControl3)
        Me.FlyoutPanel4.Location = New System.Drawing.Point(816, 604)
        Me.FlyoutPanel4.Name = "FlyoutPanel4"
        Me.FlyoutPanel4.OptionsBeakPanel.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel4.OwnerControl = Me.GroupBox2
        Me.FlyoutPanel4.Size = New System.Drawing.Size(721, 111)
        Me.FlyoutPanel4.TabIndex = 19
        '
        'FlyoutPanelControl3
        '
        Me.FlyoutPanelControl3.Controls.Add(Me.Panel4)
        Me.FlyoutPanelControl3.Controls.Add(Me.ToolStrip4)
        Me.FlyoutPanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl3.FlyoutPanel = Me.FlyoutPanel4
        Me.FlyoutPanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl3.Name = "FlyoutPanelControl3"
        Me.FlyoutPanelControl3.Size = New System.Drawing.Size(721, 111)
        Me.FlyoutPanelControl3.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.GroupBox17)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(2, 27)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(717, 82)
        Me.Panel4.TabIndex = 2
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label35)
        Me.GroupBox17.Controls.Add(Me.limitePagaPeriAquiTextBox)
        Me.GroupBox17.Controls.Add(Me.aquisitivoFinalPeriodoAquiTextBox)
        Me.GroupBox17.Controls.Add(Me.aquisitivoInicialPeriodoAquiTextBox)
        Me.GroupBox17.Controls.Add(Me.Label36)
        Me.GroupBox17.Controls.Add(Me.Label43)
        Me.GroupBox17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(7, 2)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(701, 70)
        Me.GroupBox17.TabIndex = 26
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Novo Périodo Aquisitivos"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(188, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(91, 13)
        Me.Label35.TabIndex = 30
        Me.Label35.Text = "Limite Pagamento"
        '
        'limitePagaPeriAquiTextBox
        '
        Me.limitePagaPeriAquiTextBox.BackColor = System.Drawing.Color.White
        Me.limitePagaPeriAquiTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.limitePagaPeriAquiTextBox.Location = New System.Drawing.Point(191, 37)
        Me.limitePagaPeriAquiTextBox.MaxLength = 10
        Me.limitePagaPeriAquiTextBox.Name = "limitePagaPeriAquiTextBox"
        Me.limitePagaPeriAquiTextBox.Size = New System.Drawing.Size(94, 21)
        Me.limitePagaPeriAquiTextBox.TabIndex = 29
        '
        'aquisitivoFinalPeriodoAquiTextBox
        '
        Me.aquisitivoFinalPeriodoAquiTextBox.BackColor = System.Drawing.Color.White
        Me.aquisitivoFinalPeriodoAquiTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aquisitivoFinalPeriodoAquiTextBox.Location = New System.Drawing.Point(104, 37)
        Me.aquisitivoFinalPeriodoAquiTextBox.MaxLength = 10
        Me.aquisitivoFinalPeriodoAquiTextBox.Name = "aquisitivoFinalPeriodoAquiTextBox"
        Me.aquisitivoFinalPeriodoAquiTextBox.Size = New System.Drawing.Size(81, 21)
        Me.aquisitivoFinalPeriodoAquiTextBox.TabIndex = 28
        Me.aquisitivoFinalPeriodoAquiTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'aquisitivoInicialPeriodoAquiTextBox
        '
        Me.aquisitivoInicialPeriodoAquiTextBox.BackColor = System.Drawing.Color.White
        Me.aquisitivoInicialPeriodoAquiTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aquisitivoInicialPeriodoAquiTextBox.Location = New System.Drawing.Point(12, 37)
        Me.aquisitivoInicialPeriodoAquiTextBox.MaxLength = 10
        Me.aquisitivoInicialPeriodoAquiTextBox.Name = "aquisitivoInicialPeriodoAquiTextBox"
        Me.aquisitivoInicialPeriodoAquiTextBox.Size = New System.Drawing.Size(86, 21)
        Me.aquisitivoInicialPeriodoAquiTextBox.TabIndex = 27
        Me.aquisitivoInicialPeriodoAquiTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(9, 20)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(89, 13)
        Me.Label36.TabIndex = 25
        Me.Label36.Text = "Aquisitivo Inicial*"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(101, 20)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(84, 13)
        Me.Label43.TabIndex = 26
        Me.Label43.Text = "Aquisitivo Final*"
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.gravarPeriodoAquiButton, Me.ToolStripSeparator16, Me.cancelarPeriodoAquiButton})
        Me.ToolStrip4.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(717, 25)
        Me.ToolStrip4.TabIndex = 1
        '
        'gravarPeriodoAquiButton
        '
        Me.gravarPeriodoAquiButton.Image = My.Resources.Resources.salvarButton
        Me.gravarPeriodoAquiButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.gravarPeriodoAquiButton.Name = "gravarPeriodoAquiButton"
        Me.gravarPeriodoAquiButton.Size = New System.Drawing.Size(60, 22)
        Me.gravarPeriodoAquiButton.Text = "&Gravar"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'cancelarPeriodoAquiButton
        '
        Me.cancelarPeriodoAquiButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarPeriodoAquiButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarPeriodoAquiButton.Name = "cancelarPeriodoAquiButton"
        Me.cancelarPeriodoAquiButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarPeriodoAquiButton.Text = "&Cancelar"
        '
        'FlyoutPanel5
        '
        Me.FlyoutPanel5.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel5.Appearance.Options.UseBackColor = True
        Me.FlyoutPanel5.Controls.Add(Me.FlyoutPanelControl4)
        Me.FlyoutPanel5.Location = New System.Drawing.Point(814, 446)
        Me.FlyoutPanel5.Name = "FlyoutPanel5"
        Me.FlyoutPanel5.OptionsBeakPanel.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel5.OwnerControl = Me.recibosGroupBox
        Me.FlyoutPanel5.Size = New System.Drawing.Size(723, 149)
        Me.FlyoutPanel5.TabIndex = 20
        '
        'FlyoutPanelControl4
        '
        Me.FlyoutPanelControl4.Controls.Add(Me.Panel5)
        Me.FlyoutPanelControl4.Controls.Add(Me.ToolStrip5)
        Me.FlyoutPanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl4.FlyoutPanel = Me.FlyoutPanel5
        Me.FlyoutPanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl4.Name = "FlyoutPanelControl4"
        Me.FlyoutPanelControl4.Size = New System.Drawing.Size(723, 149)
        Me.FlyoutPanelControl4.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.GroupBox9)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(2, 27)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(719, 120)
        Me.Panel5.TabIndex = 2
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label49)
        Me.GroupBox9.Controls.Add(Me.numeroDocumentoTextBox)
        Me.GroupBox9.Controls.Add(Me.Label48)
        Me.GroupBox9.Controls.Add(Me.observacaoCancelamentoTextBox)
        Me.GroupBox9.Controls.Add(Me.tipoDocumentoComboBox)
        Me.GroupBox9.Controls.Add(Me.Label47)
        Me.GroupBox9.Controls.Add(Me.Label44)
        Me.GroupBox9.Controls.Add(Me.dataDocumentoTextBox)
        Me.GroupBox9.Controls.Add(Me.dataConvocacaoTextBox)
        Me.GroupBox9.Controls.Add(Me.dataCancelamentoTextBox)
        Me.GroupBox9.Controls.Add(Me.Label45)
        Me.GroupBox9.Controls.Add(Me.Label46)
        Me.GroupBox9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(7, 2)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(703, 111)
        Me.GroupBox9.TabIndex = 26
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Cancelamento/Convocação de Férias"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(332, 20)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(82, 13)
        Me.Label49.TabIndex = 81
        Me.Label49.Text = "N° Documento*"
        '
        'numeroDocumentoTextBox
        '
        Me.numeroDocumentoTextBox.BackColor = System.Drawing.Color.White
        Me.numeroDocumentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroDocumentoTextBox.Location = New System.Drawing.Point(335, 37)
        Me.numeroDocumentoTextBox.MaxLength = 10
        Me.numeroDocumentoTextBox.Name = "numeroDocumentoTextBox"
        Me.numeroDocumentoTextBox.Size = New System.Drawing.Size(112, 21)
        Me.numeroDocumentoTextBox.TabIndex = 80
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(9, 65)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(65, 13)
        Me.Label48.TabIndex = 79
        Me.Label48.Text = "Observação"
        '
        'observacaoCancelamentoTextBox
        '
        Me.observacaoCancelamentoTextBox.BackColor = System.Drawing.Color.White
        Me.observacaoCancelamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.observacaoCancelamentoTextBox.Location = New System.Drawing.Point(12, 82)
        Me.observacaoCancelamentoTextBox.MaxLength = 100
        Me.observacaoCancelamentoTextBox.Name = "observacaoCancelamentoTextBox"
        Me.observacaoCancelamentoTextBox.Size = New System.Drawing.Size(683, 21)
        Me.observacaoCancelamentoTextBox.TabIndex = 78
        '
        'tipoDocumentoComboBox
        '
        Me.tipoDocumentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoDocumentoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoDocumentoComboBox.FormattingEnabled = True
        Me.tipoDocumentoComboBox.Items.AddRange(New Object() {"Portaria"})
        Me.tipoDocumentoComboBox.Location = New System.Drawing.Point(225, 37)
        Me.tipoDocumentoComboBox.Name = "tipoDocumentoComboBox"
        Me.tipoDocumentoComboBox.Size = New System.Drawing.Size(104, 21)
        Me.tipoDocumentoComboBox.TabIndex = 32
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(222, 20)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(105, 13)
        Me.Label47.TabIndex = 31
        Me.Label47.Text = "Tipo de Documento*"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(450, 20)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(93, 13)
        Me.Label44.TabIndex = 30
        Me.Label44.Text = "Data Documento*"
        '
        'dataDocumentoTextBox
        '
        Me.dataDocumentoTextBox.BackColor = System.Drawing.Color.White
        Me.dataDocumentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataDocumentoTextBox.Location = New System.Drawing.Point(453, 37)
        Me.dataDocumentoTextBox.MaxLength = 10
        Me.dataDocumentoTextBox.Name = "dataDocumentoTextBox"
        Me.dataDocumentoTextBox.Size = New System.Drawing.Size(94, 21)
        Me.dataDocumentoTextBox.TabIndex = 29
        '
        'dataConvocacaoTextBox
        '
        Me.dataConvocacaoTextBox.BackColor = System.Drawing.Color.White
        Me.dataConvocacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataConvocacaoTextBox.Location = New System.Drawing.Point(124, 37)
        Me.dataConvocacaoTextBox.MaxLength = 10
        Me.dataConvocacaoTextBox.Name = "dataConvocacaoTextBox"
        Me.dataConvocacaoTextBox.Size = New System.Drawing.Size(95, 21)
        Me.dataConvocacaoTextBox.TabIndex = 28
        Me.dataConvocacaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataCancelamentoTextBox
        '
        Me.dataCancelamentoTextBox.BackColor = System.Drawing.Color.White
        Me.dataCancelamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataCancelamentoTextBox.Location = New System.Drawing.Point(12, 37)
        Me.dataCancelamentoTextBox.MaxLength = 10
        Me.dataCancelamentoTextBox.Name = "dataCancelamentoTextBox"
        Me.dataCancelamentoTextBox.Size = New System.Drawing.Size(106, 21)
        Me.dataCancelamentoTextBox.TabIndex = 27
        Me.dataCancelamentoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(9, 20)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(107, 13)
        Me.Label45.TabIndex = 25
        Me.Label45.Text = "Data Cancelamento*"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(121, 20)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(98, 13)
        Me.Label46.TabIndex = 26
        Me.Label46.Text = "Data Convocação*"
        '
        'ToolStrip5
        '
        Me.ToolStrip5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.gravarConvocacaoFeriasButton, Me.excluirConvocacaoFeriasButton, Me.ToolStripSeparator17, Me.cancelarConvocacaoFeriasButton})
        Me.ToolStrip5.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(719, 25)
        Me.ToolStrip5.TabIndex = 1
        '
        'gravarConvocacaoFeriasButton
        '
        Me.gravarConvocacaoFeriasButton.Image = My.Resources.Resources.salvarButton
        Me.gravarConvocacaoFeriasButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.gravarConvocacaoFeriasButton.Name = "gravarConvocacaoFeriasButton"
        Me.gravarConvocacaoFeriasButton.Size = New System.Drawing.Size(60, 22)
        Me.gravarConvocacaoFeriasButton.Text = "&Gravar"
        '
        'excluirConvocacaoFeriasButton
        '
        Me.excluirConvocacaoFeriasButton.Image = My.Resources.Resources.excluirButton
        Me.excluirConvocacaoFeriasButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirConvocacaoFeriasButton.Name = "excluirConvocacaoFeriasButton"
        Me.excluirConvocacaoFeriasButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirConvocacaoFeriasButton.Text = "&Excluir"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        '
        'cancelarConvocacaoFeriasButton
        '
        Me.cancelarConvocacaoFeriasButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarConvocacaoFeriasButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarConvocacaoFeriasButton.Name = "cancelarConvocacaoFeriasButton"
        Me.cancelarConvocacaoFeriasButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarConvocacaoFeriasButton.Text = "&Cancelar"
        '
        'ControleFeriasForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(769, 751)
        Me.Controls.Add(Me.FlyoutPanel5)
        Me.Controls.Add(Me.FlyoutPanel4)
        Me.Controls.Add(Me.FlyoutPanel3)
        Me.Controls.Add(Me.FlyoutPanel2)
        Me.Controls.Add(Me.FlyoutPanel1)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ControleFeriasForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Controle de Férias  [ControleFeriasForm]"
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ControleFeriasBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.periodoGroupBox.ResumeLayout(False)
        Me.periodoGroupBox.PerformLayout()
        Me.recibosGroupBox.ResumeLayout(False)
        Me.recibosGroupBox.PerformLayout()
        Me.periodoGozoGroupBox.ResumeLayout(False)
        Me.periodoGozoGroupBox.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.TabPrincipal.ResumeLayout(False)
        Me.IndividualTabPage.ResumeLayout(False)
        Me.IndividualTabPage.PerformLayout()
        CType(Me.controleGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.controleGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lancamentoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FeriasLancamentoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lancamentoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ColetivoTabPage.ResumeLayout(False)
        Me.ColetivoTabPage.PerformLayout()
        Me.coletivoToolStrip.ResumeLayout(False)
        Me.coletivoToolStrip.PerformLayout()
        Me.reciboAvisoColetivoGroupBox.ResumeLayout(False)
        Me.reciboAvisoColetivoGroupBox.PerformLayout()
        Me.periodoGozoColetivoGroupBox.ResumeLayout(False)
        Me.periodoGozoColetivoGroupBox.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalFlyoutPanel.ResumeLayout(False)
        Me.principalFlyoutPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.FlyoutPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel2.ResumeLayout(False)
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl1.ResumeLayout(False)
        Me.FlyoutPanelControl1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.FlyoutPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel3.ResumeLayout(False)
        CType(Me.FlyoutPanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl2.ResumeLayout(False)
        Me.FlyoutPanelControl2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        CType(Me.FlyoutPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel4.ResumeLayout(False)
        CType(Me.FlyoutPanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl3.ResumeLayout(False)
        Me.FlyoutPanelControl3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        CType(Me.FlyoutPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel5.ResumeLayout(False)
        CType(Me.FlyoutPanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl4.ResumeLayout(False)
        Me.FlyoutPanelControl4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

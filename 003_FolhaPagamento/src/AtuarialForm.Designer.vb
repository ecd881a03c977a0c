Partial Class AtuarialForm
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AtuarialForm))
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.naoGerarTrabalhadoresCheckBox = New System.Windows.Forms.CheckBox()
        Me.informacaoLabel = New System.Windows.Forms.Label()
        Me.atuarialProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ativosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialAtivosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ativosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colComposicaoMassa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComposicaoMassa2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCNPJ = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeEntidade = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPoder = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPopulacaoCobertaA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPopulacaoCobertaB = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPopulacaoCobertaC = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.nomeSegurado = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.colCargo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeCargo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBaseCalculoMensal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRemuneracaoMensal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTempoContribAntRGPS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTempoContribAntRPPS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNumeroDependentes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoConjuge = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoConjuge = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoDependenteD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoDependenteD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoDependenteD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoDependenteD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAbonoPermanencia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInicioAbonoPermanencia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.aposentadosGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialAposentadosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.aposentadosGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colComposicaoMassaA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComposicaoMassa2A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCNPJA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeEntidadeA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPoderA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPopulacaoCobertaA1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPopulacaoCobertaB1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPopulacaoCobertaC1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.nomeAposentado = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMatricula1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCPF1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPISPASEP1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSexo1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEstadoCivil1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimento1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataAposentadoria = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorAposentadoria = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorContribuicao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIdentificadorParidade = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoAposentado = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorCompensacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNumeroDependentesA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoConjugeA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoConjugeA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoDependenteD1A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoDependenteD1A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoDependenteD2A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoDependenteD2A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.pensionistasGridControl = New DevExpress.XtraGrid.GridControl()
        Me.AtuarialPensionistaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.pensionistasGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colComposicaoMassa3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComposicaoMassa22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCNPJ2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeEntidade2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPoder2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipo2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPopulacaoCobertaA2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPopulacaoCobertaB2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.nomeInstituidorPensao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInstituidorMatricula = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInstituidorCPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInstituidorPIS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPensionistaCPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPensionistaSexo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPensionistaNascimento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInicioPensao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorBeneficio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValorContribPrev = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIdentificadorParidade1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoPensionista = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDuracaoBeneficio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValCompensacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.numeroRepresentanteTextBox = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.numeroEnteTextBox = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.telefoneColegiadoTextBox = New System.Windows.Forms.TextBox()
        Me.emailColegiadoTextBox = New System.Windows.Forms.TextBox()
        Me.complementoColegiadoTextBox = New System.Windows.Forms.TextBox()
        Me.nomeColegiadoTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicioColegiadoTextBox = New System.Windows.Forms.TextBox()
        Me.cargoColegiadoTextBox = New System.Windows.Forms.TextBox()
        Me.cpfColegiadoTextBox = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.naturezaUnidadeTextBox = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.emailUnidadeTextBox = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.nomeUnidadeTextBox = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cnpjUnidadeTextBox = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cepUnidadeTextBox = New System.Windows.Forms.TextBox()
        Me.telefoneUnidadeTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.complementoUnidadeTextBox = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.telefoneRepresentanteTextBox = New System.Windows.Forms.TextBox()
        Me.bairroUnidadeTextBox = New System.Windows.Forms.TextBox()
        Me.enderecoUnidadeTextBox = New System.Windows.Forms.TextBox()
        Me.emailRepresentanteTextBox = New System.Windows.Forms.TextBox()
        Me.complementoCargoRepresentanteTextBox = New System.Windows.Forms.TextBox()
        Me.nomeRepresentanteTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicioRepresentanteTextBox = New System.Windows.Forms.TextBox()
        Me.cargoRepresentanteTextBox = New System.Windows.Forms.TextBox()
        Me.cpfRepresentanteTextBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cepPrefeituraTextBox = New System.Windows.Forms.TextBox()
        Me.telefonePrefeituraTextBox = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.complementoPrefeituraTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.telefoneEnteTextBox = New System.Windows.Forms.TextBox()
        Me.bairroPrefeituraTextBox = New System.Windows.Forms.TextBox()
        Me.enderecoPrefeituraTextBox = New System.Windows.Forms.TextBox()
        Me.emailEnteTextBox = New System.Windows.Forms.TextBox()
        Me.complementoCargoEnteTextBox = New System.Windows.Forms.TextBox()
        Me.nomeEnteTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicioEnteTextBox = New System.Windows.Forms.TextBox()
        Me.cargoEnteTextBox = New System.Windows.Forms.TextBox()
        Me.cpfEnteTextBox = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.anexo13Label = New System.Windows.Forms.Label()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.consultarButton = New System.Windows.Forms.ToolStripButton()
        Me.exportarButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.colDataNascimentoDependenteD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoDependenteD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimentoDependenteD3A = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCondicaoDependenteD3A = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.principalPanel.Size = New System.Drawing.Size(809, 494)
        Me.principalPanel.TabIndex = 14
        '
        'naoGerarTrabalhadoresCheckBox
        '
        Me.naoGerarTrabalhadoresCheckBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.naoGerarTrabalhadoresCheckBox.AutoSize = True
        Me.naoGerarTrabalhadoresCheckBox.Location = New System.Drawing.Point(10, 453)
        Me.naoGerarTrabalhadoresCheckBox.Name = "naoGerarTrabalhadoresCheckBox"
        Me.naoGerarTrabalhadoresCheckBox.Size = New System.Drawing.Size(329, 17)
        Me.naoGerarTrabalhadoresCheckBox.TabIndex = 30
        Me.naoGerarTrabalhadoresCheckBox.Text = "Gerar Segurados Ativos com remuneração mensal bruta zerada"
        Me.naoGerarTrabalhadoresCheckBox.UseVisualStyleBackColor = True
        '
        'informacaoLabel
        '
        Me.informacaoLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.informacaoLabel.BackColor = System.Drawing.Color.Transparent
        Me.informacaoLabel.Location = New System.Drawing.Point(7, 457)
        Me.informacaoLabel.Name = "informacaoLabel"
        Me.informacaoLabel.Size = New System.Drawing.Size(793, 13)
        Me.informacaoLabel.TabIndex = 29
        Me.informacaoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'atuarialProgressBar
        '
        Me.atuarialProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.atuarialProgressBar.Location = New System.Drawing.Point(3, 472)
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
        Me.AtuarialAtivosBindingSource.DataSource = GetType(Business.AtuarialAtivosFalecidosExonerados)
        '
        'ativosGridView
        '
        Me.ativosGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ativosGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.ativosGridView.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.ativosGridView.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ativosGridView.ColumnPanelRowHeight = 200
        Me.ativosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colComposicaoMassa, Me.colComposicaoMassa2, Me.colCNPJ, Me.colNomeEntidade, Me.colPoder, Me.colTipo, Me.colPopulacaoCobertaA, Me.colPopulacaoCobertaB, Me.colPopulacaoCobertaC, Me.nomeSegurado, Me.colMatricula, Me.colCPF, Me.colPISPASEP, Me.colSexo, Me.colEstadoCivil, Me.colDataNascimento, Me.colSituacaoFuncional, Me.colTipoVinculo, Me.colDataIngressoEnte, Me.colDataIngressoCarreiraAtual, Me.colNomeCarreira, Me.colDataExercicioCargo, Me.colCargo, Me.colNomeCargo, Me.colBaseCalculoMensal, Me.colRemuneracaoMensal, Me.colTempoContribAntRGPS, Me.colTempoContribAntRPPS, Me.colNumeroDependentes, Me.colDataNascimentoConjuge, Me.colCondicaoConjuge, Me.colDataNascimentoDependenteD1, Me.colCondicaoDependenteD1, Me.colDataNascimentoDependenteD2, Me.colCondicaoDependenteD2, Me.colDataNascimentoDependenteD3, Me.colCondicaoDependenteD3, Me.colAbonoPermanencia, Me.colInicioAbonoPermanencia})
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
        Me.ativosGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colAbonoPermanencia, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colComposicaoMassa
        '
        Me.colComposicaoMassa.AppearanceHeader.Options.UseTextOptions = True
        Me.colComposicaoMassa.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colComposicaoMassa.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComposicaoMassa.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComposicaoMassa.Caption = "<b>COMPOSIÇÃO DA MASSA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Civil" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Militar"
        Me.colComposicaoMassa.FieldName = "ComposicaoMassa"
        Me.colComposicaoMassa.Name = "colComposicaoMassa"
        Me.colComposicaoMassa.Visible = True
        Me.colComposicaoMassa.VisibleIndex = 0
        Me.colComposicaoMassa.Width = 150
        '
        'colComposicaoMassa2
        '
        Me.colComposicaoMassa2.AppearanceHeader.Options.UseTextOptions = True
        Me.colComposicaoMassa2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colComposicaoMassa2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComposicaoMassa2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComposicaoMassa2.Caption = "<b>COMPOSIÇÃO DA MASSA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Plano Previdenciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Plano Financeiro" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Mantidos" & _
    " pelo Tesouro"
        Me.colComposicaoMassa2.FieldName = "ComposicaoMassa2"
        Me.colComposicaoMassa2.Name = "colComposicaoMassa2"
        Me.colComposicaoMassa2.Visible = True
        Me.colComposicaoMassa2.VisibleIndex = 1
        Me.colComposicaoMassa2.Width = 150
        '
        'colCNPJ
        '
        Me.colCNPJ.AppearanceHeader.Options.UseTextOptions = True
        Me.colCNPJ.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCNPJ.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCNPJ.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCNPJ.Caption = "<b>CNPJ</b>"
        Me.colCNPJ.FieldName = "CNPJ"
        Me.colCNPJ.Name = "colCNPJ"
        Me.colCNPJ.Visible = True
        Me.colCNPJ.VisibleIndex = 2
        Me.colCNPJ.Width = 150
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
        Me.colNomeEntidade.VisibleIndex = 3
        Me.colNomeEntidade.Width = 150
        '
        'colPoder
        '
        Me.colPoder.AppearanceHeader.Options.UseTextOptions = True
        Me.colPoder.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPoder.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPoder.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPoder.Caption = "<b>PODER</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judiciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério " & _
    "Público" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribunal de Contas"
        Me.colPoder.FieldName = "Poder"
        Me.colPoder.Name = "colPoder"
        Me.colPoder.Visible = True
        Me.colPoder.VisibleIndex = 4
        Me.colPoder.Width = 150
        '
        'colTipo
        '
        Me.colTipo.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipo.Caption = "<b>TIPO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administração Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Defensoria Pú" & _
    "blica" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(se PODER = 2, 3, 4 ou 5: a opção TIPO será somente 1 - Administração Direta)"
        Me.colTipo.FieldName = "Tipo"
        Me.colTipo.Name = "colTipo"
        Me.colTipo.Visible = True
        Me.colTipo.VisibleIndex = 5
        Me.colTipo.Width = 150
        '
        'colPopulacaoCobertaA
        '
        Me.colPopulacaoCobertaA.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaA.Caption = "<b>A - POPULAÇÃO COBERTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Servidores" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Servidores Iminentes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Militares - Ativos" & Global.Microsoft.VisualBasic.ChrW(13) & _
    Global.Microsoft.VisualBasic.ChrW(10) & "4 - Policiais Civis" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Outros - Ativos"
        Me.colPopulacaoCobertaA.FieldName = "PopulacaoCobertaA"
        Me.colPopulacaoCobertaA.Name = "colPopulacaoCobertaA"
        Me.colPopulacaoCobertaA.Visible = True
        Me.colPopulacaoCobertaA.VisibleIndex = 6
        Me.colPopulacaoCobertaA.Width = 250
        '
        'colPopulacaoCobertaB
        '
        Me.colPopulacaoCobertaB.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaB.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaB.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaB.Caption = resources.GetString("colPopulacaoCobertaB.Caption")
        Me.colPopulacaoCobertaB.FieldName = "PopulacaoCobertaB"
        Me.colPopulacaoCobertaB.Name = "colPopulacaoCobertaB"
        Me.colPopulacaoCobertaB.Visible = True
        Me.colPopulacaoCobertaB.VisibleIndex = 7
        Me.colPopulacaoCobertaB.Width = 250
        '
        'colPopulacaoCobertaC
        '
        Me.colPopulacaoCobertaC.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaC.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaC.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaC.Caption = resources.GetString("colPopulacaoCobertaC.Caption")
        Me.colPopulacaoCobertaC.FieldName = "PopulacaoCobertaC"
        Me.colPopulacaoCobertaC.Name = "colPopulacaoCobertaC"
        Me.colPopulacaoCobertaC.Visible = True
        Me.colPopulacaoCobertaC.VisibleIndex = 8
        Me.colPopulacaoCobertaC.Width = 280
        '
        'nomeSegurado
        '
        Me.nomeSegurado.AppearanceHeader.Options.UseTextOptions = True
        Me.nomeSegurado.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.nomeSegurado.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.nomeSegurado.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.nomeSegurado.Caption = "<b>NOME DO SEGURADO</b>"
        Me.nomeSegurado.FieldName = "NomeSegurado"
        Me.nomeSegurado.Name = "nomeSegurado"
        Me.nomeSegurado.Visible = True
        Me.nomeSegurado.VisibleIndex = 9
        Me.nomeSegurado.Width = 172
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
        Me.colMatricula.VisibleIndex = 10
        Me.colMatricula.Width = 150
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
        Me.colCPF.VisibleIndex = 11
        Me.colCPF.Width = 150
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
        Me.colPISPASEP.VisibleIndex = 12
        Me.colPISPASEP.Width = 120
        '
        'colSexo
        '
        Me.colSexo.AppearanceHeader.Options.UseTextOptions = True
        Me.colSexo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSexo.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colSexo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colSexo.Caption = "<b>SEXO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Masculino"
        Me.colSexo.FieldName = "Sexo"
        Me.colSexo.Name = "colSexo"
        Me.colSexo.Visible = True
        Me.colSexo.VisibleIndex = 13
        Me.colSexo.Width = 100
        '
        'colEstadoCivil
        '
        Me.colEstadoCivil.AppearanceHeader.Options.UseTextOptions = True
        Me.colEstadoCivil.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEstadoCivil.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colEstadoCivil.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colEstadoCivil.Caption = "<b>ESTADO CIVIL</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - solteiro (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - casado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - viúvo (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - s" & _
    "eparado (a) judicialmente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - divorciado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6 - união estável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9 - outros"
        Me.colEstadoCivil.FieldName = "EstadoCivil"
        Me.colEstadoCivil.Name = "colEstadoCivil"
        Me.colEstadoCivil.Visible = True
        Me.colEstadoCivil.VisibleIndex = 14
        Me.colEstadoCivil.Width = 100
        '
        'colDataNascimento
        '
        Me.colDataNascimento.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimento.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimento.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimento.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimento.Caption = "<b>DATA NASCIMENTO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimento.FieldName = "DataNascimento"
        Me.colDataNascimento.Name = "colDataNascimento"
        Me.colDataNascimento.Visible = True
        Me.colDataNascimento.VisibleIndex = 15
        Me.colDataNascimento.Width = 100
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
        Me.colSituacaoFuncional.VisibleIndex = 16
        Me.colSituacaoFuncional.Width = 150
        '
        'colTipoVinculo
        '
        Me.colTipoVinculo.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipoVinculo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipoVinculo.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTipoVinculo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipoVinculo.Caption = "<b>TIPO DE VÍNCULO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Servidore Efetivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Servidore Efetivo Ocupante de Cargo em Comissão" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Estável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Outros"
        Me.colTipoVinculo.FieldName = "TipoVinculo"
        Me.colTipoVinculo.Name = "colTipoVinculo"
        Me.colTipoVinculo.Visible = True
        Me.colTipoVinculo.VisibleIndex = 17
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
        Me.colDataIngressoEnte.VisibleIndex = 18
        Me.colDataIngressoEnte.Width = 100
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
        Me.colDataIngressoCarreiraAtual.VisibleIndex = 19
        Me.colDataIngressoCarreiraAtual.Width = 100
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
        Me.colNomeCarreira.VisibleIndex = 20
        Me.colNomeCarreira.Width = 150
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
        Me.colDataExercicioCargo.VisibleIndex = 21
        Me.colDataExercicioCargo.Width = 100
        '
        'colCargo
        '
        Me.colCargo.AppearanceHeader.Options.UseTextOptions = True
        Me.colCargo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCargo.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCargo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCargo.FieldName = "Cargo"
        Me.colCargo.Name = "colCargo"
        Me.colCargo.Width = 50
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
        Me.colNomeCargo.VisibleIndex = 22
        Me.colNomeCargo.Width = 250
        '
        'colBaseCalculoMensal
        '
        Me.colBaseCalculoMensal.AppearanceHeader.Options.UseTextOptions = True
        Me.colBaseCalculoMensal.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colBaseCalculoMensal.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colBaseCalculoMensal.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colBaseCalculoMensal.Caption = "<b>BASE DE CÁLCULO MENSAL DO SERVIDOR ATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Valor Bruto da Remuneração de Contribuição em R$)"
        Me.colBaseCalculoMensal.FieldName = "BaseCalculoMensal"
        Me.colBaseCalculoMensal.Name = "colBaseCalculoMensal"
        Me.colBaseCalculoMensal.Visible = True
        Me.colBaseCalculoMensal.VisibleIndex = 23
        Me.colBaseCalculoMensal.Width = 150
        '
        'colRemuneracaoMensal
        '
        Me.colRemuneracaoMensal.AppearanceHeader.Options.UseTextOptions = True
        Me.colRemuneracaoMensal.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colRemuneracaoMensal.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colRemuneracaoMensal.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colRemuneracaoMensal.Caption = "<b>REMUNERAÇÃO MENSAL TOTAL DO SERVIDOR ATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Valor Bruto Total da Remuneração em R$)"
        Me.colRemuneracaoMensal.FieldName = "RemuneracaoMensal"
        Me.colRemuneracaoMensal.Name = "colRemuneracaoMensal"
        Me.colRemuneracaoMensal.Visible = True
        Me.colRemuneracaoMensal.VisibleIndex = 24
        Me.colRemuneracaoMensal.Width = 150
        '
        'colTempoContribAntRGPS
        '
        Me.colTempoContribAntRGPS.AppearanceHeader.Options.UseTextOptions = True
        Me.colTempoContribAntRGPS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTempoContribAntRGPS.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTempoContribAntRGPS.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTempoContribAntRGPS.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR ATIVO ANTERIOR À ADMISSÃO NO ENTE PARA O RG" & _
    "PS</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(em dias)"
        Me.colTempoContribAntRGPS.FieldName = "TempoContribuicaoAntRGPS"
        Me.colTempoContribAntRGPS.Name = "colTempoContribAntRGPS"
        Me.colTempoContribAntRGPS.Visible = True
        Me.colTempoContribAntRGPS.VisibleIndex = 25
        Me.colTempoContribAntRGPS.Width = 133
        '
        'colTempoContribAntRPPS
        '
        Me.colTempoContribAntRPPS.AppearanceHeader.Options.UseTextOptions = True
        Me.colTempoContribAntRPPS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTempoContribAntRPPS.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colTempoContribAntRPPS.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTempoContribAntRPPS.Caption = "<b>TEMPO DE CONTRIBUIÇÃO DO SERVIDOR ATIVO ANTERIOR À ADMISSÃO NO ENTE PARA OUTRO" & _
    "S RPPS</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(em dias)"
        Me.colTempoContribAntRPPS.FieldName = "TempoContribuicaoAntRPPS"
        Me.colTempoContribAntRPPS.Name = "colTempoContribAntRPPS"
        Me.colTempoContribAntRPPS.Visible = True
        Me.colTempoContribAntRPPS.VisibleIndex = 26
        Me.colTempoContribAntRPPS.Width = 134
        '
        'colNumeroDependentes
        '
        Me.colNumeroDependentes.AppearanceHeader.Options.UseTextOptions = True
        Me.colNumeroDependentes.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNumeroDependentes.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNumeroDependentes.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNumeroDependentes.Caption = "<b>NÚMERO DE DEPENDENTES DO SERVIDOR ATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(habilitados para benefício de pensão por morte)"
        Me.colNumeroDependentes.FieldName = "NumeroDependentes"
        Me.colNumeroDependentes.Name = "colNumeroDependentes"
        Me.colNumeroDependentes.Visible = True
        Me.colNumeroDependentes.VisibleIndex = 27
        Me.colNumeroDependentes.Width = 130
        '
        'colDataNascimentoConjuge
        '
        Me.colDataNascimentoConjuge.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoConjuge.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoConjuge.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoConjuge.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoConjuge.Caption = "<b>DATA DE NASCIMENTO DO CÔNJUGE DO SERVIDOR ATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimentoConjuge.FieldName = "DataNascimentoConjuge"
        Me.colDataNascimentoConjuge.Name = "colDataNascimentoConjuge"
        Me.colDataNascimentoConjuge.Visible = True
        Me.colDataNascimentoConjuge.VisibleIndex = 28
        Me.colDataNascimentoConjuge.Width = 150
        '
        'colCondicaoConjuge
        '
        Me.colCondicaoConjuge.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoConjuge.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoConjuge.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoConjuge.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoConjuge.Caption = "<b>CONDIÇÃO DO CÔNJUGE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoConjuge.FieldName = "CondicaoConjuge"
        Me.colCondicaoConjuge.Name = "colCondicaoConjuge"
        Me.colCondicaoConjuge.Visible = True
        Me.colCondicaoConjuge.VisibleIndex = 29
        Me.colCondicaoConjuge.Width = 113
        '
        'colDataNascimentoDependenteD1
        '
        Me.colDataNascimentoDependenteD1.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD1.Caption = "<b>DATA DE NASCIMENTO DO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimentoDependenteD1.FieldName = "DataNascimentoDependenteD1"
        Me.colDataNascimentoDependenteD1.Name = "colDataNascimentoDependenteD1"
        Me.colDataNascimentoDependenteD1.Visible = True
        Me.colDataNascimentoDependenteD1.VisibleIndex = 30
        Me.colDataNascimentoDependenteD1.Width = 160
        '
        'colCondicaoDependenteD1
        '
        Me.colCondicaoDependenteD1.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoDependenteD1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoDependenteD1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoDependenteD1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoDependenteD1.Caption = "<b>CONDIÇÃO DO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoDependenteD1.FieldName = "CondicaoDependenteD1"
        Me.colCondicaoDependenteD1.Name = "colCondicaoDependenteD1"
        Me.colCondicaoDependenteD1.Visible = True
        Me.colCondicaoDependenteD1.VisibleIndex = 31
        Me.colCondicaoDependenteD1.Width = 129
        '
        'colDataNascimentoDependenteD2
        '
        Me.colDataNascimentoDependenteD2.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD2.Caption = "<b>DATA DE NASCIMENTO DO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimentoDependenteD2.FieldName = "DataNascimentoDependenteD2"
        Me.colDataNascimentoDependenteD2.Name = "colDataNascimentoDependenteD2"
        Me.colDataNascimentoDependenteD2.Visible = True
        Me.colDataNascimentoDependenteD2.VisibleIndex = 32
        Me.colDataNascimentoDependenteD2.Width = 162
        '
        'colCondicaoDependenteD2
        '
        Me.colCondicaoDependenteD2.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoDependenteD2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoDependenteD2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoDependenteD2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoDependenteD2.Caption = "<b>CONDIÇÃO DO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoDependenteD2.FieldName = "CondicaoDependenteD2"
        Me.colCondicaoDependenteD2.Name = "colCondicaoDependenteD2"
        Me.colCondicaoDependenteD2.Visible = True
        Me.colCondicaoDependenteD2.VisibleIndex = 33
        Me.colCondicaoDependenteD2.Width = 134
        '
        'colAbonoPermanencia
        '
        Me.colAbonoPermanencia.AppearanceHeader.Options.UseTextOptions = True
        Me.colAbonoPermanencia.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAbonoPermanencia.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colAbonoPermanencia.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colAbonoPermanencia.Caption = "<b>SEGURADO EM ABONO DE PERMANÊNCIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Sim" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Não"
        Me.colAbonoPermanencia.FieldName = "AbonoPermanencia"
        Me.colAbonoPermanencia.Name = "colAbonoPermanencia"
        Me.colAbonoPermanencia.Visible = True
        Me.colAbonoPermanencia.VisibleIndex = 36
        Me.colAbonoPermanencia.Width = 120
        '
        'colInicioAbonoPermanencia
        '
        Me.colInicioAbonoPermanencia.AppearanceHeader.Options.UseTextOptions = True
        Me.colInicioAbonoPermanencia.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInicioAbonoPermanencia.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colInicioAbonoPermanencia.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInicioAbonoPermanencia.Caption = "<b>DATA DE INÍCIO DE ABONO DE PERMANÊNCIA DO SERVIDOR ATIVO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colInicioAbonoPermanencia.FieldName = "InicioAbonoPermanencia"
        Me.colInicioAbonoPermanencia.Name = "colInicioAbonoPermanencia"
        Me.colInicioAbonoPermanencia.Visible = True
        Me.colInicioAbonoPermanencia.VisibleIndex = 37
        Me.colInicioAbonoPermanencia.Width = 150
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.aposentadosGridControl)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(793, 425)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Aposentados"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'aposentadosGridControl
        '
        Me.aposentadosGridControl.DataSource = Me.AtuarialAposentadosBindingSource
        Me.aposentadosGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.aposentadosGridControl.Location = New System.Drawing.Point(3, 3)
        Me.aposentadosGridControl.MainView = Me.aposentadosGridView
        Me.aposentadosGridControl.Name = "aposentadosGridControl"
        Me.aposentadosGridControl.Size = New System.Drawing.Size(787, 419)
        Me.aposentadosGridControl.TabIndex = 25
        Me.aposentadosGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.aposentadosGridView})
        '
        'AtuarialAposentadosBindingSource
        '
        Me.AtuarialAposentadosBindingSource.DataSource = GetType(Business.AtuarialAposentados)
        '
        'aposentadosGridView
        '
        Me.aposentadosGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.aposentadosGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.aposentadosGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colComposicaoMassaA, Me.colComposicaoMassa2A, Me.colCNPJA, Me.colNomeEntidadeA, Me.colPoderA, Me.colTipoA, Me.colPopulacaoCobertaA1, Me.colPopulacaoCobertaB1, Me.colPopulacaoCobertaC1, Me.nomeAposentado, Me.colMatricula1, Me.colCPF1, Me.colPISPASEP1, Me.colSexo1, Me.colEstadoCivil1, Me.colDataNascimento1, Me.colDataAposentadoria, Me.colValorAposentadoria, Me.colValorContribuicao, Me.colIdentificadorParidade, Me.colCondicaoAposentado, Me.colValorCompensacao, Me.colNumeroDependentesA, Me.colDataNascimentoConjugeA, Me.colCondicaoConjugeA, Me.colDataNascimentoDependenteD1A, Me.colCondicaoDependenteD1A, Me.colDataNascimentoDependenteD2A, Me.colCondicaoDependenteD2A, Me.colDataNascimentoDependenteD3A, Me.colCondicaoDependenteD3A})
        Me.aposentadosGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.aposentadosGridView.GridControl = Me.aposentadosGridControl
        Me.aposentadosGridView.Name = "aposentadosGridView"
        Me.aposentadosGridView.OptionsBehavior.Editable = False
        Me.aposentadosGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.aposentadosGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.aposentadosGridView.OptionsView.ColumnAutoWidth = False
        Me.aposentadosGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.aposentadosGridView.OptionsView.ShowAutoFilterRow = True
        Me.aposentadosGridView.OptionsView.ShowGroupPanel = False
        Me.aposentadosGridView.OptionsView.ShowIndicator = False
        Me.aposentadosGridView.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colCondicaoDependenteD2A, DevExpress.Data.ColumnSortOrder.Descending)})
        '
        'colComposicaoMassaA
        '
        Me.colComposicaoMassaA.AppearanceHeader.Options.UseTextOptions = True
        Me.colComposicaoMassaA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colComposicaoMassaA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComposicaoMassaA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComposicaoMassaA.Caption = "<b>COMPOSIÇÃO DA MASSA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Civil" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Militar"
        Me.colComposicaoMassaA.FieldName = "ComposicaoMassa"
        Me.colComposicaoMassaA.Name = "colComposicaoMassaA"
        Me.colComposicaoMassaA.Visible = True
        Me.colComposicaoMassaA.VisibleIndex = 0
        Me.colComposicaoMassaA.Width = 150
        '
        'colComposicaoMassa2A
        '
        Me.colComposicaoMassa2A.AppearanceHeader.Options.UseTextOptions = True
        Me.colComposicaoMassa2A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colComposicaoMassa2A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComposicaoMassa2A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComposicaoMassa2A.Caption = "<b>COMPOSIÇÃO DA MASSA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Plano Previdenciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Plano Financeiro" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Mantidos pelo Tesouro"
        Me.colComposicaoMassa2A.FieldName = "ComposicaoMassa2"
        Me.colComposicaoMassa2A.Name = "colComposicaoMassa2A"
        Me.colComposicaoMassa2A.Visible = True
        Me.colComposicaoMassa2A.VisibleIndex = 1
        Me.colComposicaoMassa2A.Width = 150
        '
        'colCNPJA
        '
        Me.colCNPJA.AppearanceHeader.Options.UseTextOptions = True
        Me.colCNPJA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCNPJA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCNPJA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCNPJA.Caption = "<b>CNPJ</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(do órgão ou entidade ao qual o servidor está vinculado, conforme informado no DI" & _
    "RP)"
        Me.colCNPJA.FieldName = "CNPJ"
        Me.colCNPJA.Name = "colCNPJA"
        Me.colCNPJA.Visible = True
        Me.colCNPJA.VisibleIndex = 2
        Me.colCNPJA.Width = 180
        '
        'colNomeEntidadeA
        '
        Me.colNomeEntidadeA.AppearanceHeader.Options.UseTextOptions = True
        Me.colNomeEntidadeA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNomeEntidadeA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNomeEntidadeA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNomeEntidadeA.Caption = "<b>NOME DO ÓRGÃO/ENTIDADE</b>"
        Me.colNomeEntidadeA.FieldName = "NomeEntidade"
        Me.colNomeEntidadeA.Name = "colNomeEntidadeA"
        Me.colNomeEntidadeA.Visible = True
        Me.colNomeEntidadeA.VisibleIndex = 3
        Me.colNomeEntidadeA.Width = 180
        '
        'colPoderA
        '
        Me.colPoderA.AppearanceHeader.Options.UseTextOptions = True
        Me.colPoderA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPoderA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPoderA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPoderA.Caption = "<b>PODER</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judiciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério P" & _
    "úblico" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribunal de Contas"
        Me.colPoderA.FieldName = "Poder"
        Me.colPoderA.Name = "colPoderA"
        Me.colPoderA.Visible = True
        Me.colPoderA.VisibleIndex = 4
        Me.colPoderA.Width = 150
        '
        'colTipoA
        '
        Me.colTipoA.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipoA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipoA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipoA.Caption = "<b>TIPO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administração Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Defensoria Pública" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(se <b>" & _
    "PODER</b> = 2, 3, 4 ou 5: a opção <b>TIPO</b> será somente <u>1 - Administração Di" & _
    "reta</u>)"
        Me.colTipoA.FieldName = "Tipo"
        Me.colTipoA.Name = "colTipoA"
        Me.colTipoA.Visible = True
        Me.colTipoA.VisibleIndex = 5
        Me.colTipoA.Width = 210
        '
        'colPopulacaoCobertaA1
        '
        Me.colPopulacaoCobertaA1.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaA1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaA1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaA1.Caption = resources.GetString("colPopulacaoCobertaA1.Caption")
        Me.colPopulacaoCobertaA1.FieldName = "PopulacaoCobertaA"
        Me.colPopulacaoCobertaA1.Name = "colPopulacaoCobertaA1"
        Me.colPopulacaoCobertaA1.Visible = True
        Me.colPopulacaoCobertaA1.VisibleIndex = 6
        Me.colPopulacaoCobertaA1.Width = 280
        '
        'colPopulacaoCobertaB1
        '
        Me.colPopulacaoCobertaB1.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaB1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaB1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaB1.Caption = resources.GetString("colPopulacaoCobertaB1.Caption")
        Me.colPopulacaoCobertaB1.FieldName = "PopulacaoCobertaB"
        Me.colPopulacaoCobertaB1.Name = "colPopulacaoCobertaB1"
        Me.colPopulacaoCobertaB1.Visible = True
        Me.colPopulacaoCobertaB1.VisibleIndex = 7
        Me.colPopulacaoCobertaB1.Width = 250
        '
        'colPopulacaoCobertaC1
        '
        Me.colPopulacaoCobertaC1.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaC1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaC1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaC1.Caption = resources.GetString("colPopulacaoCobertaC1.Caption")
        Me.colPopulacaoCobertaC1.FieldName = "PopulacaoCobertaC"
        Me.colPopulacaoCobertaC1.Name = "colPopulacaoCobertaC1"
        Me.colPopulacaoCobertaC1.Visible = True
        Me.colPopulacaoCobertaC1.VisibleIndex = 8
        Me.colPopulacaoCobertaC1.Width = 300
        '
        'nomeAposentado
        '
        Me.nomeAposentado.AppearanceHeader.Options.UseTextOptions = True
        Me.nomeAposentado.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.nomeAposentado.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.nomeAposentado.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.nomeAposentado.Caption = "<b>NOME DO APOSENTADO</b>"
        Me.nomeAposentado.FieldName = "NomeAposentado"
        Me.nomeAposentado.Name = "nomeAposentado"
        Me.nomeAposentado.Visible = True
        Me.nomeAposentado.VisibleIndex = 9
        Me.nomeAposentado.Width = 180
        '
        'colMatricula1
        '
        Me.colMatricula1.AppearanceHeader.Options.UseTextOptions = True
        Me.colMatricula1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMatricula1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colMatricula1.Caption = "<b>IDENTIFICAÇÃO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(matrícula)"
        Me.colMatricula1.FieldName = "Matricula"
        Me.colMatricula1.Name = "colMatricula1"
        Me.colMatricula1.Visible = True
        Me.colMatricula1.VisibleIndex = 10
        Me.colMatricula1.Width = 150
        '
        'colCPF1
        '
        Me.colCPF1.AppearanceHeader.Options.UseTextOptions = True
        Me.colCPF1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCPF1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCPF1.Caption = "<b>IDENTIFICAÇÃO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(CPF)"
        Me.colCPF1.FieldName = "CPF"
        Me.colCPF1.Name = "colCPF1"
        Me.colCPF1.Visible = True
        Me.colCPF1.VisibleIndex = 11
        Me.colCPF1.Width = 150
        '
        'colPISPASEP1
        '
        Me.colPISPASEP1.AppearanceHeader.Options.UseTextOptions = True
        Me.colPISPASEP1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPISPASEP1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPISPASEP1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPISPASEP1.Caption = "<b>IDENTIFICAÇÃO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(PIS-PASEP)"
        Me.colPISPASEP1.FieldName = "PISPASEP"
        Me.colPISPASEP1.Name = "colPISPASEP1"
        Me.colPISPASEP1.Visible = True
        Me.colPISPASEP1.VisibleIndex = 12
        Me.colPISPASEP1.Width = 120
        '
        'colSexo1
        '
        Me.colSexo1.AppearanceHeader.Options.UseTextOptions = True
        Me.colSexo1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSexo1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colSexo1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colSexo1.Caption = "<b>SEXO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Masculino"
        Me.colSexo1.FieldName = "Sexo"
        Me.colSexo1.Name = "colSexo1"
        Me.colSexo1.Visible = True
        Me.colSexo1.VisibleIndex = 13
        Me.colSexo1.Width = 100
        '
        'colEstadoCivil1
        '
        Me.colEstadoCivil1.AppearanceHeader.Options.UseTextOptions = True
        Me.colEstadoCivil1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEstadoCivil1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colEstadoCivil1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colEstadoCivil1.Caption = "<b>ESTADO CIVIL DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - solteiro (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - casado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - viúvo (a" & _
    ")" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - separado (a) judicialmente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - divorciado (a)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6 - união estável" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9 - outros"
        Me.colEstadoCivil1.FieldName = "EstadoCivil"
        Me.colEstadoCivil1.Name = "colEstadoCivil1"
        Me.colEstadoCivil1.Visible = True
        Me.colEstadoCivil1.VisibleIndex = 14
        Me.colEstadoCivil1.Width = 100
        '
        'colDataNascimento1
        '
        Me.colDataNascimento1.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimento1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimento1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimento1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimento1.Caption = "<b>DATA NASCIMENTO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimento1.FieldName = "DataNascimento"
        Me.colDataNascimento1.Name = "colDataNascimento1"
        Me.colDataNascimento1.Visible = True
        Me.colDataNascimento1.VisibleIndex = 15
        Me.colDataNascimento1.Width = 150
        '
        'colDataAposentadoria
        '
        Me.colDataAposentadoria.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataAposentadoria.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataAposentadoria.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataAposentadoria.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataAposentadoria.Caption = "<b>DATA DE INÍCIO DO BENEFÍCIO DE APOSENTADORIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataAposentadoria.FieldName = "DataAposentadoria"
        Me.colDataAposentadoria.Name = "colDataAposentadoria"
        Me.colDataAposentadoria.Visible = True
        Me.colDataAposentadoria.VisibleIndex = 16
        Me.colDataAposentadoria.Width = 150
        '
        'colValorAposentadoria
        '
        Me.colValorAposentadoria.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorAposentadoria.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorAposentadoria.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValorAposentadoria.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValorAposentadoria.Caption = "<b>VALOR MENSAL DO BENEFÍCIO DE APOSENTADORIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor bruto em R$)"
        Me.colValorAposentadoria.FieldName = "ValorAposentadoria"
        Me.colValorAposentadoria.Name = "colValorAposentadoria"
        Me.colValorAposentadoria.Visible = True
        Me.colValorAposentadoria.VisibleIndex = 17
        Me.colValorAposentadoria.Width = 180
        '
        'colValorContribuicao
        '
        Me.colValorContribuicao.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorContribuicao.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorContribuicao.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValorContribuicao.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValorContribuicao.Caption = "<b>VALOR MENSAL DA CONTRIBUIÇÃO PREVIDENCIÁRIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor em R$)"
        Me.colValorContribuicao.FieldName = "ValorContribuicao"
        Me.colValorContribuicao.Name = "colValorContribuicao"
        Me.colValorContribuicao.Visible = True
        Me.colValorContribuicao.VisibleIndex = 18
        Me.colValorContribuicao.Width = 180
        '
        'colIdentificadorParidade
        '
        Me.colIdentificadorParidade.AppearanceHeader.Options.UseTextOptions = True
        Me.colIdentificadorParidade.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colIdentificadorParidade.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colIdentificadorParidade.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colIdentificadorParidade.Caption = "<b>IDENTIFICADOR DE PARIDADE COM SERVIDORES ATIVOS</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Sim" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Não"
        Me.colIdentificadorParidade.FieldName = "IdentificadorParidade"
        Me.colIdentificadorParidade.Name = "colIdentificadorParidade"
        Me.colIdentificadorParidade.Visible = True
        Me.colIdentificadorParidade.VisibleIndex = 19
        Me.colIdentificadorParidade.Width = 180
        '
        'colCondicaoAposentado
        '
        Me.colCondicaoAposentado.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoAposentado.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoAposentado.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoAposentado.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoAposentado.Caption = "<b>CONDIÇÃO DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoAposentado.FieldName = "CondicaoAposentado"
        Me.colCondicaoAposentado.Name = "colCondicaoAposentado"
        Me.colCondicaoAposentado.Visible = True
        Me.colCondicaoAposentado.VisibleIndex = 20
        Me.colCondicaoAposentado.Width = 123
        '
        'colValorCompensacao
        '
        Me.colValorCompensacao.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorCompensacao.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorCompensacao.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValorCompensacao.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValorCompensacao.Caption = "<b>VALOR MENSAL DA COMPENSAÇÃO PREVIDENCIÁRIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor em R$)"
        Me.colValorCompensacao.FieldName = "ValorCompensacao"
        Me.colValorCompensacao.Name = "colValorCompensacao"
        Me.colValorCompensacao.Visible = True
        Me.colValorCompensacao.VisibleIndex = 21
        Me.colValorCompensacao.Width = 180
        '
        'colNumeroDependentesA
        '
        Me.colNumeroDependentesA.AppearanceHeader.Options.UseTextOptions = True
        Me.colNumeroDependentesA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNumeroDependentesA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNumeroDependentesA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNumeroDependentesA.Caption = "<b>NÚMERO DE DEPENDENTES DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(habilitados para benefício de pensão por morte)"
        Me.colNumeroDependentesA.FieldName = "NumeroDependentes"
        Me.colNumeroDependentesA.Name = "colNumeroDependentesA"
        Me.colNumeroDependentesA.Visible = True
        Me.colNumeroDependentesA.VisibleIndex = 22
        Me.colNumeroDependentesA.Width = 180
        '
        'colDataNascimentoConjugeA
        '
        Me.colDataNascimentoConjugeA.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoConjugeA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoConjugeA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoConjugeA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoConjugeA.Caption = "<b>DATA DE NASCIMENTO DO CÔNJUGE DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimentoConjugeA.FieldName = "DataNascimentoConjuge"
        Me.colDataNascimentoConjugeA.Name = "colDataNascimentoConjugeA"
        Me.colDataNascimentoConjugeA.Visible = True
        Me.colDataNascimentoConjugeA.VisibleIndex = 23
        Me.colDataNascimentoConjugeA.Width = 180
        '
        'colCondicaoConjugeA
        '
        Me.colCondicaoConjugeA.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoConjugeA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoConjugeA.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoConjugeA.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoConjugeA.Caption = "<b>CONDIÇÃO DO CÔNJUGE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoConjugeA.FieldName = "CondicaoConjuge"
        Me.colCondicaoConjugeA.Name = "colCondicaoConjugeA"
        Me.colCondicaoConjugeA.Visible = True
        Me.colCondicaoConjugeA.VisibleIndex = 24
        Me.colCondicaoConjugeA.Width = 106
        '
        'colDataNascimentoDependenteD1A
        '
        Me.colDataNascimentoDependenteD1A.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD1A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD1A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD1A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD1A.Caption = "<b>DATA DE NASCIMENTO DO DEPENDENTE DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimentoDependenteD1A.FieldName = "DataNascimentoDependenteD1"
        Me.colDataNascimentoDependenteD1A.Name = "colDataNascimentoDependenteD1A"
        Me.colDataNascimentoDependenteD1A.Visible = True
        Me.colDataNascimentoDependenteD1A.VisibleIndex = 25
        Me.colDataNascimentoDependenteD1A.Width = 180
        '
        'colCondicaoDependenteD1A
        '
        Me.colCondicaoDependenteD1A.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoDependenteD1A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoDependenteD1A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoDependenteD1A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoDependenteD1A.Caption = "<b>CONDIÇÃO DO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoDependenteD1A.FieldName = "CondicaoDependenteD1"
        Me.colCondicaoDependenteD1A.Name = "colCondicaoDependenteD1A"
        Me.colCondicaoDependenteD1A.Visible = True
        Me.colCondicaoDependenteD1A.VisibleIndex = 26
        Me.colCondicaoDependenteD1A.Width = 126
        '
        'colDataNascimentoDependenteD2A
        '
        Me.colDataNascimentoDependenteD2A.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD2A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD2A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD2A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD2A.Caption = "<b>DATA DE NASCIMENTO DO DEPENDENTE DO APOSENTADO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colDataNascimentoDependenteD2A.FieldName = "DataNascimentoDependenteD2"
        Me.colDataNascimentoDependenteD2A.Name = "colDataNascimentoDependenteD2A"
        Me.colDataNascimentoDependenteD2A.Visible = True
        Me.colDataNascimentoDependenteD2A.VisibleIndex = 27
        Me.colDataNascimentoDependenteD2A.Width = 180
        '
        'colCondicaoDependenteD2A
        '
        Me.colCondicaoDependenteD2A.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoDependenteD2A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoDependenteD2A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoDependenteD2A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoDependenteD2A.Caption = "<b>CONDIÇÃO DO DEPENDENTE</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoDependenteD2A.FieldName = "CondicaoDependenteD2"
        Me.colCondicaoDependenteD2A.Name = "colCondicaoDependenteD2A"
        Me.colCondicaoDependenteD2A.Visible = True
        Me.colCondicaoDependenteD2A.VisibleIndex = 28
        Me.colCondicaoDependenteD2A.Width = 133
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.pensionistasGridControl)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(793, 425)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Pensionistas"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'pensionistasGridControl
        '
        Me.pensionistasGridControl.DataSource = Me.AtuarialPensionistaBindingSource
        Me.pensionistasGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pensionistasGridControl.Location = New System.Drawing.Point(3, 3)
        Me.pensionistasGridControl.MainView = Me.pensionistasGridView
        Me.pensionistasGridControl.Name = "pensionistasGridControl"
        Me.pensionistasGridControl.Size = New System.Drawing.Size(787, 419)
        Me.pensionistasGridControl.TabIndex = 25
        Me.pensionistasGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.pensionistasGridView})
        '
        'AtuarialPensionistaBindingSource
        '
        Me.AtuarialPensionistaBindingSource.DataSource = GetType(Business.AtuarialPensionista)
        '
        'pensionistasGridView
        '
        Me.pensionistasGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pensionistasGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.pensionistasGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colComposicaoMassa3, Me.colComposicaoMassa22, Me.colCNPJ2, Me.colNomeEntidade2, Me.colPoder2, Me.colTipo2, Me.colPopulacaoCobertaA2, Me.colPopulacaoCobertaB2, Me.nomeInstituidorPensao, Me.colInstituidorMatricula, Me.colInstituidorCPF, Me.colInstituidorPIS, Me.colPensionistaCPF, Me.colPensionistaSexo, Me.colPensionistaNascimento, Me.colInicioPensao, Me.colValorBeneficio, Me.colValorContribPrev, Me.colIdentificadorParidade1, Me.colCondicaoPensionista, Me.colDuracaoBeneficio, Me.colValCompensacao})
        Me.pensionistasGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.pensionistasGridView.GridControl = Me.pensionistasGridControl
        Me.pensionistasGridView.Name = "pensionistasGridView"
        Me.pensionistasGridView.OptionsBehavior.Editable = False
        Me.pensionistasGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.pensionistasGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.pensionistasGridView.OptionsView.ColumnAutoWidth = False
        Me.pensionistasGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.pensionistasGridView.OptionsView.ShowAutoFilterRow = True
        Me.pensionistasGridView.OptionsView.ShowGroupPanel = False
        Me.pensionistasGridView.OptionsView.ShowIndicator = False
        '
        'colComposicaoMassa3
        '
        Me.colComposicaoMassa3.AppearanceHeader.Options.UseTextOptions = True
        Me.colComposicaoMassa3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colComposicaoMassa3.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComposicaoMassa3.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComposicaoMassa3.Caption = "<b>COMPOSIÇÃO DA MASSA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Civil" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Militar"
        Me.colComposicaoMassa3.FieldName = "ComposicaoMassa"
        Me.colComposicaoMassa3.Name = "colComposicaoMassa3"
        Me.colComposicaoMassa3.Visible = True
        Me.colComposicaoMassa3.VisibleIndex = 0
        Me.colComposicaoMassa3.Width = 150
        '
        'colComposicaoMassa22
        '
        Me.colComposicaoMassa22.AppearanceHeader.Options.UseTextOptions = True
        Me.colComposicaoMassa22.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colComposicaoMassa22.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colComposicaoMassa22.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colComposicaoMassa22.Caption = "<b>COMPOSIÇÃO DA MASSA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Plano Previdenciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Plano Financeiro" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Mantidos pelo" & _
    " Tesouro"
        Me.colComposicaoMassa22.FieldName = "ComposicaoMassa2"
        Me.colComposicaoMassa22.Name = "colComposicaoMassa22"
        Me.colComposicaoMassa22.Visible = True
        Me.colComposicaoMassa22.VisibleIndex = 1
        Me.colComposicaoMassa22.Width = 150
        '
        'colCNPJ2
        '
        Me.colCNPJ2.AppearanceHeader.Options.UseTextOptions = True
        Me.colCNPJ2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCNPJ2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCNPJ2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCNPJ2.Caption = "<b>CNPJ</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(do órgão ou entidade ao qual o servidor está vinculado, conforme informado no DI" & _
    "RP)"
        Me.colCNPJ2.FieldName = "CNPJ"
        Me.colCNPJ2.Name = "colCNPJ2"
        Me.colCNPJ2.Visible = True
        Me.colCNPJ2.VisibleIndex = 2
        Me.colCNPJ2.Width = 180
        '
        'colNomeEntidade2
        '
        Me.colNomeEntidade2.AppearanceHeader.Options.UseTextOptions = True
        Me.colNomeEntidade2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colNomeEntidade2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colNomeEntidade2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colNomeEntidade2.Caption = "<b>NOME DO ÓRGÃO/ENTIDADE</b>"
        Me.colNomeEntidade2.FieldName = "NomeEntidade"
        Me.colNomeEntidade2.Name = "colNomeEntidade2"
        Me.colNomeEntidade2.Visible = True
        Me.colNomeEntidade2.VisibleIndex = 3
        Me.colNomeEntidade2.Width = 180
        '
        'colPoder2
        '
        Me.colPoder2.AppearanceHeader.Options.UseTextOptions = True
        Me.colPoder2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPoder2.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPoder2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPoder2.Caption = "<b>PODER</b> " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Executivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Legislativo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Judiciário" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4 - Ministério P" & _
    "úblico" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5 - Tribunal de Contas"
        Me.colPoder2.FieldName = "Poder"
        Me.colPoder2.Name = "colPoder2"
        Me.colPoder2.Visible = True
        Me.colPoder2.VisibleIndex = 4
        Me.colPoder2.Width = 150
        '
        'colTipo2
        '
        Me.colTipo2.AppearanceHeader.Options.UseTextOptions = True
        Me.colTipo2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTipo2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colTipo2.Caption = "<b>TIPO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Administração Direta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Administração Indireta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Defensoria Pública" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(se <b>" & _
    "PODER</b> = 2, 3, 4 ou 5: a opção <b>TIPO</b> será somente <u>1 - Administração Di" & _
    "reta</u>)"
        Me.colTipo2.FieldName = "Tipo"
        Me.colTipo2.Name = "colTipo2"
        Me.colTipo2.Visible = True
        Me.colTipo2.VisibleIndex = 5
        Me.colTipo2.Width = 210
        '
        'colPopulacaoCobertaA2
        '
        Me.colPopulacaoCobertaA2.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaA2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaA2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaA2.Caption = "<b>A-POPULAÇÃO COBERTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "7 - Pensionistas (civis)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "8 -  Militares - Pensionistas"
        Me.colPopulacaoCobertaA2.FieldName = "PopulacaoCobertaA"
        Me.colPopulacaoCobertaA2.Name = "colPopulacaoCobertaA2"
        Me.colPopulacaoCobertaA2.Visible = True
        Me.colPopulacaoCobertaA2.VisibleIndex = 6
        Me.colPopulacaoCobertaA2.Width = 250
        '
        'colPopulacaoCobertaB2
        '
        Me.colPopulacaoCobertaB2.AppearanceHeader.Options.UseTextOptions = True
        Me.colPopulacaoCobertaB2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPopulacaoCobertaB2.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPopulacaoCobertaB2.Caption = resources.GetString("colPopulacaoCobertaB2.Caption")
        Me.colPopulacaoCobertaB2.FieldName = "PopulacaoCobertaB"
        Me.colPopulacaoCobertaB2.Name = "colPopulacaoCobertaB2"
        Me.colPopulacaoCobertaB2.Visible = True
        Me.colPopulacaoCobertaB2.VisibleIndex = 7
        Me.colPopulacaoCobertaB2.Width = 250
        '
        'nomeInstituidorPensao
        '
        Me.nomeInstituidorPensao.AppearanceHeader.Options.UseTextOptions = True
        Me.nomeInstituidorPensao.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.nomeInstituidorPensao.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.nomeInstituidorPensao.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.nomeInstituidorPensao.Caption = "<b>NOME DO INSTITUIDOR DA PENSÃO</b>"
        Me.nomeInstituidorPensao.FieldName = "NomeInstituidorPensao"
        Me.nomeInstituidorPensao.Name = "nomeInstituidorPensao"
        Me.nomeInstituidorPensao.Visible = True
        Me.nomeInstituidorPensao.VisibleIndex = 8
        Me.nomeInstituidorPensao.Width = 250
        '
        'colInstituidorMatricula
        '
        Me.colInstituidorMatricula.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstituidorMatricula.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstituidorMatricula.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInstituidorMatricula.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO INSTITUIDOR DA PENSÃO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(matrícula)"
        Me.colInstituidorMatricula.FieldName = "InstituidorMatricula"
        Me.colInstituidorMatricula.Name = "colInstituidorMatricula"
        Me.colInstituidorMatricula.Visible = True
        Me.colInstituidorMatricula.VisibleIndex = 9
        Me.colInstituidorMatricula.Width = 200
        '
        'colInstituidorCPF
        '
        Me.colInstituidorCPF.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstituidorCPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstituidorCPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInstituidorCPF.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO INSTITUIDOR DA PENSÃO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(CPF)"
        Me.colInstituidorCPF.FieldName = "InstituidorCPF"
        Me.colInstituidorCPF.Name = "colInstituidorCPF"
        Me.colInstituidorCPF.Visible = True
        Me.colInstituidorCPF.VisibleIndex = 10
        Me.colInstituidorCPF.Width = 200
        '
        'colInstituidorPIS
        '
        Me.colInstituidorPIS.AppearanceHeader.Options.UseTextOptions = True
        Me.colInstituidorPIS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInstituidorPIS.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colInstituidorPIS.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInstituidorPIS.Caption = "<b>IDENTIFICAÇÃO DO SEGURADO INSTITUIDOR DA PENSÃO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(PIS-PASEP)"
        Me.colInstituidorPIS.FieldName = "InstituidorPIS"
        Me.colInstituidorPIS.Name = "colInstituidorPIS"
        Me.colInstituidorPIS.Visible = True
        Me.colInstituidorPIS.VisibleIndex = 11
        Me.colInstituidorPIS.Width = 200
        '
        'colPensionistaCPF
        '
        Me.colPensionistaCPF.AppearanceHeader.Options.UseTextOptions = True
        Me.colPensionistaCPF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPensionistaCPF.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPensionistaCPF.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPensionistaCPF.Caption = "<b>IDENTIFICAÇÃO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(CPF)"
        Me.colPensionistaCPF.FieldName = "PensionistaCPF"
        Me.colPensionistaCPF.Name = "colPensionistaCPF"
        Me.colPensionistaCPF.Visible = True
        Me.colPensionistaCPF.VisibleIndex = 12
        Me.colPensionistaCPF.Width = 200
        '
        'colPensionistaSexo
        '
        Me.colPensionistaSexo.AppearanceHeader.Options.UseTextOptions = True
        Me.colPensionistaSexo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPensionistaSexo.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPensionistaSexo.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPensionistaSexo.Caption = "<b>SEXO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Feminino" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Masculino"
        Me.colPensionistaSexo.FieldName = "PensionistaSexo"
        Me.colPensionistaSexo.Name = "colPensionistaSexo"
        Me.colPensionistaSexo.Visible = True
        Me.colPensionistaSexo.VisibleIndex = 13
        Me.colPensionistaSexo.Width = 200
        '
        'colPensionistaNascimento
        '
        Me.colPensionistaNascimento.AppearanceHeader.Options.UseTextOptions = True
        Me.colPensionistaNascimento.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPensionistaNascimento.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colPensionistaNascimento.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colPensionistaNascimento.Caption = "<b>DATA DE NASCIMENTO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colPensionistaNascimento.FieldName = "PensionistaNascimento"
        Me.colPensionistaNascimento.Name = "colPensionistaNascimento"
        Me.colPensionistaNascimento.Visible = True
        Me.colPensionistaNascimento.VisibleIndex = 14
        Me.colPensionistaNascimento.Width = 200
        '
        'colInicioPensao
        '
        Me.colInicioPensao.AppearanceHeader.Options.UseTextOptions = True
        Me.colInicioPensao.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colInicioPensao.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colInicioPensao.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colInicioPensao.Caption = "<b>DATA DE INÍCIO DO BENEFÍCIO DE PENSÃO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dd/mm/aaaa"
        Me.colInicioPensao.FieldName = "InicioPensao"
        Me.colInicioPensao.Name = "colInicioPensao"
        Me.colInicioPensao.Visible = True
        Me.colInicioPensao.VisibleIndex = 15
        Me.colInicioPensao.Width = 200
        '
        'colValorBeneficio
        '
        Me.colValorBeneficio.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorBeneficio.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorBeneficio.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValorBeneficio.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValorBeneficio.Caption = "<b>VALOR MENSAL DO BENEFÍCIO DE PENSÃO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor bruto em R$)"
        Me.colValorBeneficio.FieldName = "ValorBeneficio"
        Me.colValorBeneficio.Name = "colValorBeneficio"
        Me.colValorBeneficio.Visible = True
        Me.colValorBeneficio.VisibleIndex = 16
        Me.colValorBeneficio.Width = 200
        '
        'colValorContribPrev
        '
        Me.colValorContribPrev.AppearanceHeader.Options.UseTextOptions = True
        Me.colValorContribPrev.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValorContribPrev.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValorContribPrev.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValorContribPrev.Caption = "<b>VALOR MENSAL DA CONTRIBUIÇÃO PREVIDENCIÁRIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor em R$)"
        Me.colValorContribPrev.FieldName = "ValorContribuicao"
        Me.colValorContribPrev.Name = "colValorContribPrev"
        Me.colValorContribPrev.Visible = True
        Me.colValorContribPrev.VisibleIndex = 17
        Me.colValorContribPrev.Width = 200
        '
        'colIdentificadorParidade1
        '
        Me.colIdentificadorParidade1.AppearanceHeader.Options.UseTextOptions = True
        Me.colIdentificadorParidade1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colIdentificadorParidade1.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colIdentificadorParidade1.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colIdentificadorParidade1.Caption = "<b>IDENTIFICADOR DE PARIDADE COM SERVIDORES ATIVOS</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Sim" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Não"
        Me.colIdentificadorParidade1.FieldName = "IdentificadorParidade"
        Me.colIdentificadorParidade1.Name = "colIdentificadorParidade1"
        Me.colIdentificadorParidade1.Visible = True
        Me.colIdentificadorParidade1.VisibleIndex = 19
        Me.colIdentificadorParidade1.Width = 200
        '
        'colCondicaoPensionista
        '
        Me.colCondicaoPensionista.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoPensionista.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoPensionista.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoPensionista.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoPensionista.Caption = "<b>CONDIÇÃO DO PENSIONISTA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Válido" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Inválido"
        Me.colCondicaoPensionista.FieldName = "CondicaoPensionista"
        Me.colCondicaoPensionista.Name = "colCondicaoPensionista"
        Me.colCondicaoPensionista.Visible = True
        Me.colCondicaoPensionista.VisibleIndex = 20
        Me.colCondicaoPensionista.Width = 200
        '
        'colDuracaoBeneficio
        '
        Me.colDuracaoBeneficio.AppearanceHeader.Options.UseTextOptions = True
        Me.colDuracaoBeneficio.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDuracaoBeneficio.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDuracaoBeneficio.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDuracaoBeneficio.Caption = "<b>DURAÇÃO DO BENEFÍCIO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Vitalício" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Temporário"
        Me.colDuracaoBeneficio.FieldName = "DuracaoBeneficio"
        Me.colDuracaoBeneficio.Name = "colDuracaoBeneficio"
        Me.colDuracaoBeneficio.Visible = True
        Me.colDuracaoBeneficio.VisibleIndex = 21
        Me.colDuracaoBeneficio.Width = 200
        '
        'colValCompensacao
        '
        Me.colValCompensacao.AppearanceHeader.Options.UseTextOptions = True
        Me.colValCompensacao.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colValCompensacao.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colValCompensacao.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colValCompensacao.Caption = "<b>VALOR MENSAL DA COMPENSAÇÃO PREVIDENCIÁRIA</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(valor em R$)"
        Me.colValCompensacao.FieldName = "ValorCompensacao"
        Me.colValCompensacao.Name = "colValCompensacao"
        Me.colValCompensacao.Visible = True
        Me.colValCompensacao.VisibleIndex = 18
        Me.colValCompensacao.Width = 200
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Controls.Add(Me.Panel3)
        Me.TabPage4.Controls.Add(Me.Panel1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(793, 385)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Dados dos Representantes"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.numeroRepresentanteTextBox)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.numeroEnteTextBox)
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Controls.Add(Me.telefoneColegiadoTextBox)
        Me.Panel4.Controls.Add(Me.emailColegiadoTextBox)
        Me.Panel4.Controls.Add(Me.complementoColegiadoTextBox)
        Me.Panel4.Controls.Add(Me.nomeColegiadoTextBox)
        Me.Panel4.Controls.Add(Me.dataInicioColegiadoTextBox)
        Me.Panel4.Controls.Add(Me.cargoColegiadoTextBox)
        Me.Panel4.Controls.Add(Me.cpfColegiadoTextBox)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.Label41)
        Me.Panel4.Controls.Add(Me.Label42)
        Me.Panel4.Controls.Add(Me.Label45)
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.Label47)
        Me.Panel4.Controls.Add(Me.Label48)
        Me.Panel4.Controls.Add(Me.Label49)
        Me.Panel4.Controls.Add(Me.Label50)
        Me.Panel4.Location = New System.Drawing.Point(10, 429)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(775, 162)
        Me.Panel4.TabIndex = 126
        '
        'numeroRepresentanteTextBox
        '
        Me.numeroRepresentanteTextBox.Location = New System.Drawing.Point(584, 25)
        Me.numeroRepresentanteTextBox.Name = "numeroRepresentanteTextBox"
        Me.numeroRepresentanteTextBox.ReadOnly = True
        Me.numeroRepresentanteTextBox.Size = New System.Drawing.Size(119, 21)
        Me.numeroRepresentanteTextBox.TabIndex = 125
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(394, 29)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(187, 13)
        Me.Label33.TabIndex = 124
        Me.Label33.Text = "Nº de Representante dos Segurados:"
        '
        'numeroEnteTextBox
        '
        Me.numeroEnteTextBox.Location = New System.Drawing.Point(202, 25)
        Me.numeroEnteTextBox.Name = "numeroEnteTextBox"
        Me.numeroEnteTextBox.ReadOnly = True
        Me.numeroEnteTextBox.Size = New System.Drawing.Size(119, 21)
        Me.numeroEnteTextBox.TabIndex = 123
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(21, 27)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(175, 15)
        Me.Label34.TabIndex = 122
        Me.Label34.Text = "Nº de Representantes do Ente:"
        '
        'telefoneColegiadoTextBox
        '
        Me.telefoneColegiadoTextBox.Location = New System.Drawing.Point(686, 103)
        Me.telefoneColegiadoTextBox.Name = "telefoneColegiadoTextBox"
        Me.telefoneColegiadoTextBox.ReadOnly = True
        Me.telefoneColegiadoTextBox.Size = New System.Drawing.Size(76, 21)
        Me.telefoneColegiadoTextBox.TabIndex = 112
        '
        'emailColegiadoTextBox
        '
        Me.emailColegiadoTextBox.Location = New System.Drawing.Point(317, 130)
        Me.emailColegiadoTextBox.Name = "emailColegiadoTextBox"
        Me.emailColegiadoTextBox.ReadOnly = True
        Me.emailColegiadoTextBox.Size = New System.Drawing.Size(445, 21)
        Me.emailColegiadoTextBox.TabIndex = 109
        '
        'complementoColegiadoTextBox
        '
        Me.complementoColegiadoTextBox.Location = New System.Drawing.Point(411, 103)
        Me.complementoColegiadoTextBox.Name = "complementoColegiadoTextBox"
        Me.complementoColegiadoTextBox.ReadOnly = True
        Me.complementoColegiadoTextBox.Size = New System.Drawing.Size(204, 21)
        Me.complementoColegiadoTextBox.TabIndex = 108
        '
        'nomeColegiadoTextBox
        '
        Me.nomeColegiadoTextBox.Location = New System.Drawing.Point(319, 76)
        Me.nomeColegiadoTextBox.Name = "nomeColegiadoTextBox"
        Me.nomeColegiadoTextBox.ReadOnly = True
        Me.nomeColegiadoTextBox.Size = New System.Drawing.Size(443, 21)
        Me.nomeColegiadoTextBox.TabIndex = 107
        '
        'dataInicioColegiadoTextBox
        '
        Me.dataInicioColegiadoTextBox.Location = New System.Drawing.Point(171, 130)
        Me.dataInicioColegiadoTextBox.Name = "dataInicioColegiadoTextBox"
        Me.dataInicioColegiadoTextBox.ReadOnly = True
        Me.dataInicioColegiadoTextBox.Size = New System.Drawing.Size(85, 21)
        Me.dataInicioColegiadoTextBox.TabIndex = 106
        '
        'cargoColegiadoTextBox
        '
        Me.cargoColegiadoTextBox.Location = New System.Drawing.Point(70, 103)
        Me.cargoColegiadoTextBox.Name = "cargoColegiadoTextBox"
        Me.cargoColegiadoTextBox.ReadOnly = True
        Me.cargoColegiadoTextBox.Size = New System.Drawing.Size(186, 21)
        Me.cargoColegiadoTextBox.TabIndex = 105
        '
        'cpfColegiadoTextBox
        '
        Me.cpfColegiadoTextBox.Location = New System.Drawing.Point(60, 76)
        Me.cpfColegiadoTextBox.Name = "cpfColegiadoTextBox"
        Me.cpfColegiadoTextBox.ReadOnly = True
        Me.cpfColegiadoTextBox.Size = New System.Drawing.Size(75, 21)
        Me.cpfColegiadoTextBox.TabIndex = 104
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(622, 105)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(58, 15)
        Me.Label39.TabIndex = 103
        Me.Label39.Text = "Telefone:"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(269, 132)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(42, 15)
        Me.Label41.TabIndex = 101
        Me.Label41.Text = "Email:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(269, 78)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(44, 15)
        Me.Label42.TabIndex = 100
        Me.Label42.Text = "Nome:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(4, 52)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(353, 13)
        Me.Label45.TabIndex = 97
        Me.Label45.Text = "Dados do Representante do Colegiado Deliberativo do RPPS"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(21, 132)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(144, 15)
        Me.Label46.TabIndex = 96
        Me.Label46.Text = "Data de inicío da Gestão:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(21, 105)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(43, 15)
        Me.Label47.TabIndex = 95
        Me.Label47.Text = "Cargo:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(269, 105)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(139, 15)
        Me.Label48.TabIndex = 94
        Me.Label48.Text = "Complemento do cargo:"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(21, 78)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(33, 15)
        Me.Label49.TabIndex = 93
        Me.Label49.Text = "CPF:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(4, 3)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(153, 15)
        Me.Label50.TabIndex = 92
        Me.Label50.Text = "Colegiado Deliberativo"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.naturezaUnidadeTextBox)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.emailUnidadeTextBox)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Controls.Add(Me.nomeUnidadeTextBox)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.cnpjUnidadeTextBox)
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Controls.Add(Me.cepUnidadeTextBox)
        Me.Panel3.Controls.Add(Me.telefoneUnidadeTextBox)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.complementoUnidadeTextBox)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.telefoneRepresentanteTextBox)
        Me.Panel3.Controls.Add(Me.bairroUnidadeTextBox)
        Me.Panel3.Controls.Add(Me.enderecoUnidadeTextBox)
        Me.Panel3.Controls.Add(Me.emailRepresentanteTextBox)
        Me.Panel3.Controls.Add(Me.complementoCargoRepresentanteTextBox)
        Me.Panel3.Controls.Add(Me.nomeRepresentanteTextBox)
        Me.Panel3.Controls.Add(Me.dataInicioRepresentanteTextBox)
        Me.Panel3.Controls.Add(Me.cargoRepresentanteTextBox)
        Me.Panel3.Controls.Add(Me.cpfRepresentanteTextBox)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Location = New System.Drawing.Point(10, 198)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(775, 233)
        Me.Panel3.TabIndex = 118
        '
        'naturezaUnidadeTextBox
        '
        Me.naturezaUnidadeTextBox.Location = New System.Drawing.Point(521, 204)
        Me.naturezaUnidadeTextBox.Name = "naturezaUnidadeTextBox"
        Me.naturezaUnidadeTextBox.ReadOnly = True
        Me.naturezaUnidadeTextBox.Size = New System.Drawing.Size(242, 21)
        Me.naturezaUnidadeTextBox.TabIndex = 125
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(421, 208)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(94, 13)
        Me.Label32.TabIndex = 124
        Me.Label32.Text = "Natureza Jurídica:"
        '
        'emailUnidadeTextBox
        '
        Me.emailUnidadeTextBox.Location = New System.Drawing.Point(69, 204)
        Me.emailUnidadeTextBox.Name = "emailUnidadeTextBox"
        Me.emailUnidadeTextBox.ReadOnly = True
        Me.emailUnidadeTextBox.Size = New System.Drawing.Size(346, 21)
        Me.emailUnidadeTextBox.TabIndex = 123
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(21, 206)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(42, 15)
        Me.Label31.TabIndex = 122
        Me.Label31.Text = "Email:"
        '
        'nomeUnidadeTextBox
        '
        Me.nomeUnidadeTextBox.Location = New System.Drawing.Point(427, 127)
        Me.nomeUnidadeTextBox.Name = "nomeUnidadeTextBox"
        Me.nomeUnidadeTextBox.ReadOnly = True
        Me.nomeUnidadeTextBox.Size = New System.Drawing.Size(336, 21)
        Me.nomeUnidadeTextBox.TabIndex = 121
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(377, 129)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(44, 15)
        Me.Label29.TabIndex = 120
        Me.Label29.Text = "Nome:"
        '
        'cnpjUnidadeTextBox
        '
        Me.cnpjUnidadeTextBox.Location = New System.Drawing.Point(68, 127)
        Me.cnpjUnidadeTextBox.Name = "cnpjUnidadeTextBox"
        Me.cnpjUnidadeTextBox.ReadOnly = True
        Me.cnpjUnidadeTextBox.Size = New System.Drawing.Size(97, 21)
        Me.cnpjUnidadeTextBox.TabIndex = 119
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(21, 128)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(41, 15)
        Me.Label30.TabIndex = 118
        Me.Label30.Text = "CNPJ:"
        '
        'cepUnidadeTextBox
        '
        Me.cepUnidadeTextBox.Location = New System.Drawing.Point(457, 178)
        Me.cepUnidadeTextBox.Name = "cepUnidadeTextBox"
        Me.cepUnidadeTextBox.ReadOnly = True
        Me.cepUnidadeTextBox.Size = New System.Drawing.Size(160, 21)
        Me.cepUnidadeTextBox.TabIndex = 117
        '
        'telefoneUnidadeTextBox
        '
        Me.telefoneUnidadeTextBox.Location = New System.Drawing.Point(687, 178)
        Me.telefoneUnidadeTextBox.Name = "telefoneUnidadeTextBox"
        Me.telefoneUnidadeTextBox.ReadOnly = True
        Me.telefoneUnidadeTextBox.Size = New System.Drawing.Size(76, 21)
        Me.telefoneUnidadeTextBox.TabIndex = 116
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(623, 180)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 15)
        Me.Label15.TabIndex = 115
        Me.Label15.Text = "Telefone:"
        '
        'complementoUnidadeTextBox
        '
        Me.complementoUnidadeTextBox.Location = New System.Drawing.Point(471, 152)
        Me.complementoUnidadeTextBox.Name = "complementoUnidadeTextBox"
        Me.complementoUnidadeTextBox.ReadOnly = True
        Me.complementoUnidadeTextBox.Size = New System.Drawing.Size(292, 21)
        Me.complementoUnidadeTextBox.TabIndex = 114
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(377, 154)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 15)
        Me.Label16.TabIndex = 113
        Me.Label16.Text = "Complemento:"
        '
        'telefoneRepresentanteTextBox
        '
        Me.telefoneRepresentanteTextBox.Location = New System.Drawing.Point(687, 53)
        Me.telefoneRepresentanteTextBox.Name = "telefoneRepresentanteTextBox"
        Me.telefoneRepresentanteTextBox.ReadOnly = True
        Me.telefoneRepresentanteTextBox.Size = New System.Drawing.Size(76, 21)
        Me.telefoneRepresentanteTextBox.TabIndex = 112
        '
        'bairroUnidadeTextBox
        '
        Me.bairroUnidadeTextBox.Location = New System.Drawing.Point(70, 178)
        Me.bairroUnidadeTextBox.Name = "bairroUnidadeTextBox"
        Me.bairroUnidadeTextBox.ReadOnly = True
        Me.bairroUnidadeTextBox.Size = New System.Drawing.Size(345, 21)
        Me.bairroUnidadeTextBox.TabIndex = 111
        '
        'enderecoUnidadeTextBox
        '
        Me.enderecoUnidadeTextBox.Location = New System.Drawing.Point(90, 152)
        Me.enderecoUnidadeTextBox.Name = "enderecoUnidadeTextBox"
        Me.enderecoUnidadeTextBox.ReadOnly = True
        Me.enderecoUnidadeTextBox.Size = New System.Drawing.Size(281, 21)
        Me.enderecoUnidadeTextBox.TabIndex = 110
        '
        'emailRepresentanteTextBox
        '
        Me.emailRepresentanteTextBox.Location = New System.Drawing.Point(318, 80)
        Me.emailRepresentanteTextBox.Name = "emailRepresentanteTextBox"
        Me.emailRepresentanteTextBox.ReadOnly = True
        Me.emailRepresentanteTextBox.Size = New System.Drawing.Size(445, 21)
        Me.emailRepresentanteTextBox.TabIndex = 109
        '
        'complementoCargoRepresentanteTextBox
        '
        Me.complementoCargoRepresentanteTextBox.Location = New System.Drawing.Point(412, 53)
        Me.complementoCargoRepresentanteTextBox.Name = "complementoCargoRepresentanteTextBox"
        Me.complementoCargoRepresentanteTextBox.ReadOnly = True
        Me.complementoCargoRepresentanteTextBox.Size = New System.Drawing.Size(204, 21)
        Me.complementoCargoRepresentanteTextBox.TabIndex = 108
        '
        'nomeRepresentanteTextBox
        '
        Me.nomeRepresentanteTextBox.Location = New System.Drawing.Point(320, 26)
        Me.nomeRepresentanteTextBox.Name = "nomeRepresentanteTextBox"
        Me.nomeRepresentanteTextBox.ReadOnly = True
        Me.nomeRepresentanteTextBox.Size = New System.Drawing.Size(443, 21)
        Me.nomeRepresentanteTextBox.TabIndex = 107
        '
        'dataInicioRepresentanteTextBox
        '
        Me.dataInicioRepresentanteTextBox.Location = New System.Drawing.Point(171, 80)
        Me.dataInicioRepresentanteTextBox.Name = "dataInicioRepresentanteTextBox"
        Me.dataInicioRepresentanteTextBox.ReadOnly = True
        Me.dataInicioRepresentanteTextBox.Size = New System.Drawing.Size(85, 21)
        Me.dataInicioRepresentanteTextBox.TabIndex = 106
        '
        'cargoRepresentanteTextBox
        '
        Me.cargoRepresentanteTextBox.Location = New System.Drawing.Point(70, 53)
        Me.cargoRepresentanteTextBox.Name = "cargoRepresentanteTextBox"
        Me.cargoRepresentanteTextBox.ReadOnly = True
        Me.cargoRepresentanteTextBox.Size = New System.Drawing.Size(186, 21)
        Me.cargoRepresentanteTextBox.TabIndex = 105
        '
        'cpfRepresentanteTextBox
        '
        Me.cpfRepresentanteTextBox.Location = New System.Drawing.Point(60, 26)
        Me.cpfRepresentanteTextBox.Name = "cpfRepresentanteTextBox"
        Me.cpfRepresentanteTextBox.ReadOnly = True
        Me.cpfRepresentanteTextBox.Size = New System.Drawing.Size(75, 21)
        Me.cpfRepresentanteTextBox.TabIndex = 104
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(623, 55)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 15)
        Me.Label17.TabIndex = 103
        Me.Label17.Text = "Telefone:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(421, 182)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 13)
        Me.Label18.TabIndex = 102
        Me.Label18.Text = "CEP:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(270, 82)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 15)
        Me.Label19.TabIndex = 101
        Me.Label19.Text = "Email:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(270, 28)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 15)
        Me.Label20.TabIndex = 100
        Me.Label20.Text = "Nome:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(21, 180)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 15)
        Me.Label21.TabIndex = 99
        Me.Label21.Text = "Bairro:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(21, 153)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 15)
        Me.Label22.TabIndex = 98
        Me.Label22.Text = "Endereço:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 106)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(178, 13)
        Me.Label23.TabIndex = 97
        Me.Label23.Text = "Endereço da Unidade Gestora"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(21, 82)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(144, 15)
        Me.Label24.TabIndex = 96
        Me.Label24.Text = "Data de inicío da Gestão:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(21, 55)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 15)
        Me.Label25.TabIndex = 95
        Me.Label25.Text = "Cargo:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(270, 55)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(139, 15)
        Me.Label26.TabIndex = 94
        Me.Label26.Text = "Complemento do cargo:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(21, 28)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(33, 15)
        Me.Label27.TabIndex = 93
        Me.Label27.Text = "CPF:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(4, 3)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(338, 15)
        Me.Label28.TabIndex = 92
        Me.Label28.Text = "Dados do Representante Legal da Unidade Gestora"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cepPrefeituraTextBox)
        Me.Panel1.Controls.Add(Me.telefonePrefeituraTextBox)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.complementoPrefeituraTextBox)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.telefoneEnteTextBox)
        Me.Panel1.Controls.Add(Me.bairroPrefeituraTextBox)
        Me.Panel1.Controls.Add(Me.enderecoPrefeituraTextBox)
        Me.Panel1.Controls.Add(Me.emailEnteTextBox)
        Me.Panel1.Controls.Add(Me.complementoCargoEnteTextBox)
        Me.Panel1.Controls.Add(Me.nomeEnteTextBox)
        Me.Panel1.Controls.Add(Me.dataInicioEnteTextBox)
        Me.Panel1.Controls.Add(Me.cargoEnteTextBox)
        Me.Panel1.Controls.Add(Me.cpfEnteTextBox)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(10, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(775, 193)
        Me.Panel1.TabIndex = 0
        '
        'cepPrefeituraTextBox
        '
        Me.cepPrefeituraTextBox.Location = New System.Drawing.Point(457, 165)
        Me.cepPrefeituraTextBox.Name = "cepPrefeituraTextBox"
        Me.cepPrefeituraTextBox.ReadOnly = True
        Me.cepPrefeituraTextBox.Size = New System.Drawing.Size(160, 21)
        Me.cepPrefeituraTextBox.TabIndex = 117
        '
        'telefonePrefeituraTextBox
        '
        Me.telefonePrefeituraTextBox.Location = New System.Drawing.Point(687, 165)
        Me.telefonePrefeituraTextBox.Name = "telefonePrefeituraTextBox"
        Me.telefonePrefeituraTextBox.ReadOnly = True
        Me.telefonePrefeituraTextBox.Size = New System.Drawing.Size(76, 21)
        Me.telefonePrefeituraTextBox.TabIndex = 116
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(623, 167)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 15)
        Me.Label14.TabIndex = 115
        Me.Label14.Text = "Telefone:"
        '
        'complementoPrefeituraTextBox
        '
        Me.complementoPrefeituraTextBox.Location = New System.Drawing.Point(471, 139)
        Me.complementoPrefeituraTextBox.Name = "complementoPrefeituraTextBox"
        Me.complementoPrefeituraTextBox.ReadOnly = True
        Me.complementoPrefeituraTextBox.Size = New System.Drawing.Size(292, 21)
        Me.complementoPrefeituraTextBox.TabIndex = 114
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(377, 141)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 15)
        Me.Label13.TabIndex = 113
        Me.Label13.Text = "Complemento:"
        '
        'telefoneEnteTextBox
        '
        Me.telefoneEnteTextBox.Location = New System.Drawing.Point(687, 69)
        Me.telefoneEnteTextBox.Name = "telefoneEnteTextBox"
        Me.telefoneEnteTextBox.ReadOnly = True
        Me.telefoneEnteTextBox.Size = New System.Drawing.Size(76, 21)
        Me.telefoneEnteTextBox.TabIndex = 112
        '
        'bairroPrefeituraTextBox
        '
        Me.bairroPrefeituraTextBox.Location = New System.Drawing.Point(70, 165)
        Me.bairroPrefeituraTextBox.Name = "bairroPrefeituraTextBox"
        Me.bairroPrefeituraTextBox.ReadOnly = True
        Me.bairroPrefeituraTextBox.Size = New System.Drawing.Size(345, 21)
        Me.bairroPrefeituraTextBox.TabIndex = 111
        '
        'enderecoPrefeituraTextBox
        '
        Me.enderecoPrefeituraTextBox.Location = New System.Drawing.Point(90, 139)
        Me.enderecoPrefeituraTextBox.Name = "enderecoPrefeituraTextBox"
        Me.enderecoPrefeituraTextBox.ReadOnly = True
        Me.enderecoPrefeituraTextBox.Size = New System.Drawing.Size(281, 21)
        Me.enderecoPrefeituraTextBox.TabIndex = 110
        '
        'emailEnteTextBox
        '
        Me.emailEnteTextBox.Location = New System.Drawing.Point(318, 97)
        Me.emailEnteTextBox.Name = "emailEnteTextBox"
        Me.emailEnteTextBox.ReadOnly = True
        Me.emailEnteTextBox.Size = New System.Drawing.Size(445, 21)
        Me.emailEnteTextBox.TabIndex = 109
        '
        'complementoCargoEnteTextBox
        '
        Me.complementoCargoEnteTextBox.Location = New System.Drawing.Point(412, 71)
        Me.complementoCargoEnteTextBox.Name = "complementoCargoEnteTextBox"
        Me.complementoCargoEnteTextBox.ReadOnly = True
        Me.complementoCargoEnteTextBox.Size = New System.Drawing.Size(204, 21)
        Me.complementoCargoEnteTextBox.TabIndex = 108
        '
        'nomeEnteTextBox
        '
        Me.nomeEnteTextBox.Location = New System.Drawing.Point(320, 43)
        Me.nomeEnteTextBox.Name = "nomeEnteTextBox"
        Me.nomeEnteTextBox.ReadOnly = True
        Me.nomeEnteTextBox.Size = New System.Drawing.Size(443, 21)
        Me.nomeEnteTextBox.TabIndex = 107
        '
        'dataInicioEnteTextBox
        '
        Me.dataInicioEnteTextBox.Location = New System.Drawing.Point(171, 95)
        Me.dataInicioEnteTextBox.Name = "dataInicioEnteTextBox"
        Me.dataInicioEnteTextBox.ReadOnly = True
        Me.dataInicioEnteTextBox.Size = New System.Drawing.Size(85, 21)
        Me.dataInicioEnteTextBox.TabIndex = 106
        '
        'cargoEnteTextBox
        '
        Me.cargoEnteTextBox.Location = New System.Drawing.Point(70, 69)
        Me.cargoEnteTextBox.Name = "cargoEnteTextBox"
        Me.cargoEnteTextBox.ReadOnly = True
        Me.cargoEnteTextBox.Size = New System.Drawing.Size(186, 21)
        Me.cargoEnteTextBox.TabIndex = 105
        '
        'cpfEnteTextBox
        '
        Me.cpfEnteTextBox.Location = New System.Drawing.Point(60, 43)
        Me.cpfEnteTextBox.Name = "cpfEnteTextBox"
        Me.cpfEnteTextBox.ReadOnly = True
        Me.cpfEnteTextBox.Size = New System.Drawing.Size(75, 21)
        Me.cpfEnteTextBox.TabIndex = 104
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(623, 71)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 15)
        Me.Label12.TabIndex = 103
        Me.Label12.Text = "Telefone:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(421, 169)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 13)
        Me.Label11.TabIndex = 102
        Me.Label11.Text = "CEP:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(270, 99)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 15)
        Me.Label10.TabIndex = 101
        Me.Label10.Text = "Email:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(270, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 15)
        Me.Label9.TabIndex = 100
        Me.Label9.Text = "Nome:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(21, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 15)
        Me.Label7.TabIndex = 99
        Me.Label7.Text = "Bairro:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(21, 141)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 15)
        Me.Label8.TabIndex = 98
        Me.Label8.Text = "Endereço:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 119)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(142, 13)
        Me.Label6.TabIndex = 97
        Me.Label6.Text = "Endereço da Prefeitura:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 15)
        Me.Label5.TabIndex = 96
        Me.Label5.Text = "Data de inicío da Gestão:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 15)
        Me.Label4.TabIndex = 95
        Me.Label4.Text = "Cargo:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(270, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 15)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "Complemento do cargo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 15)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "CPF:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(259, 15)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Dados do Representante Legal do Ente"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkGreen
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.anexo13Label)
        Me.Panel2.Location = New System.Drawing.Point(0, -1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(774, 20)
        Me.Panel2.TabIndex = 91
        '
        'anexo13Label
        '
        Me.anexo13Label.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.anexo13Label.AutoSize = True
        Me.anexo13Label.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anexo13Label.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.anexo13Label.Location = New System.Drawing.Point(193, 0)
        Me.anexo13Label.Name = "anexo13Label"
        Me.anexo13Label.Size = New System.Drawing.Size(384, 18)
        Me.anexo13Label.TabIndex = 91
        Me.anexo13Label.Text = "Informações Adicionais - Avaliação Atuarial Anual "
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.consultarButton, Me.exportarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(825, 25)
        Me.botoesToolStrip.TabIndex = 15
        '
        'consultarButton
        '
        Me.consultarButton.Image = My.Resources.Resources.pesquisarButton
        Me.consultarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.consultarButton.Name = "consultarButton"
        Me.consultarButton.Size = New System.Drawing.Size(78, 22)
        Me.consultarButton.Text = "&Consultar"
        '
        'exportarButton
        '
        Me.exportarButton.Enabled = False
        Me.exportarButton.Image = My.Resources.Resources.excel1
        Me.exportarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.exportarButton.Name = "exportarButton"
        Me.exportarButton.Size = New System.Drawing.Size(115, 22)
        Me.exportarButton.Text = "&Exportar Planilha"
        '
        'colDataNascimentoDependenteD3
        '
        Me.colDataNascimentoDependenteD3.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD3.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD3.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD3.Caption = "<b>DATA DE NASCIMENTO DO DEPENDENTE</b><br>dd/mm/aaaa"
        Me.colDataNascimentoDependenteD3.FieldName = "DataNascimentoDependenteD3"
        Me.colDataNascimentoDependenteD3.Name = "colDataNascimentoDependenteD3"
        Me.colDataNascimentoDependenteD3.Visible = True
        Me.colDataNascimentoDependenteD3.VisibleIndex = 34
        Me.colDataNascimentoDependenteD3.Width = 157
        '
        'colCondicaoDependenteD3
        '
        Me.colCondicaoDependenteD3.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoDependenteD3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoDependenteD3.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoDependenteD3.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoDependenteD3.Caption = "<b>CONDIÇÃO DO DEPENDENTE</b><br>1 - Válido<br>2 - Inválido"
        Me.colCondicaoDependenteD3.FieldName = "CondicaoDependenteD3"
        Me.colCondicaoDependenteD3.Name = "colCondicaoDependenteD3"
        Me.colCondicaoDependenteD3.Visible = True
        Me.colCondicaoDependenteD3.VisibleIndex = 35
        Me.colCondicaoDependenteD3.Width = 151
        '
        'colDataNascimentoDependenteD3A
        '
        Me.colDataNascimentoDependenteD3A.AppearanceHeader.Options.UseTextOptions = True
        Me.colDataNascimentoDependenteD3A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDataNascimentoDependenteD3A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colDataNascimentoDependenteD3A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colDataNascimentoDependenteD3A.Caption = "<b>DATA DE NASCIMENTO DO DEPENDENTE DO APOSENTADO</b><br>dd/mm/aaaa"
        Me.colDataNascimentoDependenteD3A.FieldName = "DataNascimentoDependenteD3"
        Me.colDataNascimentoDependenteD3A.Name = "colDataNascimentoDependenteD3A"
        Me.colDataNascimentoDependenteD3A.Visible = True
        Me.colDataNascimentoDependenteD3A.VisibleIndex = 29
        Me.colDataNascimentoDependenteD3A.Width = 191
        '
        'colCondicaoDependenteD3A
        '
        Me.colCondicaoDependenteD3A.AppearanceHeader.Options.UseTextOptions = True
        Me.colCondicaoDependenteD3A.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colCondicaoDependenteD3A.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.colCondicaoDependenteD3A.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.colCondicaoDependenteD3A.Caption = "<b>CONDIÇÃO DO DEPENDENTE</b><br>1 - Válido<br>2 - Inválido "
        Me.colCondicaoDependenteD3A.FieldName = "CondicaoDependenteD3"
        Me.colCondicaoDependenteD3A.Name = "colCondicaoDependenteD3A"
        Me.colCondicaoDependenteD3A.Visible = True
        Me.colCondicaoDependenteD3A.VisibleIndex = 30
        Me.colCondicaoDependenteD3A.Width = 119
        '
        'AtuarialForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 531)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AtuarialForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gerador Atuarial - SPREV/MF [AtuarialForm]"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        CType(Me.atuarialProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.ativosGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AtuarialAtivosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ativosGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.aposentadosGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AtuarialAposentadosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.aposentadosGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.pensionistasGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AtuarialPensionistaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pensionistasGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

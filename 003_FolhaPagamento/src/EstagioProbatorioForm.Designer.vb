Partial Class EstagioProbatorioForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EstagioProbatorioForm))
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirAvaliacaoButton = New System.Windows.Forms.ToolStripButton()
        Me.comprovanteButton = New System.Windows.Forms.ToolStripButton()
        Me.buscaFuncionariosButton = New System.Windows.Forms.ToolStripButton()
        Me.aplicaProgressaoButton = New System.Windows.Forms.ToolStripButton()
        Me.limparConsultaButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.tabEstagioProbatorio = New System.Windows.Forms.TabControl()
        Me.tabEmissao = New System.Windows.Forms.TabPage()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.RelatorioProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.mesTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.descricaoLocalTrabalhoTextBox = New System.Windows.Forms.TextBox()
        Me.codigoLocalTrabalhoTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.descricaoRHControleTextBox = New System.Windows.Forms.TextBox()
        Me.codigoRHControleTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.codigoFuncionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.codigoFuncionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.modeloComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.descricaoVinculoTextBox = New System.Windows.Forms.TextBox()
        Me.codigoVinculoTextBox = New System.Windows.Forms.TextBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.tabResultado = New System.Windows.Forms.TabPage()
        Me.panelResultadoAvaliacao = New System.Windows.Forms.Panel()
        Me.estagioGridControl = New DevExpress.XtraGrid.GridControl()
        Me.EstagioProbatorioBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.estagioGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colSeq = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataInicial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataFinal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPontos = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAcumulado = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPromovido = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConceito = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQtdExc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQtdBom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQtdReg = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQtdIns = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDigito = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colObservacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataProgressao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.descricaoFuncionarioTextBox = New System.Windows.Forms.TextBox()
        Me.codigoFuncionarioTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.admissaoTextBox = New System.Windows.Forms.TextBox()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.conceitoTextBox = New System.Windows.Forms.TextBox()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.qtdInsTextBox = New System.Windows.Forms.TextBox()
        Me.qtdRegTextBox = New System.Windows.Forms.TextBox()
        Me.qtdBomTextBox = New System.Windows.Forms.TextBox()
        Me.qtdExcTextBox = New System.Windows.Forms.TextBox()
        Me.acumuladosTextBox = New System.Windows.Forms.TextBox()
        Me.pontosTextBox = New System.Windows.Forms.TextBox()
        Me.promovidoComboBox = New System.Windows.Forms.ComboBox()
        Me.tipoAvaliacaoComboBox = New System.Windows.Forms.ComboBox()
        Me.dataFinalTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicialTextBox = New System.Windows.Forms.TextBox()
        Me.seqTextBox = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabProgressao = New System.Windows.Forms.TabPage()
        Me.PanelProgressao = New System.Windows.Forms.Panel()
        Me.marcaCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.mesProgressaoTextBox = New System.Windows.Forms.TextBox()
        Me.anoProgressaoTextBox = New System.Windows.Forms.TextBox()
        Me.dataTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.arquivoProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.codigoFuncaoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFuncaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.funcionarioGridControl = New DevExpress.XtraGrid.GridControl()
        Me.FuncionarioBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.funcionarioGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCodigo1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFaixaSalarial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSalario = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProximoSalario = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProximaFaixaSalarial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.botoesToolStrip.SuspendLayout()
        Me.tabEstagioProbatorio.SuspendLayout()
        Me.tabEmissao.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.RelatorioProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabResultado.SuspendLayout()
        Me.panelResultadoAvaliacao.SuspendLayout()
        CType(Me.estagioGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EstagioProbatorioBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.estagioGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabProgressao.SuspendLayout()
        Me.PanelProgressao.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.arquivoProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        CType(Me.funcionarioGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FuncionarioBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.funcionarioGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator1, Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirAvaliacaoButton, Me.comprovanteButton, Me.buscaFuncionariosButton, Me.aplicaProgressaoButton, Me.limparConsultaButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(661, 25)
        Me.botoesToolStrip.TabIndex = 17
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        Me.novoButton.Visible = False
        '
        'alterarButton
        '
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        Me.alterarButton.Visible = False
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        Me.salvarButton.Visible = False
        '
        'excluirButton
        '
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        Me.excluirButton.Visible = False
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        Me.cancelarButton.Visible = False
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
        Me.ultimoButton.Visible = False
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
        Me.proximoButton.Visible = False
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
        Me.anteriorButton.Visible = False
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
        Me.primeiroButton.Visible = False
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        Me.pesquisarButton.Visible = False
        '
        'imprimirAvaliacaoButton
        '
        Me.imprimirAvaliacaoButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirAvaliacaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirAvaliacaoButton.Name = "imprimirAvaliacaoButton"
        Me.imprimirAvaliacaoButton.Size = New System.Drawing.Size(114, 22)
        Me.imprimirAvaliacaoButton.Text = "&Imprimir Avaliação"
        '
        'comprovanteButton
        '
        Me.comprovanteButton.Image = My.Resources.Resources.selecaoButton
        Me.comprovanteButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.comprovanteButton.Name = "comprovanteButton"
        Me.comprovanteButton.Size = New System.Drawing.Size(148, 22)
        Me.comprovanteButton.Text = "&Comprovante de Entrega"
        '
        'buscaFuncionariosButton
        '
        Me.buscaFuncionariosButton.Image = My.Resources.Resources.pesquisarButton
        Me.buscaFuncionariosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buscaFuncionariosButton.Name = "buscaFuncionariosButton"
        Me.buscaFuncionariosButton.Size = New System.Drawing.Size(122, 22)
        Me.buscaFuncionariosButton.Text = "&Buscar Funcionários"
        Me.buscaFuncionariosButton.Visible = False
        '
        'aplicaProgressaoButton
        '
        Me.aplicaProgressaoButton.Enabled = False
        Me.aplicaProgressaoButton.Image = CType(resources.GetObject("aplicaProgressaoButton.Image"), System.Drawing.Image)
        Me.aplicaProgressaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.aplicaProgressaoButton.Name = "aplicaProgressaoButton"
        Me.aplicaProgressaoButton.Size = New System.Drawing.Size(116, 22)
        Me.aplicaProgressaoButton.Text = "&Aplicar Progressão"
        Me.aplicaProgressaoButton.Visible = False
        '
        'limparConsultaButton
        '
        Me.limparConsultaButton.Enabled = False
        Me.limparConsultaButton.Image = CType(resources.GetObject("limparConsultaButton.Image"), System.Drawing.Image)
        Me.limparConsultaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.limparConsultaButton.Name = "limparConsultaButton"
        Me.limparConsultaButton.Size = New System.Drawing.Size(103, 22)
        Me.limparConsultaButton.Text = "&Limpar Consulta"
        Me.limparConsultaButton.Visible = False
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.imprimirButton.Visible = False
        '
        'tabEstagioProbatorio
        '
        Me.tabEstagioProbatorio.Controls.Add(Me.tabEmissao)
        Me.tabEstagioProbatorio.Controls.Add(Me.tabResultado)
        Me.tabEstagioProbatorio.Controls.Add(Me.TabProgressao)
        Me.tabEstagioProbatorio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabEstagioProbatorio.Location = New System.Drawing.Point(12, 37)
        Me.tabEstagioProbatorio.Name = "tabEstagioProbatorio"
        Me.tabEstagioProbatorio.SelectedIndex = 0
        Me.tabEstagioProbatorio.Size = New System.Drawing.Size(640, 401)
        Me.tabEstagioProbatorio.TabIndex = 18
        '
        'tabEmissao
        '
        Me.tabEmissao.BackColor = System.Drawing.SystemColors.Control
        Me.tabEmissao.Controls.Add(Me.principalPanel)
        Me.tabEmissao.Location = New System.Drawing.Point(4, 22)
        Me.tabEmissao.Name = "tabEmissao"
        Me.tabEmissao.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEmissao.Size = New System.Drawing.Size(632, 375)
        Me.tabEmissao.TabIndex = 0
        Me.tabEmissao.Text = "Emissão da Ficha para Avaliação"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.RelatorioProgressBar)
        Me.principalPanel.Controls.Add(Me.GroupBox6)
        Me.principalPanel.Controls.Add(Me.GroupBox13)
        Me.principalPanel.Controls.Add(Me.GroupBox12)
        Me.principalPanel.Controls.Add(Me.GroupBox7)
        Me.principalPanel.Controls.Add(Me.GroupBox5)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Location = New System.Drawing.Point(6, 6)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(620, 362)
        Me.principalPanel.TabIndex = 13
        '
        'RelatorioProgressBar
        '
        Me.RelatorioProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RelatorioProgressBar.Location = New System.Drawing.Point(-1, 348)
        Me.RelatorioProgressBar.Name = "RelatorioProgressBar"
        Me.RelatorioProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
        Me.RelatorioProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RelatorioProgressBar.Size = New System.Drawing.Size(620, 12)
        Me.RelatorioProgressBar.TabIndex = 82
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.mesTextBox)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Location = New System.Drawing.Point(402, 5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(207, 50)
        Me.GroupBox6.TabIndex = 26
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Parâmetros de Consulta"
        '
        'mesTextBox
        '
        Me.mesTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesTextBox.Location = New System.Drawing.Point(170, 19)
        Me.mesTextBox.MaxLength = 2
        Me.mesTextBox.Name = "mesTextBox"
        Me.mesTextBox.Size = New System.Drawing.Size(29, 21)
        Me.mesTextBox.TabIndex = 17
        Me.mesTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(157, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Funcionários Admitidos no mês:"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.descricaoLocalTrabalhoTextBox)
        Me.GroupBox13.Controls.Add(Me.codigoLocalTrabalhoTextBox)
        Me.GroupBox13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(5, 297)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(604, 50)
        Me.GroupBox13.TabIndex = 36
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Local Trabalho"
        '
        'descricaoLocalTrabalhoTextBox
        '
        Me.descricaoLocalTrabalhoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoLocalTrabalhoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoLocalTrabalhoTextBox.Location = New System.Drawing.Point(74, 17)
        Me.descricaoLocalTrabalhoTextBox.Name = "descricaoLocalTrabalhoTextBox"
        Me.descricaoLocalTrabalhoTextBox.ReadOnly = True
        Me.descricaoLocalTrabalhoTextBox.Size = New System.Drawing.Size(521, 21)
        Me.descricaoLocalTrabalhoTextBox.TabIndex = 0
        '
        'codigoLocalTrabalhoTextBox
        '
        Me.codigoLocalTrabalhoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoLocalTrabalhoTextBox.Location = New System.Drawing.Point(10, 17)
        Me.codigoLocalTrabalhoTextBox.MaxLength = 3
        Me.codigoLocalTrabalhoTextBox.Name = "codigoLocalTrabalhoTextBox"
        Me.codigoLocalTrabalhoTextBox.Size = New System.Drawing.Size(61, 21)
        Me.codigoLocalTrabalhoTextBox.TabIndex = 10
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.descricaoRHControleTextBox)
        Me.GroupBox12.Controls.Add(Me.codigoRHControleTextBox)
        Me.GroupBox12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(5, 243)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(604, 48)
        Me.GroupBox12.TabIndex = 35
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "RH Controle"
        '
        'descricaoRHControleTextBox
        '
        Me.descricaoRHControleTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoRHControleTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoRHControleTextBox.Location = New System.Drawing.Point(74, 17)
        Me.descricaoRHControleTextBox.Name = "descricaoRHControleTextBox"
        Me.descricaoRHControleTextBox.ReadOnly = True
        Me.descricaoRHControleTextBox.Size = New System.Drawing.Size(521, 21)
        Me.descricaoRHControleTextBox.TabIndex = 0
        '
        'codigoRHControleTextBox
        '
        Me.codigoRHControleTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoRHControleTextBox.Location = New System.Drawing.Point(10, 17)
        Me.codigoRHControleTextBox.MaxLength = 3
        Me.codigoRHControleTextBox.Name = "codigoRHControleTextBox"
        Me.codigoRHControleTextBox.Size = New System.Drawing.Size(61, 21)
        Me.codigoRHControleTextBox.TabIndex = 10
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.codigoFuncionarioInicialTextBox)
        Me.GroupBox7.Controls.Add(Me.descricaoFinalTextBox)
        Me.GroupBox7.Controls.Add(Me.codigoFuncionarioFinalTextBox)
        Me.GroupBox7.Controls.Add(Me.descricaoInicialTextBox)
        Me.GroupBox7.Controls.Add(Me.label1)
        Me.GroupBox7.Controls.Add(Me.label2)
        Me.GroupBox7.Location = New System.Drawing.Point(7, 61)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(602, 111)
        Me.GroupBox7.TabIndex = 27
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Funcionário"
        '
        'codigoFuncionarioInicialTextBox
        '
        Me.codigoFuncionarioInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoFuncionarioInicialTextBox.Location = New System.Drawing.Point(8, 34)
        Me.codigoFuncionarioInicialTextBox.MaxLength = 8
        Me.codigoFuncionarioInicialTextBox.Name = "codigoFuncionarioInicialTextBox"
        Me.codigoFuncionarioInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.codigoFuncionarioInicialTextBox.TabIndex = 14
        '
        'descricaoFinalTextBox
        '
        Me.descricaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFinalTextBox.Location = New System.Drawing.Point(72, 77)
        Me.descricaoFinalTextBox.MaxLength = 255
        Me.descricaoFinalTextBox.Name = "descricaoFinalTextBox"
        Me.descricaoFinalTextBox.ReadOnly = True
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(521, 21)
        Me.descricaoFinalTextBox.TabIndex = 2
        '
        'codigoFuncionarioFinalTextBox
        '
        Me.codigoFuncionarioFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoFuncionarioFinalTextBox.Location = New System.Drawing.Point(8, 77)
        Me.codigoFuncionarioFinalTextBox.MaxLength = 8
        Me.codigoFuncionarioFinalTextBox.Name = "codigoFuncionarioFinalTextBox"
        Me.codigoFuncionarioFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.codigoFuncionarioFinalTextBox.TabIndex = 15
        '
        'descricaoInicialTextBox
        '
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(72, 34)
        Me.descricaoInicialTextBox.MaxLength = 255
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(521, 21)
        Me.descricaoInicialTextBox.TabIndex = 1
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(5, 17)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(34, 13)
        Me.label1.TabIndex = 4
        Me.label1.Text = "Inicial"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(5, 60)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(29, 13)
        Me.label2.TabIndex = 8
        Me.label2.Text = "Final"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.modeloComboBox)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(389, 50)
        Me.GroupBox5.TabIndex = 25
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Modelo de Relatório"
        '
        'modeloComboBox
        '
        Me.modeloComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.modeloComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.modeloComboBox.FormattingEnabled = True
        Me.modeloComboBox.Items.AddRange(New Object() {"Mod 01 - Formulário de Avaliação de Desempenho", "Mod 02 - Formulário de Avaliação Parcial Estágio Probatório", "Mod 03 - Formulário de Avaliação Final Estágio Probatório", "Mod 04 - Relação para Conferência Avaliação de Desempenho", "Mod 05 - Relação para Conferência Avaliação Parcial Estágio Probatório", "Mod 06 - Relação para Conferência Avaliação Final Estágio Probatório "})
        Me.modeloComboBox.Location = New System.Drawing.Point(8, 19)
        Me.modeloComboBox.Name = "modeloComboBox"
        Me.modeloComboBox.Size = New System.Drawing.Size(372, 21)
        Me.modeloComboBox.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.descricaoVinculoTextBox)
        Me.GroupBox1.Controls.Add(Me.codigoVinculoTextBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 178)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(602, 59)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vínculo"
        '
        'descricaoVinculoTextBox
        '
        Me.descricaoVinculoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoVinculoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoVinculoTextBox.Location = New System.Drawing.Point(72, 17)
        Me.descricaoVinculoTextBox.Multiline = True
        Me.descricaoVinculoTextBox.Name = "descricaoVinculoTextBox"
        Me.descricaoVinculoTextBox.ReadOnly = True
        Me.descricaoVinculoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.descricaoVinculoTextBox.Size = New System.Drawing.Size(521, 34)
        Me.descricaoVinculoTextBox.TabIndex = 0
        '
        'codigoVinculoTextBox
        '
        Me.codigoVinculoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoVinculoTextBox.Location = New System.Drawing.Point(8, 17)
        Me.codigoVinculoTextBox.MaxLength = 3
        Me.codigoVinculoTextBox.Name = "codigoVinculoTextBox"
        Me.codigoVinculoTextBox.Size = New System.Drawing.Size(61, 21)
        Me.codigoVinculoTextBox.TabIndex = 10
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(618, 360)
        Me.ShapeContainer1.TabIndex = 83
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(4, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.Size = New System.Drawing.Size(613, 354)
        '
        'tabResultado
        '
        Me.tabResultado.BackColor = System.Drawing.SystemColors.Control
        Me.tabResultado.Controls.Add(Me.panelResultadoAvaliacao)
        Me.tabResultado.Location = New System.Drawing.Point(4, 22)
        Me.tabResultado.Name = "tabResultado"
        Me.tabResultado.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResultado.Size = New System.Drawing.Size(632, 375)
        Me.tabResultado.TabIndex = 1
        Me.tabResultado.Text = "Resultado da Avaliação"
        '
        'panelResultadoAvaliacao
        '
        Me.panelResultadoAvaliacao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelResultadoAvaliacao.Controls.Add(Me.estagioGridControl)
        Me.panelResultadoAvaliacao.Controls.Add(Me.GroupBox8)
        Me.panelResultadoAvaliacao.Controls.Add(Me.GroupBox9)
        Me.panelResultadoAvaliacao.Controls.Add(Me.ShapeContainer2)
        Me.panelResultadoAvaliacao.Controls.Add(Me.GroupBox2)
        Me.panelResultadoAvaliacao.Location = New System.Drawing.Point(6, 6)
        Me.panelResultadoAvaliacao.Name = "panelResultadoAvaliacao"
        Me.panelResultadoAvaliacao.Size = New System.Drawing.Size(620, 362)
        Me.panelResultadoAvaliacao.TabIndex = 0
        '
        'estagioGridControl
        '
        Me.estagioGridControl.DataSource = Me.EstagioProbatorioBindingSource
        Me.estagioGridControl.Location = New System.Drawing.Point(8, 229)
        Me.estagioGridControl.MainView = Me.estagioGridView
        Me.estagioGridControl.Name = "estagioGridControl"
        Me.estagioGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.estagioGridControl.Size = New System.Drawing.Size(601, 124)
        Me.estagioGridControl.TabIndex = 78
        Me.estagioGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.estagioGridView})
        '
        'EstagioProbatorioBindingSource
        '
        Me.EstagioProbatorioBindingSource.DataSource = GetType(Business.EstagioProbatorio)
        '
        'estagioGridView
        '
        Me.estagioGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSeq, Me.colDescricao, Me.colDataInicial, Me.colDataFinal, Me.colPontos, Me.colAcumulado, Me.colPromovido, Me.colConceito, Me.colQtdExc, Me.colQtdBom, Me.colQtdReg, Me.colQtdIns, Me.colCodigo, Me.colDigito, Me.colTipo, Me.colObservacao, Me.colDataProgressao})
        Me.estagioGridView.GridControl = Me.estagioGridControl
        Me.estagioGridView.Name = "estagioGridView"
        Me.estagioGridView.OptionsCustomization.AllowColumnMoving = False
        Me.estagioGridView.OptionsCustomization.AllowColumnResizing = False
        Me.estagioGridView.OptionsCustomization.AllowFilter = False
        Me.estagioGridView.OptionsCustomization.AllowGroup = False
        Me.estagioGridView.OptionsCustomization.AllowSort = False
        Me.estagioGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.estagioGridView.OptionsView.ShowGroupPanel = False
        Me.estagioGridView.OptionsView.ShowIndicator = False
        '
        'colSeq
        '
        Me.colSeq.FieldName = "Seq"
        Me.colSeq.Name = "colSeq"
        Me.colSeq.OptionsColumn.AllowEdit = False
        Me.colSeq.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSeq.OptionsColumn.AllowIncrementalSearch = False
        Me.colSeq.OptionsColumn.AllowMove = False
        Me.colSeq.OptionsColumn.AllowShowHide = False
        Me.colSeq.OptionsColumn.AllowSize = False
        Me.colSeq.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSeq.OptionsColumn.FixedWidth = True
        Me.colSeq.OptionsColumn.ReadOnly = True
        Me.colSeq.OptionsFilter.AllowAutoFilter = False
        Me.colSeq.OptionsFilter.AllowFilter = False
        Me.colSeq.Visible = True
        Me.colSeq.VisibleIndex = 0
        Me.colSeq.Width = 42
        '
        'colDescricao
        '
        Me.colDescricao.Caption = "Tipo Avaliação"
        Me.colDescricao.FieldName = "Descricao"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.OptionsColumn.AllowEdit = False
        Me.colDescricao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricao.OptionsColumn.AllowIncrementalSearch = False
        Me.colDescricao.OptionsColumn.AllowMove = False
        Me.colDescricao.OptionsColumn.AllowShowHide = False
        Me.colDescricao.OptionsColumn.AllowSize = False
        Me.colDescricao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDescricao.OptionsColumn.FixedWidth = True
        Me.colDescricao.OptionsColumn.ReadOnly = True
        Me.colDescricao.OptionsFilter.AllowAutoFilter = False
        Me.colDescricao.OptionsFilter.AllowFilter = False
        Me.colDescricao.Visible = True
        Me.colDescricao.VisibleIndex = 1
        Me.colDescricao.Width = 108
        '
        'colDataInicial
        '
        Me.colDataInicial.FieldName = "DataInicial"
        Me.colDataInicial.Name = "colDataInicial"
        Me.colDataInicial.OptionsColumn.AllowEdit = False
        Me.colDataInicial.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataInicial.OptionsColumn.AllowIncrementalSearch = False
        Me.colDataInicial.OptionsColumn.AllowMove = False
        Me.colDataInicial.OptionsColumn.AllowShowHide = False
        Me.colDataInicial.OptionsColumn.AllowSize = False
        Me.colDataInicial.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataInicial.OptionsColumn.FixedWidth = True
        Me.colDataInicial.OptionsColumn.ReadOnly = True
        Me.colDataInicial.OptionsFilter.AllowAutoFilter = False
        Me.colDataInicial.OptionsFilter.AllowFilter = False
        Me.colDataInicial.Visible = True
        Me.colDataInicial.VisibleIndex = 2
        Me.colDataInicial.Width = 76
        '
        'colDataFinal
        '
        Me.colDataFinal.FieldName = "DataFinal"
        Me.colDataFinal.Name = "colDataFinal"
        Me.colDataFinal.OptionsColumn.AllowEdit = False
        Me.colDataFinal.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataFinal.OptionsColumn.AllowIncrementalSearch = False
        Me.colDataFinal.OptionsColumn.AllowMove = False
        Me.colDataFinal.OptionsColumn.AllowShowHide = False
        Me.colDataFinal.OptionsColumn.AllowSize = False
        Me.colDataFinal.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataFinal.OptionsColumn.FixedWidth = True
        Me.colDataFinal.OptionsColumn.ReadOnly = True
        Me.colDataFinal.OptionsFilter.AllowAutoFilter = False
        Me.colDataFinal.OptionsFilter.AllowFilter = False
        Me.colDataFinal.Visible = True
        Me.colDataFinal.VisibleIndex = 3
        Me.colDataFinal.Width = 74
        '
        'colPontos
        '
        Me.colPontos.FieldName = "Pontos"
        Me.colPontos.Name = "colPontos"
        Me.colPontos.OptionsColumn.AllowEdit = False
        Me.colPontos.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPontos.OptionsColumn.AllowIncrementalSearch = False
        Me.colPontos.OptionsColumn.AllowMove = False
        Me.colPontos.OptionsColumn.AllowShowHide = False
        Me.colPontos.OptionsColumn.AllowSize = False
        Me.colPontos.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPontos.OptionsColumn.FixedWidth = True
        Me.colPontos.OptionsColumn.ReadOnly = True
        Me.colPontos.OptionsFilter.AllowAutoFilter = False
        Me.colPontos.OptionsFilter.AllowFilter = False
        Me.colPontos.Visible = True
        Me.colPontos.VisibleIndex = 4
        Me.colPontos.Width = 68
        '
        'colAcumulado
        '
        Me.colAcumulado.FieldName = "Acumulados"
        Me.colAcumulado.Name = "colAcumulado"
        Me.colAcumulado.OptionsColumn.AllowEdit = False
        Me.colAcumulado.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAcumulado.OptionsColumn.AllowIncrementalSearch = False
        Me.colAcumulado.OptionsColumn.AllowMove = False
        Me.colAcumulado.OptionsColumn.AllowShowHide = False
        Me.colAcumulado.OptionsColumn.AllowSize = False
        Me.colAcumulado.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colAcumulado.OptionsColumn.FixedWidth = True
        Me.colAcumulado.OptionsColumn.ReadOnly = True
        Me.colAcumulado.OptionsFilter.AllowAutoFilter = False
        Me.colAcumulado.OptionsFilter.AllowFilter = False
        Me.colAcumulado.Visible = True
        Me.colAcumulado.VisibleIndex = 5
        Me.colAcumulado.Width = 77
        '
        'colPromovido
        '
        Me.colPromovido.FieldName = "Promovido"
        Me.colPromovido.Name = "colPromovido"
        Me.colPromovido.OptionsColumn.AllowEdit = False
        Me.colPromovido.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPromovido.OptionsColumn.AllowIncrementalSearch = False
        Me.colPromovido.OptionsColumn.AllowMove = False
        Me.colPromovido.OptionsColumn.AllowShowHide = False
        Me.colPromovido.OptionsColumn.AllowSize = False
        Me.colPromovido.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colPromovido.OptionsColumn.FixedWidth = True
        Me.colPromovido.OptionsColumn.ReadOnly = True
        Me.colPromovido.OptionsFilter.AllowAutoFilter = False
        Me.colPromovido.OptionsFilter.AllowFilter = False
        Me.colPromovido.Visible = True
        Me.colPromovido.VisibleIndex = 6
        Me.colPromovido.Width = 94
        '
        'colConceito
        '
        Me.colConceito.FieldName = "Conceito"
        Me.colConceito.Name = "colConceito"
        Me.colConceito.OptionsColumn.AllowEdit = False
        Me.colConceito.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colConceito.OptionsColumn.AllowIncrementalSearch = False
        Me.colConceito.OptionsColumn.AllowMove = False
        Me.colConceito.OptionsColumn.AllowShowHide = False
        Me.colConceito.OptionsColumn.AllowSize = False
        Me.colConceito.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colConceito.OptionsColumn.FixedWidth = True
        Me.colConceito.OptionsColumn.ReadOnly = True
        Me.colConceito.OptionsFilter.AllowAutoFilter = False
        Me.colConceito.OptionsFilter.AllowFilter = False
        Me.colConceito.Visible = True
        Me.colConceito.VisibleIndex = 7
        Me.colConceito.Width = 91
        '
        'colQtdExc
        '
        Me.colQtdExc.FieldName = "QtdExc"
        Me.colQtdExc.Name = "colQtdExc"
        Me.colQtdExc.OptionsColumn.AllowEdit = False
        Me.colQtdExc.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQtdExc.OptionsColumn.AllowIncrementalSearch = False
        Me.colQtdExc.OptionsColumn.AllowMove = False
        Me.colQtdExc.OptionsColumn.AllowShowHide = False
        Me.colQtdExc.OptionsColumn.AllowSize = False
        Me.colQtdExc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQtdExc.OptionsColumn.FixedWidth = True
        Me.colQtdExc.OptionsColumn.ReadOnly = True
        Me.colQtdExc.OptionsFilter.AllowAutoFilter = False
        Me.colQtdExc.OptionsFilter.AllowFilter = False
        '
        'colQtdBom
        '
        Me.colQtdBom.FieldName = "QtdBom"
        Me.colQtdBom.Name = "colQtdBom"
        Me.colQtdBom.OptionsColumn.AllowEdit = False
        Me.colQtdBom.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQtdBom.OptionsColumn.AllowIncrementalSearch = False
        Me.colQtdBom.OptionsColumn.AllowMove = False
        Me.colQtdBom.OptionsColumn.AllowShowHide = False
        Me.colQtdBom.OptionsColumn.AllowSize = False
        Me.colQtdBom.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQtdBom.OptionsColumn.FixedWidth = True
        Me.colQtdBom.OptionsColumn.ReadOnly = True
        Me.colQtdBom.OptionsFilter.AllowAutoFilter = False
        Me.colQtdBom.OptionsFilter.AllowFilter = False
        '
        'colQtdReg
        '
        Me.colQtdReg.FieldName = "QtdReg"
        Me.colQtdReg.Name = "colQtdReg"
        Me.colQtdReg.OptionsColumn.AllowEdit = False
        Me.colQtdReg.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQtdReg.OptionsColumn.AllowIncrementalSearch = False
        Me.colQtdReg.OptionsColumn.AllowMove = False
        Me.colQtdReg.OptionsColumn.AllowShowHide = False
        Me.colQtdReg.OptionsColumn.AllowSize = False
        Me.colQtdReg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQtdReg.OptionsColumn.FixedWidth = True
        Me.colQtdReg.OptionsColumn.ReadOnly = True
        Me.colQtdReg.OptionsFilter.AllowAutoFilter = False
        Me.colQtdReg.OptionsFilter.AllowFilter = False
        '
        'colQtdIns
        '
        Me.colQtdIns.FieldName = "QtdIns"
        Me.colQtdIns.Name = "colQtdIns"
        Me.colQtdIns.OptionsColumn.AllowEdit = False
        Me.colQtdIns.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQtdIns.OptionsColumn.AllowIncrementalSearch = False
        Me.colQtdIns.OptionsColumn.AllowMove = False
        Me.colQtdIns.OptionsColumn.AllowShowHide = False
        Me.colQtdIns.OptionsColumn.AllowSize = False
        Me.colQtdIns.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colQtdIns.OptionsColumn.FixedWidth = True
        Me.colQtdIns.OptionsColumn.ReadOnly = True
        Me.colQtdIns.OptionsFilter.AllowAutoFilter = False
        Me.colQtdIns.OptionsFilter.AllowFilter = False
        '
        'colCodigo
        '
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.OptionsColumn.AllowEdit = False
        Me.colCodigo.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodigo.OptionsColumn.AllowIncrementalSearch = False
        Me.colCodigo.OptionsColumn.AllowMove = False
        Me.colCodigo.OptionsColumn.AllowShowHide = False
        Me.colCodigo.OptionsColumn.AllowSize = False
        Me.colCodigo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodigo.OptionsColumn.FixedWidth = True
        Me.colCodigo.OptionsColumn.ReadOnly = True
        Me.colCodigo.OptionsFilter.AllowAutoFilter = False
        Me.colCodigo.OptionsFilter.AllowFilter = False
        '
        'colDigito
        '
        Me.colDigito.FieldName = "Digito"
        Me.colDigito.Name = "colDigito"
        Me.colDigito.OptionsColumn.AllowEdit = False
        Me.colDigito.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDigito.OptionsColumn.AllowIncrementalSearch = False
        Me.colDigito.OptionsColumn.AllowMove = False
        Me.colDigito.OptionsColumn.AllowShowHide = False
        Me.colDigito.OptionsColumn.AllowSize = False
        Me.colDigito.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDigito.OptionsColumn.FixedWidth = True
        Me.colDigito.OptionsColumn.ReadOnly = True
        Me.colDigito.OptionsFilter.AllowAutoFilter = False
        Me.colDigito.OptionsFilter.AllowFilter = False
        '
        'colTipo
        '
        Me.colTipo.FieldName = "Tipo"
        Me.colTipo.Name = "colTipo"
        Me.colTipo.OptionsColumn.AllowEdit = False
        Me.colTipo.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipo.OptionsColumn.AllowIncrementalSearch = False
        Me.colTipo.OptionsColumn.AllowMove = False
        Me.colTipo.OptionsColumn.AllowShowHide = False
        Me.colTipo.OptionsColumn.AllowSize = False
        Me.colTipo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipo.OptionsColumn.FixedWidth = True
        Me.colTipo.OptionsColumn.ReadOnly = True
        Me.colTipo.OptionsFilter.AllowAutoFilter = False
        Me.colTipo.OptionsFilter.AllowFilter = False
        '
        'colObservacao
        '
        Me.colObservacao.FieldName = "Observacao"
        Me.colObservacao.Name = "colObservacao"
        Me.colObservacao.OptionsColumn.AllowEdit = False
        Me.colObservacao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colObservacao.OptionsColumn.AllowIncrementalSearch = False
        Me.colObservacao.OptionsColumn.AllowMove = False
        Me.colObservacao.OptionsColumn.AllowShowHide = False
        Me.colObservacao.OptionsColumn.AllowSize = False
        Me.colObservacao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colObservacao.OptionsColumn.FixedWidth = True
        Me.colObservacao.OptionsColumn.ReadOnly = True
        Me.colObservacao.OptionsFilter.AllowAutoFilter = False
        Me.colObservacao.OptionsFilter.AllowFilter = False
        '
        'colDataProgressao
        '
        Me.colDataProgressao.FieldName = "DataProgressao"
        Me.colDataProgressao.Name = "colDataProgressao"
        Me.colDataProgressao.OptionsColumn.AllowEdit = False
        Me.colDataProgressao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataProgressao.OptionsColumn.AllowIncrementalSearch = False
        Me.colDataProgressao.OptionsColumn.AllowMove = False
        Me.colDataProgressao.OptionsColumn.AllowShowHide = False
        Me.colDataProgressao.OptionsColumn.AllowSize = False
        Me.colDataProgressao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataProgressao.OptionsColumn.FixedWidth = True
        Me.colDataProgressao.OptionsColumn.ReadOnly = True
        Me.colDataProgressao.OptionsFilter.AllowAutoFilter = False
        Me.colDataProgressao.OptionsFilter.AllowFilter = False
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style16
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.PictureChecked = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureGrayed = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureUnchecked = My.Resources.Resources.excluirButton
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.descricaoFuncionarioTextBox)
        Me.GroupBox8.Controls.Add(Me.codigoFuncionarioTextBox)
        Me.GroupBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(508, 48)
        Me.GroupBox8.TabIndex = 74
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Funcionário*"
        '
        'descricaoFuncionarioTextBox
        '
        Me.descricaoFuncionarioTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncionarioTextBox.Location = New System.Drawing.Point(72, 17)
        Me.descricaoFuncionarioTextBox.Name = "descricaoFuncionarioTextBox"
        Me.descricaoFuncionarioTextBox.ReadOnly = True
        Me.descricaoFuncionarioTextBox.Size = New System.Drawing.Size(430, 21)
        Me.descricaoFuncionarioTextBox.TabIndex = 0
        '
        'codigoFuncionarioTextBox
        '
        Me.codigoFuncionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoFuncionarioTextBox.Location = New System.Drawing.Point(8, 17)
        Me.codigoFuncionarioTextBox.MaxLength = 6
        Me.codigoFuncionarioTextBox.Name = "codigoFuncionarioTextBox"
        Me.codigoFuncionarioTextBox.Size = New System.Drawing.Size(61, 21)
        Me.codigoFuncionarioTextBox.TabIndex = 10
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.admissaoTextBox)
        Me.GroupBox9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(522, 5)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(87, 48)
        Me.GroupBox9.TabIndex = 75
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Admissão"
        '
        'admissaoTextBox
        '
        Me.admissaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.admissaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.admissaoTextBox.Location = New System.Drawing.Point(8, 17)
        Me.admissaoTextBox.Name = "admissaoTextBox"
        Me.admissaoTextBox.ReadOnly = True
        Me.admissaoTextBox.Size = New System.Drawing.Size(70, 21)
        Me.admissaoTextBox.TabIndex = 10
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(618, 360)
        Me.ShapeContainer2.TabIndex = 79
        Me.ShapeContainer2.TabStop = False
        '
        'principalFrame2
        '
        Me.principalFrame2.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame2.Name = "principalFrame2"
        Me.principalFrame2.Size = New System.Drawing.Size(613, 355)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.conceitoTextBox)
        Me.GroupBox2.Controls.Add(Me.observacaoTextBox)
        Me.GroupBox2.Controls.Add(Me.qtdInsTextBox)
        Me.GroupBox2.Controls.Add(Me.qtdRegTextBox)
        Me.GroupBox2.Controls.Add(Me.qtdBomTextBox)
        Me.GroupBox2.Controls.Add(Me.qtdExcTextBox)
        Me.GroupBox2.Controls.Add(Me.acumuladosTextBox)
        Me.GroupBox2.Controls.Add(Me.pontosTextBox)
        Me.GroupBox2.Controls.Add(Me.promovidoComboBox)
        Me.GroupBox2.Controls.Add(Me.tipoAvaliacaoComboBox)
        Me.GroupBox2.Controls.Add(Me.dataFinalTextBox)
        Me.GroupBox2.Controls.Add(Me.dataInicialTextBox)
        Me.GroupBox2.Controls.Add(Me.seqTextBox)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 59)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(601, 164)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Avaliação"
        '
        'conceitoTextBox
        '
        Me.conceitoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.conceitoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.conceitoTextBox.Location = New System.Drawing.Point(452, 78)
        Me.conceitoTextBox.Name = "conceitoTextBox"
        Me.conceitoTextBox.ReadOnly = True
        Me.conceitoTextBox.Size = New System.Drawing.Size(140, 21)
        Me.conceitoTextBox.TabIndex = 11
        '
        'observacaoTextBox
        '
        Me.observacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.observacaoTextBox.Location = New System.Drawing.Point(6, 121)
        Me.observacaoTextBox.MaxLength = 255
        Me.observacaoTextBox.Multiline = True
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.observacaoTextBox.Size = New System.Drawing.Size(586, 34)
        Me.observacaoTextBox.TabIndex = 28
        '
        'qtdInsTextBox
        '
        Me.qtdInsTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.qtdInsTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtdInsTextBox.Location = New System.Drawing.Point(361, 78)
        Me.qtdInsTextBox.MaxLength = 2
        Me.qtdInsTextBox.Name = "qtdInsTextBox"
        Me.qtdInsTextBox.Size = New System.Drawing.Size(85, 21)
        Me.qtdInsTextBox.TabIndex = 23
        Me.qtdInsTextBox.Text = "0"
        '
        'qtdRegTextBox
        '
        Me.qtdRegTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtdRegTextBox.Location = New System.Drawing.Point(270, 78)
        Me.qtdRegTextBox.MaxLength = 2
        Me.qtdRegTextBox.Name = "qtdRegTextBox"
        Me.qtdRegTextBox.Size = New System.Drawing.Size(85, 21)
        Me.qtdRegTextBox.TabIndex = 25
        Me.qtdRegTextBox.Text = "0"
        '
        'qtdBomTextBox
        '
        Me.qtdBomTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.qtdBomTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtdBomTextBox.Location = New System.Drawing.Point(179, 78)
        Me.qtdBomTextBox.MaxLength = 2
        Me.qtdBomTextBox.Name = "qtdBomTextBox"
        Me.qtdBomTextBox.Size = New System.Drawing.Size(85, 21)
        Me.qtdBomTextBox.TabIndex = 19
        Me.qtdBomTextBox.Text = "0"
        '
        'qtdExcTextBox
        '
        Me.qtdExcTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtdExcTextBox.Location = New System.Drawing.Point(88, 78)
        Me.qtdExcTextBox.MaxLength = 2
        Me.qtdExcTextBox.Name = "qtdExcTextBox"
        Me.qtdExcTextBox.Size = New System.Drawing.Size(85, 21)
        Me.qtdExcTextBox.TabIndex = 21
        Me.qtdExcTextBox.Text = "0"
        '
        'acumuladosTextBox
        '
        Me.acumuladosTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.acumuladosTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acumuladosTextBox.Location = New System.Drawing.Point(510, 35)
        Me.acumuladosTextBox.MaxLength = 2
        Me.acumuladosTextBox.Name = "acumuladosTextBox"
        Me.acumuladosTextBox.Size = New System.Drawing.Size(82, 21)
        Me.acumuladosTextBox.TabIndex = 15
        '
        'pontosTextBox
        '
        Me.pontosTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pontosTextBox.Location = New System.Drawing.Point(419, 35)
        Me.pontosTextBox.MaxLength = 5
        Me.pontosTextBox.Name = "pontosTextBox"
        Me.pontosTextBox.Size = New System.Drawing.Size(85, 21)
        Me.pontosTextBox.TabIndex = 17
        '
        'promovidoComboBox
        '
        Me.promovidoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.promovidoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.promovidoComboBox.FormattingEnabled = True
        Me.promovidoComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.promovidoComboBox.Location = New System.Drawing.Point(8, 78)
        Me.promovidoComboBox.Name = "promovidoComboBox"
        Me.promovidoComboBox.Size = New System.Drawing.Size(74, 21)
        Me.promovidoComboBox.TabIndex = 11
        '
        'tipoAvaliacaoComboBox
        '
        Me.tipoAvaliacaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoAvaliacaoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoAvaliacaoComboBox.FormattingEnabled = True
        Me.tipoAvaliacaoComboBox.Items.AddRange(New Object() {"1 - Desempenho", "2 - Parcial Estágio Probatório", "3 - Final Estágio Probatório"})
        Me.tipoAvaliacaoComboBox.Location = New System.Drawing.Point(71, 35)
        Me.tipoAvaliacaoComboBox.Name = "tipoAvaliacaoComboBox"
        Me.tipoAvaliacaoComboBox.Size = New System.Drawing.Size(180, 21)
        Me.tipoAvaliacaoComboBox.TabIndex = 9
        '
        'dataFinalTextBox
        '
        Me.dataFinalTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.dataFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFinalTextBox.Location = New System.Drawing.Point(338, 35)
        Me.dataFinalTextBox.MaxLength = 10
        Me.dataFinalTextBox.Name = "dataFinalTextBox"
        Me.dataFinalTextBox.Size = New System.Drawing.Size(75, 21)
        Me.dataFinalTextBox.TabIndex = 5
        '
        'dataInicialTextBox
        '
        Me.dataInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicialTextBox.Location = New System.Drawing.Point(257, 35)
        Me.dataInicialTextBox.MaxLength = 10
        Me.dataInicialTextBox.Name = "dataInicialTextBox"
        Me.dataInicialTextBox.Size = New System.Drawing.Size(75, 21)
        Me.dataInicialTextBox.TabIndex = 7
        '
        'seqTextBox
        '
        Me.seqTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.seqTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seqTextBox.Location = New System.Drawing.Point(6, 35)
        Me.seqTextBox.MaxLength = 14
        Me.seqTextBox.Name = "seqTextBox"
        Me.seqTextBox.ReadOnly = True
        Me.seqTextBox.Size = New System.Drawing.Size(59, 21)
        Me.seqTextBox.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 105)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Observação"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(358, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Qtd Ins"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(268, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Qtd Reg"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(176, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Qtd Bom"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(86, 62)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Qtd Exc"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(507, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Acumulados"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(417, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Pontos (%)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(449, 62)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(55, 13)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "Conceito*"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(5, 62)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(63, 13)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "Promovido*"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(335, 19)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(61, 13)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "Data Final*"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(68, 19)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 13)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Tipo Avaliação*"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 19)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(62, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Sequência*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(255, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Data Inicial*"
        '
        'TabProgressao
        '
        Me.TabProgressao.Controls.Add(Me.PanelProgressao)
        Me.TabProgressao.Location = New System.Drawing.Point(4, 22)
        Me.TabProgressao.Name = "TabProgressao"
        Me.TabProgressao.Padding = New System.Windows.Forms.Padding(3)
        Me.TabProgressao.Size = New System.Drawing.Size(632, 375)
        Me.TabProgressao.TabIndex = 2
        Me.TabProgressao.Text = "Progressão"
        Me.TabProgressao.UseVisualStyleBackColor = True
        '
        'PanelProgressao
        '
        Me.PanelProgressao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelProgressao.Controls.Add(Me.marcaCheckBox)
        Me.PanelProgressao.Controls.Add(Me.GroupBox3)
        Me.PanelProgressao.Controls.Add(Me.arquivoProgressBar)
        Me.PanelProgressao.Controls.Add(Me.GroupBox10)
        Me.PanelProgressao.Controls.Add(Me.Label16)
        Me.PanelProgressao.Controls.Add(Me.funcionarioGridControl)
        Me.PanelProgressao.Controls.Add(Me.ShapeContainer3)
        Me.PanelProgressao.Location = New System.Drawing.Point(6, 6)
        Me.PanelProgressao.Name = "PanelProgressao"
        Me.PanelProgressao.Size = New System.Drawing.Size(620, 362)
        Me.PanelProgressao.TabIndex = 0
        '
        'marcaCheckBox
        '
        Me.marcaCheckBox.AutoSize = True
        Me.marcaCheckBox.Location = New System.Drawing.Point(521, 340)
        Me.marcaCheckBox.Name = "marcaCheckBox"
        Me.marcaCheckBox.Size = New System.Drawing.Size(89, 17)
        Me.marcaCheckBox.TabIndex = 82
        Me.marcaCheckBox.Text = "Marcar todos"
        Me.marcaCheckBox.UseVisualStyleBackColor = True
        Me.marcaCheckBox.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.mesProgressaoTextBox)
        Me.GroupBox3.Controls.Add(Me.anoProgressaoTextBox)
        Me.GroupBox3.Controls.Add(Me.dataTextBox)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(386, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(224, 64)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dados da Progressão"
        '
        'mesProgressaoTextBox
        '
        Me.mesProgressaoTextBox.Location = New System.Drawing.Point(155, 33)
        Me.mesProgressaoTextBox.MaxLength = 2
        Me.mesProgressaoTextBox.Name = "mesProgressaoTextBox"
        Me.mesProgressaoTextBox.Size = New System.Drawing.Size(22, 21)
        Me.mesProgressaoTextBox.TabIndex = 6
        '
        'anoProgressaoTextBox
        '
        Me.anoProgressaoTextBox.Location = New System.Drawing.Point(183, 33)
        Me.anoProgressaoTextBox.MaxLength = 4
        Me.anoProgressaoTextBox.Name = "anoProgressaoTextBox"
        Me.anoProgressaoTextBox.Size = New System.Drawing.Size(33, 21)
        Me.anoProgressaoTextBox.TabIndex = 4
        '
        'dataTextBox
        '
        Me.dataTextBox.Location = New System.Drawing.Point(8, 34)
        Me.dataTextBox.MaxLength = 10
        Me.dataTextBox.Name = "dataTextBox"
        Me.dataTextBox.Size = New System.Drawing.Size(65, 21)
        Me.dataTextBox.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(75, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 13)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Referente ao:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(152, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(26, 13)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Mês"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(180, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(26, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Ano"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Data"
        '
        'arquivoProgressBar
        '
        Me.arquivoProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.arquivoProgressBar.Location = New System.Drawing.Point(9, 319)
        Me.arquivoProgressBar.Name = "arquivoProgressBar"
        Me.arquivoProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
        Me.arquivoProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.arquivoProgressBar.Size = New System.Drawing.Size(601, 17)
        Me.arquivoProgressBar.TabIndex = 81
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.codigoFuncaoTextBox)
        Me.GroupBox10.Controls.Add(Me.descricaoFuncaoTextBox)
        Me.GroupBox10.Controls.Add(Me.Label17)
        Me.GroupBox10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(372, 64)
        Me.GroupBox10.TabIndex = 75
        Me.GroupBox10.TabStop = False
        '
        'codigoFuncaoTextBox
        '
        Me.codigoFuncaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoFuncaoTextBox.Location = New System.Drawing.Point(8, 34)
        Me.codigoFuncaoTextBox.MaxLength = 4
        Me.codigoFuncaoTextBox.Name = "codigoFuncaoTextBox"
        Me.codigoFuncaoTextBox.Size = New System.Drawing.Size(43, 21)
        Me.codigoFuncaoTextBox.TabIndex = 10
        '
        'descricaoFuncaoTextBox
        '
        Me.descricaoFuncaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoTextBox.Location = New System.Drawing.Point(54, 34)
        Me.descricaoFuncaoTextBox.Name = "descricaoFuncaoTextBox"
        Me.descricaoFuncaoTextBox.ReadOnly = True
        Me.descricaoFuncaoTextBox.Size = New System.Drawing.Size(312, 21)
        Me.descricaoFuncaoTextBox.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 17)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(42, 13)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "Função"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 342)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(554, 13)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Clique no campo Próxima Faixa, limpe o campo, aperte o Enter  selecione á Próxima " & _
            "Faixa Sálarial"
        '
        'funcionarioGridControl
        '
        Me.funcionarioGridControl.DataSource = Me.FuncionarioBindingSource
        Me.funcionarioGridControl.Location = New System.Drawing.Point(9, 75)
        Me.funcionarioGridControl.MainView = Me.funcionarioGridView
        Me.funcionarioGridControl.Name = "funcionarioGridControl"
        Me.funcionarioGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit2, Me.RepositoryItemTextEdit1})
        Me.funcionarioGridControl.Size = New System.Drawing.Size(601, 245)
        Me.funcionarioGridControl.TabIndex = 77
        Me.funcionarioGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.funcionarioGridView})
        '
        'FuncionarioBindingSource
        '
        Me.FuncionarioBindingSource.DataSource = GetType(Business.Funcionario)
        '
        'funcionarioGridView
        '
        Me.funcionarioGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo1, Me.colNome, Me.colFaixaSalarial, Me.colSalario, Me.colProximoSalario, Me.colProximaFaixaSalarial})
        Me.funcionarioGridView.GridControl = Me.funcionarioGridControl
        Me.funcionarioGridView.Name = "funcionarioGridView"
        Me.funcionarioGridView.OptionsCustomization.AllowColumnMoving = False
        Me.funcionarioGridView.OptionsCustomization.AllowColumnResizing = False
        Me.funcionarioGridView.OptionsCustomization.AllowFilter = False
        Me.funcionarioGridView.OptionsCustomization.AllowGroup = False
        Me.funcionarioGridView.OptionsCustomization.AllowSort = False
        Me.funcionarioGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.funcionarioGridView.OptionsView.ShowGroupPanel = False
        Me.funcionarioGridView.OptionsView.ShowIndicator = False
        '
        'colCodigo1
        '
        Me.colCodigo1.Caption = "Código"
        Me.colCodigo1.FieldName = "Codigo"
        Me.colCodigo1.Name = "colCodigo1"
        Me.colCodigo1.OptionsColumn.AllowEdit = False
        Me.colCodigo1.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodigo1.OptionsColumn.AllowIncrementalSearch = False
        Me.colCodigo1.OptionsColumn.AllowMove = False
        Me.colCodigo1.OptionsColumn.AllowShowHide = False
        Me.colCodigo1.OptionsColumn.AllowSize = False
        Me.colCodigo1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colCodigo1.OptionsColumn.FixedWidth = True
        Me.colCodigo1.OptionsColumn.ReadOnly = True
        Me.colCodigo1.OptionsFilter.AllowAutoFilter = False
        Me.colCodigo1.OptionsFilter.AllowFilter = False
        Me.colCodigo1.Visible = True
        Me.colCodigo1.VisibleIndex = 0
        Me.colCodigo1.Width = 43
        '
        'colNome
        '
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        Me.colNome.OptionsColumn.AllowEdit = False
        Me.colNome.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNome.OptionsColumn.AllowIncrementalSearch = False
        Me.colNome.OptionsColumn.AllowMove = False
        Me.colNome.OptionsColumn.AllowShowHide = False
        Me.colNome.OptionsColumn.AllowSize = False
        Me.colNome.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNome.OptionsColumn.FixedWidth = True
        Me.colNome.OptionsColumn.ReadOnly = True
        Me.colNome.OptionsFilter.AllowAutoFilter = False
        Me.colNome.OptionsFilter.AllowFilter = False
        Me.colNome.Visible = True
        Me.colNome.VisibleIndex = 1
        Me.colNome.Width = 238
        '
        'colFaixaSalarial
        '
        Me.colFaixaSalarial.Caption = "Faixa Atual"
        Me.colFaixaSalarial.FieldName = "FaixaSalarial"
        Me.colFaixaSalarial.Name = "colFaixaSalarial"
        Me.colFaixaSalarial.OptionsColumn.AllowEdit = False
        Me.colFaixaSalarial.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFaixaSalarial.OptionsColumn.AllowIncrementalSearch = False
        Me.colFaixaSalarial.OptionsColumn.AllowMove = False
        Me.colFaixaSalarial.OptionsColumn.AllowShowHide = False
        Me.colFaixaSalarial.OptionsColumn.AllowSize = False
        Me.colFaixaSalarial.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colFaixaSalarial.OptionsColumn.FixedWidth = True
        Me.colFaixaSalarial.OptionsColumn.ReadOnly = True
        Me.colFaixaSalarial.OptionsFilter.AllowAutoFilter = False
        Me.colFaixaSalarial.OptionsFilter.AllowFilter = False
        Me.colFaixaSalarial.Visible = True
        Me.colFaixaSalarial.VisibleIndex = 2
        Me.colFaixaSalarial.Width = 70
        '
        'colSalario
        '
        Me.colSalario.Caption = "Salário Atual"
        Me.colSalario.FieldName = "Salario"
        Me.colSalario.Name = "colSalario"
        Me.colSalario.OptionsColumn.AllowEdit = False
        Me.colSalario.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSalario.OptionsColumn.AllowIncrementalSearch = False
        Me.colSalario.OptionsColumn.AllowMove = False
        Me.colSalario.OptionsColumn.AllowShowHide = False
        Me.colSalario.OptionsColumn.AllowSize = False
        Me.colSalario.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colSalario.OptionsColumn.FixedWidth = True
        Me.colSalario.OptionsColumn.ReadOnly = True
        Me.colSalario.OptionsFilter.AllowAutoFilter = False
        Me.colSalario.OptionsFilter.AllowFilter = False
        Me.colSalario.Visible = True
        Me.colSalario.VisibleIndex = 3
        Me.colSalario.Width = 74
        '
        'colProximoSalario
        '
        Me.colProximoSalario.Caption = "Próximo Sálario"
        Me.colProximoSalario.FieldName = "ProximoSalario"
        Me.colProximoSalario.Name = "colProximoSalario"
        Me.colProximoSalario.OptionsColumn.AllowEdit = False
        Me.colProximoSalario.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colProximoSalario.OptionsColumn.AllowIncrementalSearch = False
        Me.colProximoSalario.OptionsColumn.AllowMove = False
        Me.colProximoSalario.OptionsColumn.AllowShowHide = False
        Me.colProximoSalario.OptionsColumn.AllowSize = False
        Me.colProximoSalario.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colProximoSalario.OptionsColumn.FixedWidth = True
        Me.colProximoSalario.OptionsColumn.ReadOnly = True
        Me.colProximoSalario.OptionsFilter.AllowAutoFilter = False
        Me.colProximoSalario.OptionsFilter.AllowFilter = False
        Me.colProximoSalario.Visible = True
        Me.colProximoSalario.VisibleIndex = 5
        Me.colProximoSalario.Width = 92
        '
        'colProximaFaixaSalarial
        '
        Me.colProximaFaixaSalarial.Caption = "Próxima Faixa"
        Me.colProximaFaixaSalarial.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.colProximaFaixaSalarial.FieldName = "ProximaFaixaSalarial"
        Me.colProximaFaixaSalarial.Name = "colProximaFaixaSalarial"
        Me.colProximaFaixaSalarial.Visible = True
        Me.colProximaFaixaSalarial.VisibleIndex = 4
        Me.colProximaFaixaSalarial.Width = 82
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style16
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        Me.RepositoryItemCheckEdit2.PictureChecked = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit2.PictureGrayed = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit2.PictureUnchecked = My.Resources.Resources.excluirButton
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(618, 360)
        Me.ShapeContainer3.TabIndex = 83
        Me.ShapeContainer3.TabStop = False
        '
        'principalFrame3
        '
        Me.principalFrame3.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame3.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame3.Name = "principalFrame3"
        Me.principalFrame3.Size = New System.Drawing.Size(613, 355)
        '
        'EstagioProbatorioForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(661, 448)
        Me.Controls.Add(Me.tabEstagioProbatorio)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "EstagioProbatorioForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Estágio Probatório  [EstagioProbatorioForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.tabEstagioProbatorio.ResumeLayout(False)
        Me.tabEmissao.ResumeLayout(False)
        Me.principalPanel.ResumeLayout(False)
        CType(Me.RelatorioProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tabResultado.ResumeLayout(False)
        Me.panelResultadoAvaliacao.ResumeLayout(False)
        CType(Me.estagioGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EstagioProbatorioBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.estagioGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabProgressao.ResumeLayout(False)
        Me.PanelProgressao.ResumeLayout(False)
        Me.PanelProgressao.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.arquivoProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.funcionarioGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FuncionarioBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.funcionarioGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

Partial Class DependenteForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DependenteForm))
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.descricaoFuncionarioTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioTextBox = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.gridFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.secaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.incapacitadoParaTrabalhoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.idadeTextBox = New System.Windows.Forms.TextBox()
        Me.tipoDependenteTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoDependenteTextBox = New System.Windows.Forms.TextBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.trabalhaComboBox = New System.Windows.Forms.ComboBox()
        Me.impostoRendaComboBox = New System.Windows.Forms.ComboBox()
        Me.salarioFamiliaComboBox = New System.Windows.Forms.ComboBox()
        Me.dataDeclaracaoTextBox = New System.Windows.Forms.TextBox()
        Me.estudanteComboBox = New System.Windows.Forms.ComboBox()
        Me.deficienteFisicoComboBox = New System.Windows.Forms.ComboBox()
        Me.sexoComboBox = New System.Windows.Forms.ComboBox()
        Me.dataNascimentoTextBox = New System.Windows.Forms.TextBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.planoSaudeComboBox = New System.Windows.Forms.ComboBox()
        Me.cpfTextBox = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.vencimentoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoVencimentoTextBox = New System.Windows.Forms.TextBox()
        Me.dependenteGridControl = New DevExpress.XtraGrid.GridControl()
        Me.DependenteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dependenteGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colChapa1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeResponsavel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDigito1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataNascimento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colParentesco = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSexo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colImpostoRenda = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSalarioFamilia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTrabalha = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUsaCPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEstudante = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDeficiente = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPlanoSaude = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCPF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValidade = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIncapacitadoTrabalho = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.grauComboBox = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.principalFlyoutPanel = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.femininoCheckBox = New System.Windows.Forms.CheckBox()
        Me.masculinoCheckBox = New System.Windows.Forms.CheckBox()
        Me.idadeGroupBox = New System.Windows.Forms.GroupBox()
        Me.idadeFinalTextBox = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.idadeInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.modelo2RadioButton = New System.Windows.Forms.RadioButton()
        Me.modelo1RadioButton = New System.Windows.Forms.RadioButton()
        Me.modelo1GroupBox = New System.Windows.Forms.GroupBox()
        Me.vinculoTextBox = New System.Windows.Forms.TextBox()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.codigoRadioButton = New System.Windows.Forms.RadioButton()
        Me.vinculoLabel = New System.Windows.Forms.Label()
        Me.modelo2GroupBox = New System.Windows.Forms.GroupBox()
        Me.comDependenteCheckBox = New System.Windows.Forms.CheckBox()
        Me.funcionarioTelaCheckBox = New System.Windows.Forms.CheckBox()
        Me.demitidoCheckBox = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirRelatorioButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarRelatorioButton = New System.Windows.Forms.ToolStripButton()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.codigoColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.excluirColumn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigo1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDigito = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colChapa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.principalPanel.SuspendLayout()
        Me.secaoGroupBox.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dependenteGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DependenteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dependenteGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalFlyoutPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.idadeGroupBox.SuspendLayout()
        Me.modelo1GroupBox.SuspendLayout()
        Me.modelo2GroupBox.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.Label15)
        Me.principalPanel.Controls.Add(Me.descricaoFuncionarioTextBox)
        Me.principalPanel.Controls.Add(Me.funcionarioTextBox)
        Me.principalPanel.Controls.Add(Me.Label16)
        Me.principalPanel.Controls.Add(Me.Label6)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.secaoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.dependenteGridControl)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(727, 519)
        Me.principalPanel.TabIndex = 8
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(600, 500)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(114, 13)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "* Campos obrigatórios"
        '
        'descricaoFuncionarioTextBox
        '
        Me.descricaoFuncionarioTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncionarioTextBox.Location = New System.Drawing.Point(90, 23)
        Me.descricaoFuncionarioTextBox.MaxLength = 255
        Me.descricaoFuncionarioTextBox.Name = "descricaoFuncionarioTextBox"
        Me.descricaoFuncionarioTextBox.ReadOnly = True
        Me.descricaoFuncionarioTextBox.Size = New System.Drawing.Size(624, 21)
        Me.descricaoFuncionarioTextBox.TabIndex = 4
        '
        'funcionarioTextBox
        '
        Me.funcionarioTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.funcionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.funcionarioTextBox.Location = New System.Drawing.Point(14, 23)
        Me.funcionarioTextBox.MaxLength = 10
        Me.funcionarioTextBox.Multiline = True
        Me.funcionarioTextBox.Name = "funcionarioTextBox"
        Me.funcionarioTextBox.Size = New System.Drawing.Size(69, 21)
        Me.funcionarioTextBox.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(87, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Funcionário*"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Código*"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.gridFrame, Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(725, 517)
        Me.ShapeContainer1.TabIndex = 11
        Me.ShapeContainer1.TabStop = False
        '
        'gridFrame
        '
        Me.gridFrame.BorderColor = System.Drawing.Color.Transparent
        Me.gridFrame.Location = New System.Drawing.Point(2, 355)
        Me.gridFrame.Name = "gridFrame"
        Me.gridFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.gridFrame.Size = New System.Drawing.Size(720, 159)
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 53)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(720, 289)
        '
        'secaoGroupBox
        '
        Me.secaoGroupBox.Controls.Add(Me.incapacitadoParaTrabalhoComboBox)
        Me.secaoGroupBox.Controls.Add(Me.Label18)
        Me.secaoGroupBox.Controls.Add(Me.idadeTextBox)
        Me.secaoGroupBox.Controls.Add(Me.tipoDependenteTextBox)
        Me.secaoGroupBox.Controls.Add(Me.descricaoDependenteTextBox)
        Me.secaoGroupBox.Controls.Add(Me.codigoTextBox)
        Me.secaoGroupBox.Controls.Add(Me.trabalhaComboBox)
        Me.secaoGroupBox.Controls.Add(Me.impostoRendaComboBox)
        Me.secaoGroupBox.Controls.Add(Me.salarioFamiliaComboBox)
        Me.secaoGroupBox.Controls.Add(Me.dataDeclaracaoTextBox)
        Me.secaoGroupBox.Controls.Add(Me.estudanteComboBox)
        Me.secaoGroupBox.Controls.Add(Me.deficienteFisicoComboBox)
        Me.secaoGroupBox.Controls.Add(Me.sexoComboBox)
        Me.secaoGroupBox.Controls.Add(Me.dataNascimentoTextBox)
        Me.secaoGroupBox.Controls.Add(Me.nomeTextBox)
        Me.secaoGroupBox.Controls.Add(Me.TabControl1)
        Me.secaoGroupBox.Controls.Add(Me.Label21)
        Me.secaoGroupBox.Controls.Add(Me.Label17)
        Me.secaoGroupBox.Controls.Add(Me.Label1)
        Me.secaoGroupBox.Controls.Add(Me.Label14)
        Me.secaoGroupBox.Controls.Add(Me.Label11)
        Me.secaoGroupBox.Controls.Add(Me.Label10)
        Me.secaoGroupBox.Controls.Add(Me.Label9)
        Me.secaoGroupBox.Controls.Add(Me.Label8)
        Me.secaoGroupBox.Controls.Add(Me.Label7)
        Me.secaoGroupBox.Controls.Add(Me.Label5)
        Me.secaoGroupBox.Controls.Add(Me.Label3)
        Me.secaoGroupBox.Controls.Add(Me.Label2)
        Me.secaoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoGroupBox.Location = New System.Drawing.Point(13, 50)
        Me.secaoGroupBox.Name = "secaoGroupBox"
        Me.secaoGroupBox.Size = New System.Drawing.Size(701, 240)
        Me.secaoGroupBox.TabIndex = 5
        Me.secaoGroupBox.TabStop = False
        Me.secaoGroupBox.Text = "Dados do Dependente"
        '
        'incapacitadoParaTrabalhoComboBox
        '
        Me.incapacitadoParaTrabalhoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.incapacitadoParaTrabalhoComboBox.FormattingEnabled = True
        Me.incapacitadoParaTrabalhoComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.incapacitadoParaTrabalhoComboBox.Location = New System.Drawing.Point(542, 79)
        Me.incapacitadoParaTrabalhoComboBox.Name = "incapacitadoParaTrabalhoComboBox"
        Me.incapacitadoParaTrabalhoComboBox.Size = New System.Drawing.Size(151, 21)
        Me.incapacitadoParaTrabalhoComboBox.TabIndex = 28
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(539, 62)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(154, 13)
        Me.Label18.TabIndex = 27
        Me.Label18.Text = "Incapacitado para o Trabalho*"
        '
        'idadeTextBox
        '
        Me.idadeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.idadeTextBox.Location = New System.Drawing.Point(584, 35)
        Me.idadeTextBox.MaxLength = 11
        Me.idadeTextBox.Name = "idadeTextBox"
        Me.idadeTextBox.ReadOnly = True
        Me.idadeTextBox.Size = New System.Drawing.Size(33, 21)
        Me.idadeTextBox.TabIndex = 26
        Me.idadeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tipoDependenteTextBox
        '
        Me.tipoDependenteTextBox.BackColor = System.Drawing.Color.White
        Me.tipoDependenteTextBox.Location = New System.Drawing.Point(11, 79)
        Me.tipoDependenteTextBox.MaxLength = 255
        Me.tipoDependenteTextBox.Name = "tipoDependenteTextBox"
        Me.tipoDependenteTextBox.Size = New System.Drawing.Size(44, 21)
        Me.tipoDependenteTextBox.TabIndex = 12
        '
        'descricaoDependenteTextBox
        '
        Me.descricaoDependenteTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoDependenteTextBox.Location = New System.Drawing.Point(58, 79)
        Me.descricaoDependenteTextBox.MaxLength = 255
        Me.descricaoDependenteTextBox.Name = "descricaoDependenteTextBox"
        Me.descricaoDependenteTextBox.ReadOnly = True
        Me.descricaoDependenteTextBox.Size = New System.Drawing.Size(385, 21)
        Me.descricaoDependenteTextBox.TabIndex = 13
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoTextBox.Location = New System.Drawing.Point(11, 35)
        Me.codigoTextBox.MaxLength = 255
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.Size = New System.Drawing.Size(44, 21)
        Me.codigoTextBox.TabIndex = 2
        '
        'trabalhaComboBox
        '
        Me.trabalhaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.trabalhaComboBox.FormattingEnabled = True
        Me.trabalhaComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.trabalhaComboBox.Location = New System.Drawing.Point(260, 123)
        Me.trabalhaComboBox.Name = "trabalhaComboBox"
        Me.trabalhaComboBox.Size = New System.Drawing.Size(137, 21)
        Me.trabalhaComboBox.TabIndex = 19
        '
        'impostoRendaComboBox
        '
        Me.impostoRendaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.impostoRendaComboBox.FormattingEnabled = True
        Me.impostoRendaComboBox.Items.AddRange(New Object() {"Ativo", "Não Ativo", "Ativo Permanente"})
        Me.impostoRendaComboBox.Location = New System.Drawing.Point(551, 123)
        Me.impostoRendaComboBox.Name = "impostoRendaComboBox"
        Me.impostoRendaComboBox.Size = New System.Drawing.Size(142, 21)
        Me.impostoRendaComboBox.TabIndex = 23
        '
        'salarioFamiliaComboBox
        '
        Me.salarioFamiliaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.salarioFamiliaComboBox.FormattingEnabled = True
        Me.salarioFamiliaComboBox.Items.AddRange(New Object() {"Ativo", "Não Ativo", "Ativo Permanente"})
        Me.salarioFamiliaComboBox.Location = New System.Drawing.Point(403, 123)
        Me.salarioFamiliaComboBox.Name = "salarioFamiliaComboBox"
        Me.salarioFamiliaComboBox.Size = New System.Drawing.Size(142, 21)
        Me.salarioFamiliaComboBox.TabIndex = 21
        '
        'dataDeclaracaoTextBox
        '
        Me.dataDeclaracaoTextBox.Location = New System.Drawing.Point(154, 123)
        Me.dataDeclaracaoTextBox.MaxLength = 11
        Me.dataDeclaracaoTextBox.Name = "dataDeclaracaoTextBox"
        Me.dataDeclaracaoTextBox.Size = New System.Drawing.Size(100, 21)
        Me.dataDeclaracaoTextBox.TabIndex = 17
        Me.dataDeclaracaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'estudanteComboBox
        '
        Me.estudanteComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.estudanteComboBox.FormattingEnabled = True
        Me.estudanteComboBox.Items.AddRange(New Object() {"Não", "Sim (Até Ensino Médio)", "Curso Técnico", "Curso Universitário"})
        Me.estudanteComboBox.Location = New System.Drawing.Point(11, 123)
        Me.estudanteComboBox.Name = "estudanteComboBox"
        Me.estudanteComboBox.Size = New System.Drawing.Size(137, 21)
        Me.estudanteComboBox.TabIndex = 15
        '
        'deficienteFisicoComboBox
        '
        Me.deficienteFisicoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.deficienteFisicoComboBox.FormattingEnabled = True
        Me.deficienteFisicoComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.deficienteFisicoComboBox.Location = New System.Drawing.Point(449, 79)
        Me.deficienteFisicoComboBox.Name = "deficienteFisicoComboBox"
        Me.deficienteFisicoComboBox.Size = New System.Drawing.Size(87, 21)
        Me.deficienteFisicoComboBox.TabIndex = 10
        '
        'sexoComboBox
        '
        Me.sexoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sexoComboBox.FormattingEnabled = True
        Me.sexoComboBox.Items.AddRange(New Object() {"Feminino", "Masculino"})
        Me.sexoComboBox.Location = New System.Drawing.Point(623, 35)
        Me.sexoComboBox.Name = "sexoComboBox"
        Me.sexoComboBox.Size = New System.Drawing.Size(70, 21)
        Me.sexoComboBox.TabIndex = 8
        '
        'dataNascimentoTextBox
        '
        Me.dataNascimentoTextBox.Location = New System.Drawing.Point(488, 35)
        Me.dataNascimentoTextBox.MaxLength = 11
        Me.dataNascimentoTextBox.Name = "dataNascimentoTextBox"
        Me.dataNascimentoTextBox.Size = New System.Drawing.Size(90, 21)
        Me.dataNascimentoTextBox.TabIndex = 6
        Me.dataNascimentoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nomeTextBox
        '
        Me.nomeTextBox.Location = New System.Drawing.Point(61, 35)
        Me.nomeTextBox.MaxLength = 255
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.Size = New System.Drawing.Size(421, 21)
        Me.nomeTextBox.TabIndex = 4
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(11, 150)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(684, 81)
        Me.TabControl1.TabIndex = 24
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.planoSaudeComboBox)
        Me.TabPage1.Controls.Add(Me.cpfTextBox)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(676, 55)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Plano de Saúde - Privado"
        '
        'planoSaudeComboBox
        '
        Me.planoSaudeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.planoSaudeComboBox.FormattingEnabled = True
        Me.planoSaudeComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.planoSaudeComboBox.Location = New System.Drawing.Point(13, 24)
        Me.planoSaudeComboBox.Name = "planoSaudeComboBox"
        Me.planoSaudeComboBox.Size = New System.Drawing.Size(155, 21)
        Me.planoSaudeComboBox.TabIndex = 1
        '
        'cpfTextBox
        '
        Me.cpfTextBox.Location = New System.Drawing.Point(174, 24)
        Me.cpfTextBox.MaxLength = 14
        Me.cpfTextBox.Name = "cpfTextBox"
        Me.cpfTextBox.Size = New System.Drawing.Size(101, 21)
        Me.cpfTextBox.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(158, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Plano de Saúde Privado(DIRF)*"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(172, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "CPF*"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(580, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 13)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "Idade"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 13)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "Tipo de Dependente*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Código*"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(257, 106)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 13)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Trabalha*"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(548, 106)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Imposto de Renda*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(400, 106)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Salário Familia*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(151, 106)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Dt. Val. Declaração"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Estudante*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(446, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Deficiente Físico*"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(620, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Sexo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(484, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Data Nascimento*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(58, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Nome*"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.vencimentoTextBox)
        Me.GroupBox1.Controls.Add(Me.descricaoVencimentoTextBox)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 294)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(700, 52)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vencimento/Desconto"
        '
        'vencimentoTextBox
        '
        Me.vencimentoTextBox.BackColor = System.Drawing.Color.White
        Me.vencimentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vencimentoTextBox.Location = New System.Drawing.Point(10, 19)
        Me.vencimentoTextBox.MaxLength = 255
        Me.vencimentoTextBox.Name = "vencimentoTextBox"
        Me.vencimentoTextBox.Size = New System.Drawing.Size(44, 21)
        Me.vencimentoTextBox.TabIndex = 0
        '
        'descricaoVencimentoTextBox
        '
        Me.descricaoVencimentoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoVencimentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoVencimentoTextBox.Location = New System.Drawing.Point(57, 19)
        Me.descricaoVencimentoTextBox.MaxLength = 255
        Me.descricaoVencimentoTextBox.Name = "descricaoVencimentoTextBox"
        Me.descricaoVencimentoTextBox.ReadOnly = True
        Me.descricaoVencimentoTextBox.Size = New System.Drawing.Size(635, 21)
        Me.descricaoVencimentoTextBox.TabIndex = 1
        '
        'dependenteGridControl
        '
        Me.dependenteGridControl.DataSource = Me.DependenteBindingSource
        Me.dependenteGridControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dependenteGridControl.Location = New System.Drawing.Point(13, 352)
        Me.dependenteGridControl.MainView = Me.dependenteGridView
        Me.dependenteGridControl.Name = "dependenteGridControl"
        Me.dependenteGridControl.Size = New System.Drawing.Size(701, 145)
        Me.dependenteGridControl.TabIndex = 7
        Me.dependenteGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dependenteGridView, Me.GridView1})
        '
        'DependenteBindingSource
        '
        Me.DependenteBindingSource.DataSource = GetType(Business.Dependente)
        '
        'dependenteGridView
        '
        Me.dependenteGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dependenteGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.dependenteGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colChapa1, Me.colNomeResponsavel, Me.colDigito1, Me.colCodigo, Me.colNome, Me.colDataNascimento, Me.colParentesco, Me.colSexo, Me.colImpostoRenda, Me.colSalarioFamilia, Me.colTrabalha, Me.colUsaCPF, Me.colEstudante, Me.colDeficiente, Me.colPlanoSaude, Me.colCPF, Me.colValidade, Me.colIncapacitadoTrabalho})
        Me.dependenteGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.dependenteGridView.GridControl = Me.dependenteGridControl
        Me.dependenteGridView.Name = "dependenteGridView"
        Me.dependenteGridView.OptionsBehavior.Editable = False
        Me.dependenteGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.dependenteGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.dependenteGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.dependenteGridView.OptionsView.ShowGroupPanel = False
        '
        'colChapa1
        '
        Me.colChapa1.FieldName = "Chapa"
        Me.colChapa1.Name = "colChapa1"
        '
        'colNomeResponsavel
        '
        Me.colNomeResponsavel.FieldName = "NomeResponsavel"
        Me.colNomeResponsavel.Name = "colNomeResponsavel"
        '
        'colDigito1
        '
        Me.colDigito1.FieldName = "Digito"
        Me.colDigito1.Name = "colDigito1"
        '
        'colCodigo
        '
        Me.colCodigo.Caption = "Código"
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.Visible = True
        Me.colCodigo.VisibleIndex = 0
        Me.colCodigo.Width = 54
        '
        'colNome
        '
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        Me.colNome.Visible = True
        Me.colNome.VisibleIndex = 1
        Me.colNome.Width = 567
        '
        'colDataNascimento
        '
        Me.colDataNascimento.FieldName = "DataNascimento"
        Me.colDataNascimento.Name = "colDataNascimento"
        '
        'colParentesco
        '
        Me.colParentesco.FieldName = "Parentesco"
        Me.colParentesco.Name = "colParentesco"
        '
        'colSexo
        '
        Me.colSexo.FieldName = "Sexo"
        Me.colSexo.Name = "colSexo"
        '
        'colImpostoRenda
        '
        Me.colImpostoRenda.FieldName = "ImpostoRenda"
        Me.colImpostoRenda.Name = "colImpostoRenda"
        '
        'colSalarioFamilia
        '
        Me.colSalarioFamilia.FieldName = "SalarioFamilia"
        Me.colSalarioFamilia.Name = "colSalarioFamilia"
        '
        'colTrabalha
        '
        Me.colTrabalha.FieldName = "Trabalha"
        Me.colTrabalha.Name = "colTrabalha"
        '
        'colUsaCPF
        '
        Me.colUsaCPF.FieldName = "UsaCPF"
        Me.colUsaCPF.Name = "colUsaCPF"
        '
        'colEstudante
        '
        Me.colEstudante.FieldName = "Estudante"
        Me.colEstudante.Name = "colEstudante"
        '
        'colDeficiente
        '
        Me.colDeficiente.FieldName = "Deficiente"
        Me.colDeficiente.Name = "colDeficiente"
        '
        'colPlanoSaude
        '
        Me.colPlanoSaude.FieldName = "PlanoSaude"
        Me.colPlanoSaude.Name = "colPlanoSaude"
        '
        'colCPF
        '
        Me.colCPF.FieldName = "CPF"
        Me.colCPF.Name = "colCPF"
        '
        'colValidade
        '
        Me.colValidade.FieldName = "Validade"
        Me.colValidade.Name = "colValidade"
        '
        'colIncapacitadoTrabalho
        '
        Me.colIncapacitadoTrabalho.FieldName = "IncapacitadoTrabalho"
        Me.colIncapacitadoTrabalho.Name = "colIncapacitadoTrabalho"
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.dependenteGridControl
        Me.GridView1.Name = "GridView1"
        '
        'grauComboBox
        '
        Me.grauComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grauComboBox.FormattingEnabled = True
        Me.grauComboBox.Items.AddRange(New Object() {"Esposo(a)", "Filho(a)", "Pai(mãe)", "Adotivo", "Termo de Guarda", "Sogro(a)"})
        Me.grauComboBox.Location = New System.Drawing.Point(816, 158)
        Me.grauComboBox.Name = "grauComboBox"
        Me.grauComboBox.Size = New System.Drawing.Size(121, 21)
        Me.grauComboBox.TabIndex = 2
        Me.grauComboBox.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(813, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Grau*"
        Me.Label4.Visible = False
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel1.Appearance.Options.UseBackColor = True
        Me.FlyoutPanel1.Controls.Add(Me.principalFlyoutPanel)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(779, 289)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.OptionsBeakPanel.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel1.OwnerControl = Me.principalPanel
        Me.FlyoutPanel1.Size = New System.Drawing.Size(725, 219)
        Me.FlyoutPanel1.TabIndex = 9
        '
        'principalFlyoutPanel
        '
        Me.principalFlyoutPanel.Controls.Add(Me.Panel1)
        Me.principalFlyoutPanel.Controls.Add(Me.ToolStrip1)
        Me.principalFlyoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.principalFlyoutPanel.FlyoutPanel = Me.FlyoutPanel1
        Me.principalFlyoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.principalFlyoutPanel.Name = "principalFlyoutPanel"
        Me.principalFlyoutPanel.Size = New System.Drawing.Size(725, 219)
        Me.principalFlyoutPanel.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.idadeGroupBox)
        Me.Panel1.Controls.Add(Me.modelo2RadioButton)
        Me.Panel1.Controls.Add(Me.modelo1RadioButton)
        Me.Panel1.Controls.Add(Me.modelo1GroupBox)
        Me.Panel1.Controls.Add(Me.modelo2GroupBox)
        Me.Panel1.Controls.Add(Me.funcionarioTelaCheckBox)
        Me.Panel1.Controls.Add(Me.demitidoCheckBox)
        Me.Panel1.Location = New System.Drawing.Point(10, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(705, 172)
        Me.Panel1.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.femininoCheckBox)
        Me.GroupBox2.Controls.Add(Me.masculinoCheckBox)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(234, 94)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(239, 68)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Sexo"
        '
        'femininoCheckBox
        '
        Me.femininoCheckBox.AutoSize = True
        Me.femininoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.femininoCheckBox.Location = New System.Drawing.Point(87, 23)
        Me.femininoCheckBox.Name = "femininoCheckBox"
        Me.femininoCheckBox.Size = New System.Drawing.Size(68, 17)
        Me.femininoCheckBox.TabIndex = 11
        Me.femininoCheckBox.Text = "Feminino"
        Me.femininoCheckBox.UseVisualStyleBackColor = True
        '
        'masculinoCheckBox
        '
        Me.masculinoCheckBox.AutoSize = True
        Me.masculinoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.masculinoCheckBox.Location = New System.Drawing.Point(9, 23)
        Me.masculinoCheckBox.Name = "masculinoCheckBox"
        Me.masculinoCheckBox.Size = New System.Drawing.Size(72, 17)
        Me.masculinoCheckBox.TabIndex = 10
        Me.masculinoCheckBox.Text = "Masculino"
        Me.masculinoCheckBox.UseVisualStyleBackColor = True
        '
        'idadeGroupBox
        '
        Me.idadeGroupBox.Controls.Add(Me.idadeFinalTextBox)
        Me.idadeGroupBox.Controls.Add(Me.Label20)
        Me.idadeGroupBox.Controls.Add(Me.idadeInicialTextBox)
        Me.idadeGroupBox.Controls.Add(Me.Label19)
        Me.idadeGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idadeGroupBox.Location = New System.Drawing.Point(13, 94)
        Me.idadeGroupBox.Name = "idadeGroupBox"
        Me.idadeGroupBox.Size = New System.Drawing.Size(215, 68)
        Me.idadeGroupBox.TabIndex = 15
        Me.idadeGroupBox.TabStop = False
        Me.idadeGroupBox.Text = "Idade"
        '
        'idadeFinalTextBox
        '
        Me.idadeFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idadeFinalTextBox.Location = New System.Drawing.Point(74, 37)
        Me.idadeFinalTextBox.MaxLength = 3
        Me.idadeFinalTextBox.Name = "idadeFinalTextBox"
        Me.idadeFinalTextBox.Size = New System.Drawing.Size(56, 21)
        Me.idadeFinalTextBox.TabIndex = 9
        Me.idadeFinalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(71, 21)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(29, 13)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Final"
        '
        'idadeInicialTextBox
        '
        Me.idadeInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idadeInicialTextBox.Location = New System.Drawing.Point(12, 37)
        Me.idadeInicialTextBox.MaxLength = 3
        Me.idadeInicialTextBox.Name = "idadeInicialTextBox"
        Me.idadeInicialTextBox.Size = New System.Drawing.Size(56, 21)
        Me.idadeInicialTextBox.TabIndex = 7
        Me.idadeInicialTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(9, 21)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 13)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Inicial"
        '
        'modelo2RadioButton
        '
        Me.modelo2RadioButton.AutoSize = True
        Me.modelo2RadioButton.Location = New System.Drawing.Point(252, 9)
        Me.modelo2RadioButton.Name = "modelo2RadioButton"
        Me.modelo2RadioButton.Size = New System.Drawing.Size(65, 17)
        Me.modelo2RadioButton.TabIndex = 14
        Me.modelo2RadioButton.Text = "Modelo2"
        Me.modelo2RadioButton.UseVisualStyleBackColor = True
        '
        'modelo1RadioButton
        '
        Me.modelo1RadioButton.AutoSize = True
        Me.modelo1RadioButton.Checked = True
        Me.modelo1RadioButton.Location = New System.Drawing.Point(32, 9)
        Me.modelo1RadioButton.Name = "modelo1RadioButton"
        Me.modelo1RadioButton.Size = New System.Drawing.Size(65, 17)
        Me.modelo1RadioButton.TabIndex = 6
        Me.modelo1RadioButton.TabStop = True
        Me.modelo1RadioButton.Text = "Modelo1"
        Me.modelo1RadioButton.UseVisualStyleBackColor = True
        '
        'modelo1GroupBox
        '
        Me.modelo1GroupBox.Controls.Add(Me.vinculoTextBox)
        Me.modelo1GroupBox.Controls.Add(Me.alfabeticaRadioButton)
        Me.modelo1GroupBox.Controls.Add(Me.codigoRadioButton)
        Me.modelo1GroupBox.Controls.Add(Me.vinculoLabel)
        Me.modelo1GroupBox.Location = New System.Drawing.Point(13, 13)
        Me.modelo1GroupBox.Name = "modelo1GroupBox"
        Me.modelo1GroupBox.Size = New System.Drawing.Size(215, 75)
        Me.modelo1GroupBox.TabIndex = 13
        Me.modelo1GroupBox.TabStop = False
        '
        'vinculoTextBox
        '
        Me.vinculoTextBox.Location = New System.Drawing.Point(142, 40)
        Me.vinculoTextBox.MaxLength = 2
        Me.vinculoTextBox.Name = "vinculoTextBox"
        Me.vinculoTextBox.Size = New System.Drawing.Size(56, 21)
        Me.vinculoTextBox.TabIndex = 5
        '
        'alfabeticaRadioButton
        '
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(10, 45)
        Me.alfabeticaRadioButton.Name = "alfabeticaRadioButton"
        Me.alfabeticaRadioButton.Size = New System.Drawing.Size(108, 17)
        Me.alfabeticaRadioButton.TabIndex = 3
        Me.alfabeticaRadioButton.Text = "Ordem Alfabética"
        Me.alfabeticaRadioButton.UseVisualStyleBackColor = False
        '
        'codigoRadioButton
        '
        Me.codigoRadioButton.AutoSize = True
        Me.codigoRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.codigoRadioButton.Checked = True
        Me.codigoRadioButton.Location = New System.Drawing.Point(10, 22)
        Me.codigoRadioButton.Name = "codigoRadioButton"
        Me.codigoRadioButton.Size = New System.Drawing.Size(120, 17)
        Me.codigoRadioButton.TabIndex = 2
        Me.codigoRadioButton.TabStop = True
        Me.codigoRadioButton.Text = "Ordenar por Código"
        Me.codigoRadioButton.UseVisualStyleBackColor = False
        '
        'vinculoLabel
        '
        Me.vinculoLabel.AutoSize = True
        Me.vinculoLabel.BackColor = System.Drawing.SystemColors.Control
        Me.vinculoLabel.Location = New System.Drawing.Point(139, 24)
        Me.vinculoLabel.Name = "vinculoLabel"
        Me.vinculoLabel.Size = New System.Drawing.Size(40, 13)
        Me.vinculoLabel.TabIndex = 4
        Me.vinculoLabel.Text = "Vínculo"
        '
        'modelo2GroupBox
        '
        Me.modelo2GroupBox.Controls.Add(Me.comDependenteCheckBox)
        Me.modelo2GroupBox.Location = New System.Drawing.Point(234, 13)
        Me.modelo2GroupBox.Name = "modelo2GroupBox"
        Me.modelo2GroupBox.Size = New System.Drawing.Size(239, 75)
        Me.modelo2GroupBox.TabIndex = 12
        Me.modelo2GroupBox.TabStop = False
        '
        'comDependenteCheckBox
        '
        Me.comDependenteCheckBox.AutoSize = True
        Me.comDependenteCheckBox.Location = New System.Drawing.Point(12, 23)
        Me.comDependenteCheckBox.Name = "comDependenteCheckBox"
        Me.comDependenteCheckBox.Size = New System.Drawing.Size(217, 17)
        Me.comDependenteCheckBox.TabIndex = 10
        Me.comDependenteCheckBox.Text = "Somente funcionários com dependentes"
        Me.comDependenteCheckBox.UseVisualStyleBackColor = True
        '
        'funcionarioTelaCheckBox
        '
        Me.funcionarioTelaCheckBox.AutoSize = True
        Me.funcionarioTelaCheckBox.Location = New System.Drawing.Point(479, 57)
        Me.funcionarioTelaCheckBox.Name = "funcionarioTelaCheckBox"
        Me.funcionarioTelaCheckBox.Size = New System.Drawing.Size(162, 17)
        Me.funcionarioTelaCheckBox.TabIndex = 9
        Me.funcionarioTelaCheckBox.Text = "Imprimir funcionário da Tela."
        Me.funcionarioTelaCheckBox.UseVisualStyleBackColor = True
        '
        'demitidoCheckBox
        '
        Me.demitidoCheckBox.AutoSize = True
        Me.demitidoCheckBox.Location = New System.Drawing.Point(479, 34)
        Me.demitidoCheckBox.Name = "demitidoCheckBox"
        Me.demitidoCheckBox.Size = New System.Drawing.Size(143, 17)
        Me.demitidoCheckBox.TabIndex = 8
        Me.demitidoCheckBox.Text = "Não relacionar demitidos"
        Me.demitidoCheckBox.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.imprimirRelatorioButton, Me.ToolStripSeparator2, Me.cancelarRelatorioButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(721, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'selecaoButton
        '
        Me.selecaoButton.Image = My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "&Seleção"
        '
        'imprimirRelatorioButton
        '
        Me.imprimirRelatorioButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirRelatorioButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirRelatorioButton.Name = "imprimirRelatorioButton"
        Me.imprimirRelatorioButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirRelatorioButton.Text = "&Imprimir"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cancelarRelatorioButton
        '
        Me.cancelarRelatorioButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarRelatorioButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarRelatorioButton.Name = "cancelarRelatorioButton"
        Me.cancelarRelatorioButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarRelatorioButton.Text = "&Cancelar"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Appearance.Image = My.Resources.Resources.excluirButton
        Me.RepositoryItemPictureEdit1.Appearance.Options.UseImage = True
        Me.RepositoryItemPictureEdit1.InitialImage = My.Resources.Resources.excluirButton
        Me.RepositoryItemPictureEdit1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        Me.RepositoryItemPictureEdit1.PictureStoreMode = DevExpress.XtraEditors.Controls.PictureStoreMode.Image
        Me.RepositoryItemPictureEdit1.ZoomAccelerationFactor = 1.0R
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style14
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.PictureChecked = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureGrayed = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureUnchecked = My.Resources.Resources.excluirButton
        '
        'RepositoryItemButtonEdit3
        '
        Me.RepositoryItemButtonEdit3.AutoHeight = False
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        '
        'codigoColumn
        '
        Me.codigoColumn.Caption = "Código"
        Me.codigoColumn.FieldName = "Codigo"
        Me.codigoColumn.Name = "codigoColumn"
        Me.codigoColumn.Visible = True
        Me.codigoColumn.VisibleIndex = 1
        Me.codigoColumn.Width = 66
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Descrição"
        Me.GridColumn2.FieldName = "Descricao"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 2
        Me.GridColumn2.Width = 452
        '
        'excluirColumn
        '
        Me.excluirColumn.Name = "excluirColumn"
        Me.excluirColumn.Visible = True
        Me.excluirColumn.VisibleIndex = 0
        Me.excluirColumn.Width = 25
        '
        'colCodigo1
        '
        Me.colCodigo1.FieldName = "Codigo"
        Me.colCodigo1.Name = "colCodigo1"
        Me.colCodigo1.Visible = True
        Me.colCodigo1.VisibleIndex = 0
        '
        'colDigito
        '
        Me.colDigito.FieldName = "Digito"
        Me.colDigito.Name = "colDigito"
        Me.colDigito.Visible = True
        Me.colDigito.VisibleIndex = 0
        '
        'colChapa
        '
        Me.colChapa.FieldName = "Chapa"
        Me.colChapa.Name = "colChapa"
        Me.colChapa.Visible = True
        Me.colChapa.VisibleIndex = 0
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.pesquisarButton, Me.imprimirButton, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.ToolStripSeparator3})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(753, 25)
        Me.botoesToolStrip.TabIndex = 0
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
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(75, 22)
        Me.imprimirButton.Text = "&Relatórios"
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
        Me.anteriorButton.ToolTipText = "Registro Anterior"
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'DependenteForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 558)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.FlyoutPanel1)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.grauComboBox)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "DependenteForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Dependentes [DependenteForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.secaoGroupBox.ResumeLayout(False)
        Me.secaoGroupBox.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dependenteGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DependenteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dependenteGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalFlyoutPanel.ResumeLayout(False)
        Me.principalFlyoutPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.idadeGroupBox.ResumeLayout(False)
        Me.idadeGroupBox.PerformLayout()
        Me.modelo1GroupBox.ResumeLayout(False)
        Me.modelo1GroupBox.PerformLayout()
        Me.modelo2GroupBox.ResumeLayout(False)
        Me.modelo2GroupBox.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

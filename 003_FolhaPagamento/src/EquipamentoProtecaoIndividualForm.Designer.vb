Partial Class EquipamentoProtecaoIndividualForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EquipamentoProtecaoIndividualForm))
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
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.cadastroTabPage = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dataValidadeDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.validadeUtilizacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dataValidadeTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.certificadoTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cadastroCodigoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoCadastroCodigoTextBox = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.usoTabPage = New System.Windows.Forms.TabPage()
        Me.selecionarButton = New System.Windows.Forms.Button()
        Me.codigoEpiTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoCodigoEpiTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.selecaoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.selecaoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colImageDelete = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colChapa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNomeFuncionario = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRepresentividade = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAtribuicao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMandato = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataInicio = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataFim = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCipa = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.selecioneTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSelecioneTextBox = New System.Windows.Forms.TextBox()
        Me.selecioneLabel = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.localTrabalhoRadioButton = New System.Windows.Forms.RadioButton()
        Me.funcaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.secaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.secretariaRadioButton = New System.Windows.Forms.RadioButton()
        Me.funcionarioRadioButton = New System.Windows.Forms.RadioButton()
        Me.codigoUsoTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.movimentacaoTabPage = New System.Windows.Forms.TabPage()
        Me.saidaGroupBox = New System.Windows.Forms.GroupBox()
        Me.dataSubtituicaoDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.dataSubtituicaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.quantidadeSaidaTextBox = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.movimentacaoSelecionarButton = New System.Windows.Forms.Button()
        Me.nomeEquipamentoTextBox = New System.Windows.Forms.TextBox()
        Me.equipamentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.movimentoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.movimentoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colImageDelete2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.funcionarioTextBox = New System.Windows.Forms.TextBox()
        Me.nomeFuncionarioTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.entradaGroupBox = New System.Windows.Forms.GroupBox()
        Me.movimentacaoCodigoEpiTextBox = New System.Windows.Forms.TextBox()
        Me.movimentacaoCodigoNomeEpiTextBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.notaFiscalTextBox = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.fornecedorTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.quantidadeEntradaTextBox = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.movimentoGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tipoMovimentacaoComboBox = New System.Windows.Forms.ComboBox()
        Me.dataMovimentacaoDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.dataMovimentacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.codigoMovimetacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.cadastroTabPage.SuspendLayout()
        Me.usoTabPage.SuspendLayout()
        CType(Me.selecaoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.selecaoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.movimentacaoTabPage.SuspendLayout()
        Me.saidaGroupBox.SuspendLayout()
        CType(Me.movimentoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.movimentoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.entradaGroupBox.SuspendLayout()
        Me.movimentoGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(629, 25)
        Me.botoesToolStrip.TabIndex = 1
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
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.imprimirButton.Visible = False
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.TabControl1)
        Me.principalPanel.Controls.Add(Me.Label7)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(604, 474)
        Me.principalPanel.TabIndex = 10
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.cadastroTabPage)
        Me.TabControl1.Controls.Add(Me.usoTabPage)
        Me.TabControl1.Controls.Add(Me.movimentacaoTabPage)
        Me.TabControl1.Location = New System.Drawing.Point(6, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(591, 442)
        Me.TabControl1.TabIndex = 23
        '
        'cadastroTabPage
        '
        Me.cadastroTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.cadastroTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cadastroTabPage.Controls.Add(Me.Label8)
        Me.cadastroTabPage.Controls.Add(Me.dataValidadeDateTimePicker)
        Me.cadastroTabPage.Controls.Add(Me.validadeUtilizacaoTextBox)
        Me.cadastroTabPage.Controls.Add(Me.Label4)
        Me.cadastroTabPage.Controls.Add(Me.dataValidadeTextBox)
        Me.cadastroTabPage.Controls.Add(Me.Label3)
        Me.cadastroTabPage.Controls.Add(Me.certificadoTextBox)
        Me.cadastroTabPage.Controls.Add(Me.Label1)
        Me.cadastroTabPage.Controls.Add(Me.cadastroCodigoTextBox)
        Me.cadastroTabPage.Controls.Add(Me.descricaoCadastroCodigoTextBox)
        Me.cadastroTabPage.Controls.Add(Me.label2)
        Me.cadastroTabPage.Location = New System.Drawing.Point(4, 22)
        Me.cadastroTabPage.Name = "cadastroTabPage"
        Me.cadastroTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.cadastroTabPage.Size = New System.Drawing.Size(583, 416)
        Me.cadastroTabPage.TabIndex = 0
        Me.cadastroTabPage.Text = "Cadastro"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(69, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Descrição*"
        '
        'dataValidadeDateTimePicker
        '
        Me.dataValidadeDateTimePicker.Location = New System.Drawing.Point(314, 67)
        Me.dataValidadeDateTimePicker.Name = "dataValidadeDateTimePicker"
        Me.dataValidadeDateTimePicker.Size = New System.Drawing.Size(19, 20)
        Me.dataValidadeDateTimePicker.TabIndex = 18
        '
        'validadeUtilizacaoTextBox
        '
        Me.validadeUtilizacaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.validadeUtilizacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.validadeUtilizacaoTextBox.Location = New System.Drawing.Point(339, 67)
        Me.validadeUtilizacaoTextBox.MaxLength = 8
        Me.validadeUtilizacaoTextBox.Name = "validadeUtilizacaoTextBox"
        Me.validadeUtilizacaoTextBox.Size = New System.Drawing.Size(235, 21)
        Me.validadeUtilizacaoTextBox.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(336, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(165, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Validade de utilização (em dias) *"
        '
        'dataValidadeTextBox
        '
        Me.dataValidadeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataValidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataValidadeTextBox.Location = New System.Drawing.Point(231, 67)
        Me.dataValidadeTextBox.MaxLength = 10
        Me.dataValidadeTextBox.Name = "dataValidadeTextBox"
        Me.dataValidadeTextBox.Size = New System.Drawing.Size(102, 21)
        Me.dataValidadeTextBox.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(228, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Validade do *"
        '
        'certificadoTextBox
        '
        Me.certificadoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.certificadoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.certificadoTextBox.Location = New System.Drawing.Point(12, 67)
        Me.certificadoTextBox.MaxLength = 8
        Me.certificadoTextBox.Name = "certificadoTextBox"
        Me.certificadoTextBox.Size = New System.Drawing.Size(213, 21)
        Me.certificadoTextBox.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Certificado de Aprovação *"
        '
        'cadastroCodigoTextBox
        '
        Me.cadastroCodigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cadastroCodigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cadastroCodigoTextBox.Location = New System.Drawing.Point(12, 23)
        Me.cadastroCodigoTextBox.MaxLength = 8
        Me.cadastroCodigoTextBox.Name = "cadastroCodigoTextBox"
        Me.cadastroCodigoTextBox.ReadOnly = True
        Me.cadastroCodigoTextBox.Size = New System.Drawing.Size(54, 21)
        Me.cadastroCodigoTextBox.TabIndex = 9
        '
        'descricaoCadastroCodigoTextBox
        '
        Me.descricaoCadastroCodigoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.descricaoCadastroCodigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCadastroCodigoTextBox.Location = New System.Drawing.Point(69, 23)
        Me.descricaoCadastroCodigoTextBox.MaxLength = 255
        Me.descricaoCadastroCodigoTextBox.Name = "descricaoCadastroCodigoTextBox"
        Me.descricaoCadastroCodigoTextBox.Size = New System.Drawing.Size(505, 21)
        Me.descricaoCadastroCodigoTextBox.TabIndex = 10
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(9, 6)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(46, 13)
        Me.label2.TabIndex = 11
        Me.label2.Text = "Codigo*"
        '
        'usoTabPage
        '
        Me.usoTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.usoTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.usoTabPage.Controls.Add(Me.selecionarButton)
        Me.usoTabPage.Controls.Add(Me.codigoEpiTextBox)
        Me.usoTabPage.Controls.Add(Me.descricaoCodigoEpiTextBox)
        Me.usoTabPage.Controls.Add(Me.Label9)
        Me.usoTabPage.Controls.Add(Me.selecaoGridControl)
        Me.usoTabPage.Controls.Add(Me.selecioneTextBox)
        Me.usoTabPage.Controls.Add(Me.descricaoSelecioneTextBox)
        Me.usoTabPage.Controls.Add(Me.selecioneLabel)
        Me.usoTabPage.Controls.Add(Me.GroupBox1)
        Me.usoTabPage.Controls.Add(Me.codigoUsoTextBox)
        Me.usoTabPage.Controls.Add(Me.Label5)
        Me.usoTabPage.Location = New System.Drawing.Point(4, 22)
        Me.usoTabPage.Name = "usoTabPage"
        Me.usoTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.usoTabPage.Size = New System.Drawing.Size(583, 416)
        Me.usoTabPage.TabIndex = 1
        Me.usoTabPage.Text = "Uso"
        '
        'selecionarButton
        '
        Me.selecionarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selecionarButton.Image = My.Resources.Resources.add
        Me.selecionarButton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.selecionarButton.Location = New System.Drawing.Point(488, 124)
        Me.selecionarButton.Name = "selecionarButton"
        Me.selecionarButton.Size = New System.Drawing.Size(84, 23)
        Me.selecionarButton.TabIndex = 99
        Me.selecionarButton.Text = "Selecionar"
        Me.selecionarButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.selecionarButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.selecionarButton.UseVisualStyleBackColor = True
        '
        'codigoEpiTextBox
        '
        Me.codigoEpiTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoEpiTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoEpiTextBox.Location = New System.Drawing.Point(12, 81)
        Me.codigoEpiTextBox.MaxLength = 8
        Me.codigoEpiTextBox.Name = "codigoEpiTextBox"
        Me.codigoEpiTextBox.Size = New System.Drawing.Size(59, 21)
        Me.codigoEpiTextBox.TabIndex = 96
        '
        'descricaoCodigoEpiTextBox
        '
        Me.descricaoCodigoEpiTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoCodigoEpiTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCodigoEpiTextBox.Location = New System.Drawing.Point(74, 81)
        Me.descricaoCodigoEpiTextBox.MaxLength = 255
        Me.descricaoCodigoEpiTextBox.Name = "descricaoCodigoEpiTextBox"
        Me.descricaoCodigoEpiTextBox.ReadOnly = True
        Me.descricaoCodigoEpiTextBox.Size = New System.Drawing.Size(498, 21)
        Me.descricaoCodigoEpiTextBox.TabIndex = 97
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 98
        Me.Label9.Text = "Codigo EPI*"
        '
        'selecaoGridControl
        '
        Me.selecaoGridControl.Location = New System.Drawing.Point(12, 152)
        Me.selecaoGridControl.MainView = Me.selecaoGridView
        Me.selecaoGridControl.Name = "selecaoGridControl"
        Me.selecaoGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit3})
        Me.selecaoGridControl.Size = New System.Drawing.Size(560, 256)
        Me.selecaoGridControl.TabIndex = 95
        Me.selecaoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.selecaoGridView})
        '
        'selecaoGridView
        '
        Me.selecaoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colImageDelete, Me.colChapa, Me.colNomeFuncionario, Me.colRepresentividade, Me.colTipo, Me.colAtribuicao, Me.colMandato, Me.colDataInicio, Me.colDataFim, Me.colCipa})
        Me.selecaoGridView.GridControl = Me.selecaoGridControl
        Me.selecaoGridView.Name = "selecaoGridView"
        Me.selecaoGridView.OptionsCustomization.AllowColumnMoving = False
        Me.selecaoGridView.OptionsCustomization.AllowColumnResizing = False
        Me.selecaoGridView.OptionsCustomization.AllowFilter = False
        Me.selecaoGridView.OptionsCustomization.AllowGroup = False
        Me.selecaoGridView.OptionsCustomization.AllowSort = False
        Me.selecaoGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.selecaoGridView.OptionsView.ShowGroupPanel = False
        Me.selecaoGridView.OptionsView.ShowIndicator = False
        '
        'colImageDelete
        '
        Me.colImageDelete.ColumnEdit = Me.RepositoryItemCheckEdit3
        Me.colImageDelete.Name = "colImageDelete"
        Me.colImageDelete.OptionsColumn.AllowEdit = False
        Me.colImageDelete.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.colImageDelete.OptionsColumn.AllowIncrementalSearch = False
        Me.colImageDelete.OptionsColumn.AllowMove = False
        Me.colImageDelete.OptionsColumn.AllowShowHide = False
        Me.colImageDelete.OptionsColumn.AllowSize = False
        Me.colImageDelete.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colImageDelete.OptionsColumn.FixedWidth = True
        Me.colImageDelete.OptionsColumn.ReadOnly = True
        Me.colImageDelete.OptionsFilter.AllowAutoFilter = False
        Me.colImageDelete.OptionsFilter.AllowFilter = False
        Me.colImageDelete.Visible = True
        Me.colImageDelete.VisibleIndex = 2
        Me.colImageDelete.Width = 25
        '
        'RepositoryItemCheckEdit3
        '
        Me.RepositoryItemCheckEdit3.AutoHeight = False
        Me.RepositoryItemCheckEdit3.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit3.Name = "RepositoryItemCheckEdit3"
        Me.RepositoryItemCheckEdit3.PictureChecked = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit3.PictureGrayed = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit3.PictureUnchecked = My.Resources.Resources.excluirButton
        '
        'colChapa
        '
        Me.colChapa.FieldName = "Chapa"
        Me.colChapa.Name = "colChapa"
        Me.colChapa.OptionsColumn.AllowEdit = False
        Me.colChapa.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.colChapa.OptionsColumn.AllowIncrementalSearch = False
        Me.colChapa.OptionsColumn.AllowMove = False
        Me.colChapa.OptionsColumn.AllowShowHide = False
        Me.colChapa.OptionsColumn.AllowSize = False
        Me.colChapa.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colChapa.OptionsColumn.FixedWidth = True
        Me.colChapa.OptionsColumn.ReadOnly = True
        Me.colChapa.OptionsFilter.AllowAutoFilter = False
        Me.colChapa.OptionsFilter.AllowFilter = False
        Me.colChapa.Visible = True
        Me.colChapa.VisibleIndex = 0
        Me.colChapa.Width = 47
        '
        'colNomeFuncionario
        '
        Me.colNomeFuncionario.FieldName = "NomeFuncionario"
        Me.colNomeFuncionario.Name = "colNomeFuncionario"
        Me.colNomeFuncionario.OptionsColumn.AllowEdit = False
        Me.colNomeFuncionario.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.colNomeFuncionario.OptionsColumn.AllowIncrementalSearch = False
        Me.colNomeFuncionario.OptionsColumn.AllowMove = False
        Me.colNomeFuncionario.OptionsColumn.AllowShowHide = False
        Me.colNomeFuncionario.OptionsColumn.AllowSize = False
        Me.colNomeFuncionario.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colNomeFuncionario.OptionsColumn.FixedWidth = True
        Me.colNomeFuncionario.OptionsColumn.ReadOnly = True
        Me.colNomeFuncionario.OptionsFilter.AllowAutoFilter = False
        Me.colNomeFuncionario.OptionsFilter.AllowFilter = False
        Me.colNomeFuncionario.Visible = True
        Me.colNomeFuncionario.VisibleIndex = 1
        Me.colNomeFuncionario.Width = 562
        '
        'colRepresentividade
        '
        Me.colRepresentividade.FieldName = "Representividade"
        Me.colRepresentividade.Name = "colRepresentividade"
        '
        'colTipo
        '
        Me.colTipo.FieldName = "Tipo"
        Me.colTipo.Name = "colTipo"
        '
        'colAtribuicao
        '
        Me.colAtribuicao.FieldName = "Atribuicao"
        Me.colAtribuicao.Name = "colAtribuicao"
        '
        'colMandato
        '
        Me.colMandato.FieldName = "Mandato"
        Me.colMandato.Name = "colMandato"
        '
        'colDataInicio
        '
        Me.colDataInicio.FieldName = "DataInicio"
        Me.colDataInicio.Name = "colDataInicio"
        '
        'colDataFim
        '
        Me.colDataFim.FieldName = "DataFim"
        Me.colDataFim.Name = "colDataFim"
        '
        'colCipa
        '
        Me.colCipa.FieldName = "Cipa"
        Me.colCipa.Name = "colCipa"
        '
        'selecioneTextBox
        '
        Me.selecioneTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.selecioneTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selecioneTextBox.Location = New System.Drawing.Point(12, 125)
        Me.selecioneTextBox.MaxLength = 8
        Me.selecioneTextBox.Name = "selecioneTextBox"
        Me.selecioneTextBox.Size = New System.Drawing.Size(59, 21)
        Me.selecioneTextBox.TabIndex = 16
        '
        'descricaoSelecioneTextBox
        '
        Me.descricaoSelecioneTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSelecioneTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSelecioneTextBox.Location = New System.Drawing.Point(74, 125)
        Me.descricaoSelecioneTextBox.MaxLength = 255
        Me.descricaoSelecioneTextBox.Name = "descricaoSelecioneTextBox"
        Me.descricaoSelecioneTextBox.ReadOnly = True
        Me.descricaoSelecioneTextBox.Size = New System.Drawing.Size(408, 21)
        Me.descricaoSelecioneTextBox.TabIndex = 17
        '
        'selecioneLabel
        '
        Me.selecioneLabel.AutoSize = True
        Me.selecioneLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selecioneLabel.Location = New System.Drawing.Point(9, 108)
        Me.selecioneLabel.Name = "selecioneLabel"
        Me.selecioneLabel.Size = New System.Drawing.Size(62, 13)
        Me.selecioneLabel.TabIndex = 18
        Me.selecioneLabel.Text = "Funcionario"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.localTrabalhoRadioButton)
        Me.GroupBox1.Controls.Add(Me.funcaoRadioButton)
        Me.GroupBox1.Controls.Add(Me.secaoRadioButton)
        Me.GroupBox1.Controls.Add(Me.secretariaRadioButton)
        Me.GroupBox1.Controls.Add(Me.funcionarioRadioButton)
        Me.GroupBox1.Location = New System.Drawing.Point(79, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(493, 51)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'localTrabalhoRadioButton
        '
        Me.localTrabalhoRadioButton.AutoSize = True
        Me.localTrabalhoRadioButton.Location = New System.Drawing.Point(300, 19)
        Me.localTrabalhoRadioButton.Name = "localTrabalhoRadioButton"
        Me.localTrabalhoRadioButton.Size = New System.Drawing.Size(111, 17)
        Me.localTrabalhoRadioButton.TabIndex = 20
        Me.localTrabalhoRadioButton.Text = "Local de Trabalho"
        Me.localTrabalhoRadioButton.UseVisualStyleBackColor = True
        '
        'funcaoRadioButton
        '
        Me.funcaoRadioButton.AutoSize = True
        Me.funcaoRadioButton.Location = New System.Drawing.Point(233, 19)
        Me.funcaoRadioButton.Name = "funcaoRadioButton"
        Me.funcaoRadioButton.Size = New System.Drawing.Size(61, 17)
        Me.funcaoRadioButton.TabIndex = 19
        Me.funcaoRadioButton.Text = "Função"
        Me.funcaoRadioButton.UseVisualStyleBackColor = True
        '
        'secaoRadioButton
        '
        Me.secaoRadioButton.AutoSize = True
        Me.secaoRadioButton.Location = New System.Drawing.Point(171, 19)
        Me.secaoRadioButton.Name = "secaoRadioButton"
        Me.secaoRadioButton.Size = New System.Drawing.Size(56, 17)
        Me.secaoRadioButton.TabIndex = 18
        Me.secaoRadioButton.Text = "Seção"
        Me.secaoRadioButton.UseVisualStyleBackColor = True
        '
        'secretariaRadioButton
        '
        Me.secretariaRadioButton.AutoSize = True
        Me.secretariaRadioButton.Location = New System.Drawing.Point(92, 19)
        Me.secretariaRadioButton.Name = "secretariaRadioButton"
        Me.secretariaRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.secretariaRadioButton.TabIndex = 17
        Me.secretariaRadioButton.Text = "Secretaria"
        Me.secretariaRadioButton.UseVisualStyleBackColor = True
        '
        'funcionarioRadioButton
        '
        Me.funcionarioRadioButton.AutoSize = True
        Me.funcionarioRadioButton.Checked = True
        Me.funcionarioRadioButton.Location = New System.Drawing.Point(6, 19)
        Me.funcionarioRadioButton.Name = "funcionarioRadioButton"
        Me.funcionarioRadioButton.Size = New System.Drawing.Size(80, 17)
        Me.funcionarioRadioButton.TabIndex = 16
        Me.funcionarioRadioButton.TabStop = True
        Me.funcionarioRadioButton.Text = "Funcionário"
        Me.funcionarioRadioButton.UseVisualStyleBackColor = True
        '
        'codigoUsoTextBox
        '
        Me.codigoUsoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoUsoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoUsoTextBox.Location = New System.Drawing.Point(12, 23)
        Me.codigoUsoTextBox.MaxLength = 8
        Me.codigoUsoTextBox.Name = "codigoUsoTextBox"
        Me.codigoUsoTextBox.ReadOnly = True
        Me.codigoUsoTextBox.Size = New System.Drawing.Size(59, 21)
        Me.codigoUsoTextBox.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Codigo*"
        '
        'movimentacaoTabPage
        '
        Me.movimentacaoTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.movimentacaoTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.movimentacaoTabPage.Controls.Add(Me.saidaGroupBox)
        Me.movimentacaoTabPage.Controls.Add(Me.entradaGroupBox)
        Me.movimentacaoTabPage.Controls.Add(Me.movimentoGroupBox)
        Me.movimentacaoTabPage.Location = New System.Drawing.Point(4, 22)
        Me.movimentacaoTabPage.Name = "movimentacaoTabPage"
        Me.movimentacaoTabPage.Size = New System.Drawing.Size(583, 416)
        Me.movimentacaoTabPage.TabIndex = 2
        Me.movimentacaoTabPage.Text = "Movimentação"
        '
        'saidaGroupBox
        '
        Me.saidaGroupBox.Controls.Add(Me.dataSubtituicaoDateTimePicker)
        Me.saidaGroupBox.Controls.Add(Me.dataSubtituicaoTextBox)
        Me.saidaGroupBox.Controls.Add(Me.Label19)
        Me.saidaGroupBox.Controls.Add(Me.quantidadeSaidaTextBox)
        Me.saidaGroupBox.Controls.Add(Me.Label18)
        Me.saidaGroupBox.Controls.Add(Me.movimentacaoSelecionarButton)
        Me.saidaGroupBox.Controls.Add(Me.nomeEquipamentoTextBox)
        Me.saidaGroupBox.Controls.Add(Me.equipamentoTextBox)
        Me.saidaGroupBox.Controls.Add(Me.Label16)
        Me.saidaGroupBox.Controls.Add(Me.movimentoGridControl)
        Me.saidaGroupBox.Controls.Add(Me.funcionarioTextBox)
        Me.saidaGroupBox.Controls.Add(Me.nomeFuncionarioTextBox)
        Me.saidaGroupBox.Controls.Add(Me.Label15)
        Me.saidaGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saidaGroupBox.Location = New System.Drawing.Point(6, 183)
        Me.saidaGroupBox.Name = "saidaGroupBox"
        Me.saidaGroupBox.Size = New System.Drawing.Size(569, 225)
        Me.saidaGroupBox.TabIndex = 2
        Me.saidaGroupBox.TabStop = False
        Me.saidaGroupBox.Text = "Saída"
        '
        'dataSubtituicaoDateTimePicker
        '
        Me.dataSubtituicaoDateTimePicker.Location = New System.Drawing.Point(450, 80)
        Me.dataSubtituicaoDateTimePicker.Name = "dataSubtituicaoDateTimePicker"
        Me.dataSubtituicaoDateTimePicker.Size = New System.Drawing.Size(19, 20)
        Me.dataSubtituicaoDateTimePicker.TabIndex = 106
        '
        'dataSubtituicaoTextBox
        '
        Me.dataSubtituicaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataSubtituicaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataSubtituicaoTextBox.Location = New System.Drawing.Point(358, 80)
        Me.dataSubtituicaoTextBox.MaxLength = 10
        Me.dataSubtituicaoTextBox.Name = "dataSubtituicaoTextBox"
        Me.dataSubtituicaoTextBox.Size = New System.Drawing.Size(111, 21)
        Me.dataSubtituicaoTextBox.TabIndex = 104
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(355, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(99, 13)
        Me.Label19.TabIndex = 105
        Me.Label19.Text = "Data Subtitutição *"
        '
        'quantidadeSaidaTextBox
        '
        Me.quantidadeSaidaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.quantidadeSaidaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quantidadeSaidaTextBox.Location = New System.Drawing.Point(263, 80)
        Me.quantidadeSaidaTextBox.MaxLength = 8
        Me.quantidadeSaidaTextBox.Name = "quantidadeSaidaTextBox"
        Me.quantidadeSaidaTextBox.Size = New System.Drawing.Size(89, 21)
        Me.quantidadeSaidaTextBox.TabIndex = 102
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(260, 63)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 13)
        Me.Label18.TabIndex = 103
        Me.Label18.Text = "Quantidade"
        '
        'movimentacaoSelecionarButton
        '
        Me.movimentacaoSelecionarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.movimentacaoSelecionarButton.Image = My.Resources.Resources.add
        Me.movimentacaoSelecionarButton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.movimentacaoSelecionarButton.Location = New System.Drawing.Point(475, 79)
        Me.movimentacaoSelecionarButton.Name = "movimentacaoSelecionarButton"
        Me.movimentacaoSelecionarButton.Size = New System.Drawing.Size(84, 23)
        Me.movimentacaoSelecionarButton.TabIndex = 101
        Me.movimentacaoSelecionarButton.Text = "Selecionar"
        Me.movimentacaoSelecionarButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.movimentacaoSelecionarButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.movimentacaoSelecionarButton.UseVisualStyleBackColor = True
        '
        'nomeEquipamentoTextBox
        '
        Me.nomeEquipamentoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeEquipamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeEquipamentoTextBox.Location = New System.Drawing.Point(75, 80)
        Me.nomeEquipamentoTextBox.MaxLength = 8
        Me.nomeEquipamentoTextBox.Name = "nomeEquipamentoTextBox"
        Me.nomeEquipamentoTextBox.ReadOnly = True
        Me.nomeEquipamentoTextBox.Size = New System.Drawing.Size(182, 21)
        Me.nomeEquipamentoTextBox.TabIndex = 99
        '
        'equipamentoTextBox
        '
        Me.equipamentoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.equipamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.equipamentoTextBox.Location = New System.Drawing.Point(12, 80)
        Me.equipamentoTextBox.MaxLength = 8
        Me.equipamentoTextBox.Name = "equipamentoTextBox"
        Me.equipamentoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.equipamentoTextBox.TabIndex = 97
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 63)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 13)
        Me.Label16.TabIndex = 98
        Me.Label16.Text = "Equipamento"
        '
        'movimentoGridControl
        '
        Me.movimentoGridControl.Location = New System.Drawing.Point(12, 108)
        Me.movimentoGridControl.MainView = Me.movimentoGridView
        Me.movimentoGridControl.Name = "movimentoGridControl"
        Me.movimentoGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.movimentoGridControl.Size = New System.Drawing.Size(547, 107)
        Me.movimentoGridControl.TabIndex = 96
        Me.movimentoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.movimentoGridView})
        '
        'movimentoGridView
        '
        Me.movimentoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colImageDelete2, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5})
        Me.movimentoGridView.GridControl = Me.movimentoGridControl
        Me.movimentoGridView.Name = "movimentoGridView"
        Me.movimentoGridView.OptionsCustomization.AllowColumnMoving = False
        Me.movimentoGridView.OptionsCustomization.AllowColumnResizing = False
        Me.movimentoGridView.OptionsCustomization.AllowFilter = False
        Me.movimentoGridView.OptionsCustomization.AllowGroup = False
        Me.movimentoGridView.OptionsCustomization.AllowSort = False
        Me.movimentoGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.movimentoGridView.OptionsView.ShowGroupPanel = False
        Me.movimentoGridView.OptionsView.ShowIndicator = False
        '
        'colImageDelete2
        '
        Me.colImageDelete2.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.colImageDelete2.Name = "colImageDelete2"
        Me.colImageDelete2.OptionsColumn.AllowEdit = False
        Me.colImageDelete2.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.colImageDelete2.OptionsColumn.AllowIncrementalSearch = False
        Me.colImageDelete2.OptionsColumn.AllowMove = False
        Me.colImageDelete2.OptionsColumn.AllowShowHide = False
        Me.colImageDelete2.OptionsColumn.AllowSize = False
        Me.colImageDelete2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.colImageDelete2.OptionsColumn.FixedWidth = True
        Me.colImageDelete2.OptionsColumn.ReadOnly = True
        Me.colImageDelete2.OptionsFilter.AllowAutoFilter = False
        Me.colImageDelete2.OptionsFilter.AllowFilter = False
        Me.colImageDelete2.Visible = True
        Me.colImageDelete2.VisibleIndex = 4
        Me.colImageDelete2.Width = 25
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
        'GridColumn2
        '
        Me.GridColumn2.FieldName = "CodigoEpi"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn2.OptionsColumn.AllowIncrementalSearch = False
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.OptionsColumn.AllowShowHide = False
        Me.GridColumn2.OptionsColumn.AllowSize = False
        Me.GridColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn2.OptionsColumn.FixedWidth = True
        Me.GridColumn2.OptionsColumn.ReadOnly = True
        Me.GridColumn2.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn2.OptionsFilter.AllowFilter = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 129
        '
        'GridColumn3
        '
        Me.GridColumn3.FieldName = "NomeEpi"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn3.OptionsColumn.AllowIncrementalSearch = False
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.OptionsColumn.AllowShowHide = False
        Me.GridColumn3.OptionsColumn.AllowSize = False
        Me.GridColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn3.OptionsColumn.FixedWidth = True
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn3.OptionsFilter.AllowFilter = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 145
        '
        'GridColumn4
        '
        Me.GridColumn4.FieldName = "Quantidade"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 462
        '
        'GridColumn5
        '
        Me.GridColumn5.FieldName = "Subtituicao"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 323
        '
        'funcionarioTextBox
        '
        Me.funcionarioTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.funcionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioTextBox.Location = New System.Drawing.Point(12, 36)
        Me.funcionarioTextBox.MaxLength = 8
        Me.funcionarioTextBox.Name = "funcionarioTextBox"
        Me.funcionarioTextBox.Size = New System.Drawing.Size(59, 21)
        Me.funcionarioTextBox.TabIndex = 19
        '
        'nomeFuncionarioTextBox
        '
        Me.nomeFuncionarioTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeFuncionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeFuncionarioTextBox.Location = New System.Drawing.Point(74, 36)
        Me.nomeFuncionarioTextBox.MaxLength = 255
        Me.nomeFuncionarioTextBox.Name = "nomeFuncionarioTextBox"
        Me.nomeFuncionarioTextBox.ReadOnly = True
        Me.nomeFuncionarioTextBox.Size = New System.Drawing.Size(485, 21)
        Me.nomeFuncionarioTextBox.TabIndex = 20
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(9, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 13)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Funcionário"
        '
        'entradaGroupBox
        '
        Me.entradaGroupBox.Controls.Add(Me.movimentacaoCodigoEpiTextBox)
        Me.entradaGroupBox.Controls.Add(Me.movimentacaoCodigoNomeEpiTextBox)
        Me.entradaGroupBox.Controls.Add(Me.Label17)
        Me.entradaGroupBox.Controls.Add(Me.notaFiscalTextBox)
        Me.entradaGroupBox.Controls.Add(Me.Label14)
        Me.entradaGroupBox.Controls.Add(Me.fornecedorTextBox)
        Me.entradaGroupBox.Controls.Add(Me.Label13)
        Me.entradaGroupBox.Controls.Add(Me.quantidadeEntradaTextBox)
        Me.entradaGroupBox.Controls.Add(Me.Label12)
        Me.entradaGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.entradaGroupBox.Location = New System.Drawing.Point(6, 70)
        Me.entradaGroupBox.Name = "entradaGroupBox"
        Me.entradaGroupBox.Size = New System.Drawing.Size(569, 112)
        Me.entradaGroupBox.TabIndex = 1
        Me.entradaGroupBox.TabStop = False
        Me.entradaGroupBox.Text = "Entrada"
        '
        'movimentacaoCodigoEpiTextBox
        '
        Me.movimentacaoCodigoEpiTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.movimentacaoCodigoEpiTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.movimentacaoCodigoEpiTextBox.Location = New System.Drawing.Point(12, 80)
        Me.movimentacaoCodigoEpiTextBox.MaxLength = 8
        Me.movimentacaoCodigoEpiTextBox.Name = "movimentacaoCodigoEpiTextBox"
        Me.movimentacaoCodigoEpiTextBox.Size = New System.Drawing.Size(58, 21)
        Me.movimentacaoCodigoEpiTextBox.TabIndex = 105
        '
        'movimentacaoCodigoNomeEpiTextBox
        '
        Me.movimentacaoCodigoNomeEpiTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.movimentacaoCodigoNomeEpiTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.movimentacaoCodigoNomeEpiTextBox.Location = New System.Drawing.Point(73, 80)
        Me.movimentacaoCodigoNomeEpiTextBox.MaxLength = 255
        Me.movimentacaoCodigoNomeEpiTextBox.Name = "movimentacaoCodigoNomeEpiTextBox"
        Me.movimentacaoCodigoNomeEpiTextBox.ReadOnly = True
        Me.movimentacaoCodigoNomeEpiTextBox.Size = New System.Drawing.Size(486, 21)
        Me.movimentacaoCodigoNomeEpiTextBox.TabIndex = 106
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 63)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 13)
        Me.Label17.TabIndex = 107
        Me.Label17.Text = "Codigo EPI*"
        '
        'notaFiscalTextBox
        '
        Me.notaFiscalTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.notaFiscalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.notaFiscalTextBox.Location = New System.Drawing.Point(353, 36)
        Me.notaFiscalTextBox.MaxLength = 8
        Me.notaFiscalTextBox.Name = "notaFiscalTextBox"
        Me.notaFiscalTextBox.Size = New System.Drawing.Size(206, 21)
        Me.notaFiscalTextBox.TabIndex = 23
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(353, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(20, 13)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "NF"
        '
        'fornecedorTextBox
        '
        Me.fornecedorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.fornecedorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fornecedorTextBox.Location = New System.Drawing.Point(81, 36)
        Me.fornecedorTextBox.MaxLength = 8
        Me.fornecedorTextBox.Name = "fornecedorTextBox"
        Me.fornecedorTextBox.Size = New System.Drawing.Size(266, 21)
        Me.fornecedorTextBox.TabIndex = 21
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(81, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 13)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Fornecedor"
        '
        'quantidadeEntradaTextBox
        '
        Me.quantidadeEntradaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.quantidadeEntradaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quantidadeEntradaTextBox.Location = New System.Drawing.Point(12, 36)
        Me.quantidadeEntradaTextBox.MaxLength = 8
        Me.quantidadeEntradaTextBox.Name = "quantidadeEntradaTextBox"
        Me.quantidadeEntradaTextBox.Size = New System.Drawing.Size(63, 21)
        Me.quantidadeEntradaTextBox.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(9, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Quantidade"
        '
        'movimentoGroupBox
        '
        Me.movimentoGroupBox.Controls.Add(Me.Label11)
        Me.movimentoGroupBox.Controls.Add(Me.tipoMovimentacaoComboBox)
        Me.movimentoGroupBox.Controls.Add(Me.dataMovimentacaoDateTimePicker)
        Me.movimentoGroupBox.Controls.Add(Me.dataMovimentacaoTextBox)
        Me.movimentoGroupBox.Controls.Add(Me.Label10)
        Me.movimentoGroupBox.Controls.Add(Me.codigoMovimetacaoTextBox)
        Me.movimentoGroupBox.Controls.Add(Me.Label6)
        Me.movimentoGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.movimentoGroupBox.Name = "movimentoGroupBox"
        Me.movimentoGroupBox.Size = New System.Drawing.Size(569, 63)
        Me.movimentoGroupBox.TabIndex = 0
        Me.movimentoGroupBox.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(206, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(114, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Tipo de Movimentação"
        '
        'tipoMovimentacaoComboBox
        '
        Me.tipoMovimentacaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoMovimentacaoComboBox.FormattingEnabled = True
        Me.tipoMovimentacaoComboBox.Items.AddRange(New Object() {"Entrada", "Saída"})
        Me.tipoMovimentacaoComboBox.Location = New System.Drawing.Point(209, 33)
        Me.tipoMovimentacaoComboBox.Name = "tipoMovimentacaoComboBox"
        Me.tipoMovimentacaoComboBox.Size = New System.Drawing.Size(136, 21)
        Me.tipoMovimentacaoComboBox.TabIndex = 22
        '
        'dataMovimentacaoDateTimePicker
        '
        Me.dataMovimentacaoDateTimePicker.Location = New System.Drawing.Point(184, 33)
        Me.dataMovimentacaoDateTimePicker.Name = "dataMovimentacaoDateTimePicker"
        Me.dataMovimentacaoDateTimePicker.Size = New System.Drawing.Size(19, 20)
        Me.dataMovimentacaoDateTimePicker.TabIndex = 21
        '
        'dataMovimentacaoTextBox
        '
        Me.dataMovimentacaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataMovimentacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataMovimentacaoTextBox.Location = New System.Drawing.Point(77, 33)
        Me.dataMovimentacaoTextBox.MaxLength = 10
        Me.dataMovimentacaoTextBox.Name = "dataMovimentacaoTextBox"
        Me.dataMovimentacaoTextBox.Size = New System.Drawing.Size(126, 21)
        Me.dataMovimentacaoTextBox.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(74, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(126, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Data da Movimentação *"
        '
        'codigoMovimetacaoTextBox
        '
        Me.codigoMovimetacaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoMovimetacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoMovimetacaoTextBox.Location = New System.Drawing.Point(12, 33)
        Me.codigoMovimetacaoTextBox.MaxLength = 8
        Me.codigoMovimetacaoTextBox.Name = "codigoMovimetacaoTextBox"
        Me.codigoMovimetacaoTextBox.ReadOnly = True
        Me.codigoMovimetacaoTextBox.Size = New System.Drawing.Size(59, 21)
        Me.codigoMovimetacaoTextBox.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Codigo*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(479, 452)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "* Campos obrigatórios"
        '
        'EquipamentoProtecaoIndividualForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 516)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "EquipamentoProtecaoIndividualForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Equipamento de Proteção Individual  [EquipamentoProtecaoIndividualForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.cadastroTabPage.ResumeLayout(False)
        Me.cadastroTabPage.PerformLayout()
        Me.usoTabPage.ResumeLayout(False)
        Me.usoTabPage.PerformLayout()
        CType(Me.selecaoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.selecaoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.movimentacaoTabPage.ResumeLayout(False)
        Me.saidaGroupBox.ResumeLayout(False)
        Me.saidaGroupBox.PerformLayout()
        CType(Me.movimentoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.movimentoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.entradaGroupBox.ResumeLayout(False)
        Me.entradaGroupBox.PerformLayout()
        Me.movimentoGroupBox.ResumeLayout(False)
        Me.movimentoGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

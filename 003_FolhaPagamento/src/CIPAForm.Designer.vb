Partial Class CIPAForm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPAForm))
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
        Me.principalTabControl = New System.Windows.Forms.TabControl()
        Me.cadastroTabPage = New System.Windows.Forms.TabPage()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.nomeCadastroTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoTreinamentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.responsavelCapacitorTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dataFinalTreinamentoDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.dataFinalTreinamentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dataInicialTreinamentoDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.dataInicialTreinamentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cadastroObservacoesTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dataFinalMandatoDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.dataFinalMandatoTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dataInicialMandatoDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.dataInicialMandatoTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dataEleicaoDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.dataEleicaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.codigoCadastroTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.integrantesTabPage = New System.Windows.Forms.TabPage()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.integrantesGridControl = New DevExpress.XtraGrid.GridControl()
        Me.CIPAIntegranteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.integrantesGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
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
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dataInicioIntegranteDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dataInicioIntegranteTextBox = New System.Windows.Forms.TextBox()
        Me.mandatoComboBox = New System.Windows.Forms.ComboBox()
        Me.atribicaoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tipoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.representividadeComboBox = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.descricaoFuncionarioTextBox = New System.Windows.Forms.TextBox()
        Me.codigoFuncionarioTextBox = New System.Windows.Forms.TextBox()
        Me.integrantesIncluirButton = New System.Windows.Forms.Button()
        Me.acoesTabPage = New System.Windows.Forms.TabPage()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.acaoGridControl = New DevExpress.XtraGrid.GridControl()
        Me.CIPAAcaoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.acaoGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colImageDelete1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipo1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataPrevista = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colObservacoes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataRealizacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colConclusaoResumida = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDocumento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.acaoIncluirButton = New System.Windows.Forms.Button()
        Me.conclusaoResumidaTextBox = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.dataRealizacaoDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.dataRealizacaoTextBox = New System.Windows.Forms.TextBox()
        Me.acaoObservacoesTextBox = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dataPrevistaDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.dataPrevistaTextBox = New System.Windows.Forms.TextBox()
        Me.acaoTipoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.acaoDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.codigoAcaoTextBox = New System.Windows.Forms.TextBox()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalTabControl.SuspendLayout()
        Me.cadastroTabPage.SuspendLayout()
        Me.integrantesTabPage.SuspendLayout()
        CType(Me.integrantesGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CIPAIntegranteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.integrantesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.acoesTabPage.SuspendLayout()
        CType(Me.acaoGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CIPAAcaoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.acaoGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalPanel.SuspendLayout()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(724, 25)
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
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'principalTabControl
        '
        Me.principalTabControl.Controls.Add(Me.cadastroTabPage)
        Me.principalTabControl.Controls.Add(Me.integrantesTabPage)
        Me.principalTabControl.Controls.Add(Me.acoesTabPage)
        Me.principalTabControl.Location = New System.Drawing.Point(8, 7)
        Me.principalTabControl.Name = "principalTabControl"
        Me.principalTabControl.SelectedIndex = 0
        Me.principalTabControl.Size = New System.Drawing.Size(680, 263)
        Me.principalTabControl.TabIndex = 16
        '
        'cadastroTabPage
        '
        Me.cadastroTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.cadastroTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cadastroTabPage.Controls.Add(Me.ShapeContainer2)
        Me.cadastroTabPage.Controls.Add(Me.nomeCadastroTextBox)
        Me.cadastroTabPage.Controls.Add(Me.descricaoTreinamentoTextBox)
        Me.cadastroTabPage.Controls.Add(Me.Label1)
        Me.cadastroTabPage.Controls.Add(Me.responsavelCapacitorTextBox)
        Me.cadastroTabPage.Controls.Add(Me.Label10)
        Me.cadastroTabPage.Controls.Add(Me.dataFinalTreinamentoDateTimePicker)
        Me.cadastroTabPage.Controls.Add(Me.dataFinalTreinamentoTextBox)
        Me.cadastroTabPage.Controls.Add(Me.Label11)
        Me.cadastroTabPage.Controls.Add(Me.dataInicialTreinamentoDateTimePicker)
        Me.cadastroTabPage.Controls.Add(Me.dataInicialTreinamentoTextBox)
        Me.cadastroTabPage.Controls.Add(Me.Label12)
        Me.cadastroTabPage.Controls.Add(Me.cadastroObservacoesTextBox)
        Me.cadastroTabPage.Controls.Add(Me.Label9)
        Me.cadastroTabPage.Controls.Add(Me.dataFinalMandatoDateTimePicker)
        Me.cadastroTabPage.Controls.Add(Me.dataFinalMandatoTextBox)
        Me.cadastroTabPage.Controls.Add(Me.Label8)
        Me.cadastroTabPage.Controls.Add(Me.dataInicialMandatoDateTimePicker)
        Me.cadastroTabPage.Controls.Add(Me.dataInicialMandatoTextBox)
        Me.cadastroTabPage.Controls.Add(Me.Label6)
        Me.cadastroTabPage.Controls.Add(Me.dataEleicaoDateTimePicker)
        Me.cadastroTabPage.Controls.Add(Me.dataEleicaoTextBox)
        Me.cadastroTabPage.Controls.Add(Me.Label5)
        Me.cadastroTabPage.Controls.Add(Me.Label2)
        Me.cadastroTabPage.Controls.Add(Me.codigoCadastroTextBox)
        Me.cadastroTabPage.Controls.Add(Me.label3)
        Me.cadastroTabPage.Location = New System.Drawing.Point(4, 22)
        Me.cadastroTabPage.Name = "cadastroTabPage"
        Me.cadastroTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.cadastroTabPage.Size = New System.Drawing.Size(672, 237)
        Me.cadastroTabPage.TabIndex = 0
        Me.cadastroTabPage.Text = "Cadastro"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer2.Size = New System.Drawing.Size(664, 229)
        Me.ShapeContainer2.TabIndex = 70
        Me.ShapeContainer2.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(-1, 0)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(665, 229)
        '
        'nomeCadastroTextBox
        '
        Me.nomeCadastroTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.nomeCadastroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeCadastroTextBox.Location = New System.Drawing.Point(70, 23)
        Me.nomeCadastroTextBox.MaxLength = 255
        Me.nomeCadastroTextBox.Name = "nomeCadastroTextBox"
        Me.nomeCadastroTextBox.Size = New System.Drawing.Size(592, 21)
        Me.nomeCadastroTextBox.TabIndex = 46
        '
        'descricaoTreinamentoTextBox
        '
        Me.descricaoTreinamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoTreinamentoTextBox.Location = New System.Drawing.Point(9, 155)
        Me.descricaoTreinamentoTextBox.MaxLength = 255
        Me.descricaoTreinamentoTextBox.Multiline = True
        Me.descricaoTreinamentoTextBox.Name = "descricaoTreinamentoTextBox"
        Me.descricaoTreinamentoTextBox.Size = New System.Drawing.Size(653, 57)
        Me.descricaoTreinamentoTextBox.TabIndex = 69
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 13)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Descrição Resumido do Treinamento"
        '
        'responsavelCapacitorTextBox
        '
        Me.responsavelCapacitorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.responsavelCapacitorTextBox.Location = New System.Drawing.Point(264, 111)
        Me.responsavelCapacitorTextBox.MaxLength = 255
        Me.responsavelCapacitorTextBox.Name = "responsavelCapacitorTextBox"
        Me.responsavelCapacitorTextBox.Size = New System.Drawing.Size(398, 21)
        Me.responsavelCapacitorTextBox.TabIndex = 67
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(261, 94)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 13)
        Me.Label10.TabIndex = 66
        Me.Label10.Text = "Responsável Capacitador"
        '
        'dataFinalTreinamentoDateTimePicker
        '
        Me.dataFinalTreinamentoDateTimePicker.Location = New System.Drawing.Point(239, 111)
        Me.dataFinalTreinamentoDateTimePicker.Name = "dataFinalTreinamentoDateTimePicker"
        Me.dataFinalTreinamentoDateTimePicker.Size = New System.Drawing.Size(19, 21)
        Me.dataFinalTreinamentoDateTimePicker.TabIndex = 65
        '
        'dataFinalTreinamentoTextBox
        '
        Me.dataFinalTreinamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFinalTreinamentoTextBox.Location = New System.Drawing.Point(133, 111)
        Me.dataFinalTreinamentoTextBox.MaxLength = 10
        Me.dataFinalTreinamentoTextBox.Name = "dataFinalTreinamentoTextBox"
        Me.dataFinalTreinamentoTextBox.Size = New System.Drawing.Size(107, 21)
        Me.dataFinalTreinamentoTextBox.TabIndex = 64
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(130, 94)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 13)
        Me.Label11.TabIndex = 63
        Me.Label11.Text = "Data Final Treinamento"
        '
        'dataInicialTreinamentoDateTimePicker
        '
        Me.dataInicialTreinamentoDateTimePicker.Location = New System.Drawing.Point(108, 111)
        Me.dataInicialTreinamentoDateTimePicker.Name = "dataInicialTreinamentoDateTimePicker"
        Me.dataInicialTreinamentoDateTimePicker.Size = New System.Drawing.Size(19, 21)
        Me.dataInicialTreinamentoDateTimePicker.TabIndex = 62
        '
        'dataInicialTreinamentoTextBox
        '
        Me.dataInicialTreinamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicialTreinamentoTextBox.Location = New System.Drawing.Point(9, 111)
        Me.dataInicialTreinamentoTextBox.MaxLength = 10
        Me.dataInicialTreinamentoTextBox.Name = "dataInicialTreinamentoTextBox"
        Me.dataInicialTreinamentoTextBox.Size = New System.Drawing.Size(103, 21)
        Me.dataInicialTreinamentoTextBox.TabIndex = 61
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 94)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(123, 13)
        Me.Label12.TabIndex = 60
        Me.Label12.Text = "Data Inicial Treinamento"
        '
        'cadastroObservacoesTextBox
        '
        Me.cadastroObservacoesTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cadastroObservacoesTextBox.Location = New System.Drawing.Point(368, 67)
        Me.cadastroObservacoesTextBox.MaxLength = 255
        Me.cadastroObservacoesTextBox.Name = "cadastroObservacoesTextBox"
        Me.cadastroObservacoesTextBox.Size = New System.Drawing.Size(294, 21)
        Me.cadastroObservacoesTextBox.TabIndex = 59
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(365, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 13)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "Observações"
        '
        'dataFinalMandatoDateTimePicker
        '
        Me.dataFinalMandatoDateTimePicker.Location = New System.Drawing.Point(343, 67)
        Me.dataFinalMandatoDateTimePicker.Name = "dataFinalMandatoDateTimePicker"
        Me.dataFinalMandatoDateTimePicker.Size = New System.Drawing.Size(19, 21)
        Me.dataFinalMandatoDateTimePicker.TabIndex = 57
        '
        'dataFinalMandatoTextBox
        '
        Me.dataFinalMandatoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFinalMandatoTextBox.Location = New System.Drawing.Point(240, 67)
        Me.dataFinalMandatoTextBox.MaxLength = 10
        Me.dataFinalMandatoTextBox.Name = "dataFinalMandatoTextBox"
        Me.dataFinalMandatoTextBox.Size = New System.Drawing.Size(104, 21)
        Me.dataFinalMandatoTextBox.TabIndex = 56
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(237, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(117, 13)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Duração Final Mandato"
        '
        'dataInicialMandatoDateTimePicker
        '
        Me.dataInicialMandatoDateTimePicker.Location = New System.Drawing.Point(215, 67)
        Me.dataInicialMandatoDateTimePicker.Name = "dataInicialMandatoDateTimePicker"
        Me.dataInicialMandatoDateTimePicker.Size = New System.Drawing.Size(19, 21)
        Me.dataInicialMandatoDateTimePicker.TabIndex = 54
        '
        'dataInicialMandatoTextBox
        '
        Me.dataInicialMandatoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicialMandatoTextBox.Location = New System.Drawing.Point(113, 67)
        Me.dataInicialMandatoTextBox.MaxLength = 10
        Me.dataInicialMandatoTextBox.Name = "dataInicialMandatoTextBox"
        Me.dataInicialMandatoTextBox.Size = New System.Drawing.Size(103, 21)
        Me.dataInicialMandatoTextBox.TabIndex = 53
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(110, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(122, 13)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Duração Inicial Mandato"
        '
        'dataEleicaoDateTimePicker
        '
        Me.dataEleicaoDateTimePicker.Location = New System.Drawing.Point(88, 67)
        Me.dataEleicaoDateTimePicker.Name = "dataEleicaoDateTimePicker"
        Me.dataEleicaoDateTimePicker.Size = New System.Drawing.Size(19, 21)
        Me.dataEleicaoDateTimePicker.TabIndex = 51
        '
        'dataEleicaoTextBox
        '
        Me.dataEleicaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataEleicaoTextBox.Location = New System.Drawing.Point(9, 67)
        Me.dataEleicaoTextBox.MaxLength = 10
        Me.dataEleicaoTextBox.Name = "dataEleicaoTextBox"
        Me.dataEleicaoTextBox.Size = New System.Drawing.Size(80, 21)
        Me.dataEleicaoTextBox.TabIndex = 50
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Data da Eleição"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(64, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Nome *"
        '
        'codigoCadastroTextBox
        '
        Me.codigoCadastroTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoCadastroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoCadastroTextBox.Location = New System.Drawing.Point(9, 23)
        Me.codigoCadastroTextBox.MaxLength = 8
        Me.codigoCadastroTextBox.Name = "codigoCadastroTextBox"
        Me.codigoCadastroTextBox.ReadOnly = True
        Me.codigoCadastroTextBox.Size = New System.Drawing.Size(55, 21)
        Me.codigoCadastroTextBox.TabIndex = 44
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(6, 7)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(40, 13)
        Me.label3.TabIndex = 45
        Me.label3.Text = "Código"
        '
        'integrantesTabPage
        '
        Me.integrantesTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.integrantesTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.integrantesTabPage.Controls.Add(Me.ShapeContainer3)
        Me.integrantesTabPage.Controls.Add(Me.integrantesGridControl)
        Me.integrantesTabPage.Controls.Add(Me.Label17)
        Me.integrantesTabPage.Controls.Add(Me.dataInicioIntegranteDateTimePicker)
        Me.integrantesTabPage.Controls.Add(Me.Label16)
        Me.integrantesTabPage.Controls.Add(Me.dataInicioIntegranteTextBox)
        Me.integrantesTabPage.Controls.Add(Me.mandatoComboBox)
        Me.integrantesTabPage.Controls.Add(Me.atribicaoComboBox)
        Me.integrantesTabPage.Controls.Add(Me.Label15)
        Me.integrantesTabPage.Controls.Add(Me.tipoComboBox)
        Me.integrantesTabPage.Controls.Add(Me.Label14)
        Me.integrantesTabPage.Controls.Add(Me.Label13)
        Me.integrantesTabPage.Controls.Add(Me.representividadeComboBox)
        Me.integrantesTabPage.Controls.Add(Me.Label4)
        Me.integrantesTabPage.Controls.Add(Me.descricaoFuncionarioTextBox)
        Me.integrantesTabPage.Controls.Add(Me.codigoFuncionarioTextBox)
        Me.integrantesTabPage.Controls.Add(Me.integrantesIncluirButton)
        Me.integrantesTabPage.Location = New System.Drawing.Point(4, 22)
        Me.integrantesTabPage.Name = "integrantesTabPage"
        Me.integrantesTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.integrantesTabPage.Size = New System.Drawing.Size(672, 237)
        Me.integrantesTabPage.TabIndex = 1
        Me.integrantesTabPage.Text = "Integrantes"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame1})
        Me.ShapeContainer3.Size = New System.Drawing.Size(664, 229)
        Me.ShapeContainer3.TabIndex = 95
        Me.ShapeContainer3.TabStop = False
        '
        'principalFrame1
        '
        Me.principalFrame1.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Location = New System.Drawing.Point(-1, 0)
        Me.principalFrame1.Name = "principalFrame1"
        Me.principalFrame1.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Size = New System.Drawing.Size(665, 229)
        '
        'integrantesGridControl
        '
        Me.integrantesGridControl.DataSource = Me.CIPAIntegranteBindingSource
        Me.integrantesGridControl.Location = New System.Drawing.Point(9, 95)
        Me.integrantesGridControl.MainView = Me.integrantesGridView
        Me.integrantesGridControl.Name = "integrantesGridControl"
        Me.integrantesGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit3})
        Me.integrantesGridControl.Size = New System.Drawing.Size(649, 132)
        Me.integrantesGridControl.TabIndex = 94
        Me.integrantesGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.integrantesGridView})
        '
        'CIPAIntegranteBindingSource
        '
        Me.CIPAIntegranteBindingSource.DataSource = GetType(Business.CIPAIntegrante)
        '
        'integrantesGridView
        '
        Me.integrantesGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colImageDelete, Me.colChapa, Me.colNomeFuncionario, Me.colRepresentividade, Me.colTipo, Me.colAtribuicao, Me.colMandato, Me.colDataInicio, Me.colDataFim, Me.colCipa})
        Me.integrantesGridView.GridControl = Me.integrantesGridControl
        Me.integrantesGridView.Name = "integrantesGridView"
        Me.integrantesGridView.OptionsCustomization.AllowColumnMoving = False
        Me.integrantesGridView.OptionsCustomization.AllowColumnResizing = False
        Me.integrantesGridView.OptionsCustomization.AllowFilter = False
        Me.integrantesGridView.OptionsCustomization.AllowGroup = False
        Me.integrantesGridView.OptionsCustomization.AllowSort = False
        Me.integrantesGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.integrantesGridView.OptionsView.ShowGroupPanel = False
        Me.integrantesGridView.OptionsView.ShowIndicator = False
        '
        'colImageDelete
        '
        Me.colImageDelete.ColumnEdit = Me.RepositoryItemCheckEdit3
        Me.colImageDelete.Name = "colImageDelete"
        Me.colImageDelete.OptionsColumn.AllowEdit = False
        Me.colImageDelete.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colImageDelete.OptionsColumn.AllowIncrementalSearch = False
        Me.colImageDelete.OptionsColumn.AllowMove = False
        Me.colImageDelete.OptionsColumn.AllowShowHide = False
        Me.colImageDelete.OptionsColumn.AllowSize = False
        Me.colImageDelete.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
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
        Me.colChapa.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colChapa.OptionsColumn.AllowIncrementalSearch = False
        Me.colChapa.OptionsColumn.AllowMove = False
        Me.colChapa.OptionsColumn.AllowShowHide = False
        Me.colChapa.OptionsColumn.AllowSize = False
        Me.colChapa.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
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
        Me.colNomeFuncionario.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colNomeFuncionario.OptionsColumn.AllowIncrementalSearch = False
        Me.colNomeFuncionario.OptionsColumn.AllowMove = False
        Me.colNomeFuncionario.OptionsColumn.AllowShowHide = False
        Me.colNomeFuncionario.OptionsColumn.AllowSize = False
        Me.colNomeFuncionario.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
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
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(300, 51)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 13)
        Me.Label17.TabIndex = 93
        Me.Label17.Text = "Data de Início"
        '
        'dataInicioIntegranteDateTimePicker
        '
        Me.dataInicioIntegranteDateTimePicker.Location = New System.Drawing.Point(372, 68)
        Me.dataInicioIntegranteDateTimePicker.Name = "dataInicioIntegranteDateTimePicker"
        Me.dataInicioIntegranteDateTimePicker.Size = New System.Drawing.Size(19, 21)
        Me.dataInicioIntegranteDateTimePicker.TabIndex = 54
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(208, 51)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 13)
        Me.Label16.TabIndex = 92
        Me.Label16.Text = "Mandato"
        '
        'dataInicioIntegranteTextBox
        '
        Me.dataInicioIntegranteTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicioIntegranteTextBox.Location = New System.Drawing.Point(303, 68)
        Me.dataInicioIntegranteTextBox.MaxLength = 10
        Me.dataInicioIntegranteTextBox.Name = "dataInicioIntegranteTextBox"
        Me.dataInicioIntegranteTextBox.Size = New System.Drawing.Size(70, 21)
        Me.dataInicioIntegranteTextBox.TabIndex = 53
        '
        'mandatoComboBox
        '
        Me.mandatoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mandatoComboBox.FormattingEnabled = True
        Me.mandatoComboBox.Items.AddRange(New Object() {"Eleição", "Reeleição", "Indicação"})
        Me.mandatoComboBox.Location = New System.Drawing.Point(211, 68)
        Me.mandatoComboBox.Name = "mandatoComboBox"
        Me.mandatoComboBox.Size = New System.Drawing.Size(86, 21)
        Me.mandatoComboBox.TabIndex = 77
        '
        'atribicaoComboBox
        '
        Me.atribicaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.atribicaoComboBox.FormattingEnabled = True
        Me.atribicaoComboBox.Items.AddRange(New Object() {"Presidente", "Vice - Presidente", "Secretário", "Membro", "Secretário Ajunto"})
        Me.atribicaoComboBox.Location = New System.Drawing.Point(93, 68)
        Me.atribicaoComboBox.Name = "atribicaoComboBox"
        Me.atribicaoComboBox.Size = New System.Drawing.Size(112, 21)
        Me.atribicaoComboBox.TabIndex = 77
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(90, 51)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 13)
        Me.Label15.TabIndex = 91
        Me.Label15.Text = "Atribuição"
        '
        'tipoComboBox
        '
        Me.tipoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoComboBox.FormattingEnabled = True
        Me.tipoComboBox.Items.AddRange(New Object() {"Titular", "Suplente"})
        Me.tipoComboBox.Location = New System.Drawing.Point(9, 68)
        Me.tipoComboBox.Name = "tipoComboBox"
        Me.tipoComboBox.Size = New System.Drawing.Size(78, 21)
        Me.tipoComboBox.TabIndex = 90
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 51)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(27, 13)
        Me.Label14.TabIndex = 89
        Me.Label14.Text = "Tipo"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(394, 51)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(91, 13)
        Me.Label13.TabIndex = 88
        Me.Label13.Text = "Representividade"
        '
        'representividadeComboBox
        '
        Me.representividadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.representividadeComboBox.FormattingEnabled = True
        Me.representividadeComboBox.Items.AddRange(New Object() {"Órgão / Empregador", "Servidor / Empregado"})
        Me.representividadeComboBox.Location = New System.Drawing.Point(397, 68)
        Me.representividadeComboBox.Name = "representividadeComboBox"
        Me.representividadeComboBox.Size = New System.Drawing.Size(134, 21)
        Me.representividadeComboBox.TabIndex = 87
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "Funcionário"
        '
        'descricaoFuncionarioTextBox
        '
        Me.descricaoFuncionarioTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncionarioTextBox.Location = New System.Drawing.Point(70, 24)
        Me.descricaoFuncionarioTextBox.Name = "descricaoFuncionarioTextBox"
        Me.descricaoFuncionarioTextBox.ReadOnly = True
        Me.descricaoFuncionarioTextBox.Size = New System.Drawing.Size(588, 21)
        Me.descricaoFuncionarioTextBox.TabIndex = 84
        '
        'codigoFuncionarioTextBox
        '
        Me.codigoFuncionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoFuncionarioTextBox.Location = New System.Drawing.Point(9, 24)
        Me.codigoFuncionarioTextBox.MaxLength = 6
        Me.codigoFuncionarioTextBox.Name = "codigoFuncionarioTextBox"
        Me.codigoFuncionarioTextBox.Size = New System.Drawing.Size(55, 21)
        Me.codigoFuncionarioTextBox.TabIndex = 85
        '
        'integrantesIncluirButton
        '
        Me.integrantesIncluirButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.integrantesIncluirButton.Image = My.Resources.Resources.add
        Me.integrantesIncluirButton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.integrantesIncluirButton.Location = New System.Drawing.Point(537, 66)
        Me.integrantesIncluirButton.Name = "integrantesIncluirButton"
        Me.integrantesIncluirButton.Size = New System.Drawing.Size(76, 23)
        Me.integrantesIncluirButton.TabIndex = 83
        Me.integrantesIncluirButton.Text = "Incluir"
        Me.integrantesIncluirButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.integrantesIncluirButton.UseVisualStyleBackColor = True
        '
        'acoesTabPage
        '
        Me.acoesTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.acoesTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.acoesTabPage.Controls.Add(Me.ShapeContainer4)
        Me.acoesTabPage.Controls.Add(Me.acaoGridControl)
        Me.acoesTabPage.Controls.Add(Me.Label24)
        Me.acoesTabPage.Controls.Add(Me.acaoIncluirButton)
        Me.acoesTabPage.Controls.Add(Me.conclusaoResumidaTextBox)
        Me.acoesTabPage.Controls.Add(Me.Label23)
        Me.acoesTabPage.Controls.Add(Me.Label22)
        Me.acoesTabPage.Controls.Add(Me.dataRealizacaoDateTimePicker)
        Me.acoesTabPage.Controls.Add(Me.dataRealizacaoTextBox)
        Me.acoesTabPage.Controls.Add(Me.acaoObservacoesTextBox)
        Me.acoesTabPage.Controls.Add(Me.Label21)
        Me.acoesTabPage.Controls.Add(Me.Label20)
        Me.acoesTabPage.Controls.Add(Me.dataPrevistaDateTimePicker)
        Me.acoesTabPage.Controls.Add(Me.dataPrevistaTextBox)
        Me.acoesTabPage.Controls.Add(Me.acaoTipoComboBox)
        Me.acoesTabPage.Controls.Add(Me.Label19)
        Me.acoesTabPage.Controls.Add(Me.Label18)
        Me.acoesTabPage.Controls.Add(Me.acaoDescricaoTextBox)
        Me.acoesTabPage.Controls.Add(Me.codigoAcaoTextBox)
        Me.acoesTabPage.Location = New System.Drawing.Point(4, 22)
        Me.acoesTabPage.Name = "acoesTabPage"
        Me.acoesTabPage.Size = New System.Drawing.Size(672, 237)
        Me.acoesTabPage.TabIndex = 2
        Me.acoesTabPage.Text = "Ações"
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame2})
        Me.ShapeContainer4.Size = New System.Drawing.Size(670, 235)
        Me.ShapeContainer4.TabIndex = 108
        Me.ShapeContainer4.TabStop = False
        '
        'principalFrame2
        '
        Me.principalFrame2.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Location = New System.Drawing.Point(3, 3)
        Me.principalFrame2.Name = "principalFrame2"
        Me.principalFrame2.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Size = New System.Drawing.Size(665, 229)
        '
        'acaoGridControl
        '
        Me.acaoGridControl.DataSource = Me.CIPAAcaoBindingSource
        Me.acaoGridControl.Location = New System.Drawing.Point(9, 140)
        Me.acaoGridControl.MainView = Me.acaoGridView
        Me.acaoGridControl.Name = "acaoGridControl"
        Me.acaoGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit2})
        Me.acaoGridControl.Size = New System.Drawing.Size(651, 88)
        Me.acaoGridControl.TabIndex = 107
        Me.acaoGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.acaoGridView})
        '
        'CIPAAcaoBindingSource
        '
        Me.CIPAAcaoBindingSource.DataSource = GetType(Business.CIPAAcao)
        '
        'acaoGridView
        '
        Me.acaoGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colImageDelete1, Me.colCodigo, Me.colDescricao, Me.colTipo1, Me.colDataPrevista, Me.colObservacoes, Me.colDataRealizacao, Me.colConclusaoResumida, Me.colDocumento})
        Me.acaoGridView.GridControl = Me.acaoGridControl
        Me.acaoGridView.Name = "acaoGridView"
        Me.acaoGridView.OptionsCustomization.AllowColumnMoving = False
        Me.acaoGridView.OptionsCustomization.AllowColumnResizing = False
        Me.acaoGridView.OptionsCustomization.AllowFilter = False
        Me.acaoGridView.OptionsCustomization.AllowGroup = False
        Me.acaoGridView.OptionsCustomization.AllowSort = False
        Me.acaoGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.acaoGridView.OptionsView.ShowGroupPanel = False
        Me.acaoGridView.OptionsView.ShowIndicator = False
        '
        'colImageDelete1
        '
        Me.colImageDelete1.ColumnEdit = Me.RepositoryItemCheckEdit2
        Me.colImageDelete1.Name = "colImageDelete1"
        Me.colImageDelete1.OptionsColumn.AllowEdit = False
        Me.colImageDelete1.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colImageDelete1.OptionsColumn.AllowIncrementalSearch = False
        Me.colImageDelete1.OptionsColumn.AllowMove = False
        Me.colImageDelete1.OptionsColumn.AllowShowHide = False
        Me.colImageDelete1.OptionsColumn.AllowSize = False
        Me.colImageDelete1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colImageDelete1.OptionsColumn.FixedWidth = True
        Me.colImageDelete1.OptionsColumn.ReadOnly = True
        Me.colImageDelete1.OptionsFilter.AllowAutoFilter = False
        Me.colImageDelete1.OptionsFilter.AllowFilter = False
        Me.colImageDelete1.Visible = True
        Me.colImageDelete1.VisibleIndex = 2
        Me.colImageDelete1.Width = 25
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        Me.RepositoryItemCheckEdit2.PictureChecked = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit2.PictureGrayed = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit2.PictureUnchecked = My.Resources.Resources.excluirButton
        '
        'colCodigo
        '
        Me.colCodigo.Caption = "Código"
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
        Me.colCodigo.Visible = True
        Me.colCodigo.VisibleIndex = 0
        Me.colCodigo.Width = 51
        '
        'colDescricao
        '
        Me.colDescricao.Caption = "Descrição"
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
        Me.colDescricao.Width = 554
        '
        'colTipo1
        '
        Me.colTipo1.FieldName = "Tipo"
        Me.colTipo1.Name = "colTipo1"
        Me.colTipo1.Width = 72
        '
        'colDataPrevista
        '
        Me.colDataPrevista.FieldName = "DataPrevista"
        Me.colDataPrevista.Name = "colDataPrevista"
        Me.colDataPrevista.Width = 72
        '
        'colObservacoes
        '
        Me.colObservacoes.FieldName = "Observacoes"
        Me.colObservacoes.Name = "colObservacoes"
        Me.colObservacoes.Width = 72
        '
        'colDataRealizacao
        '
        Me.colDataRealizacao.FieldName = "DataRealizacao"
        Me.colDataRealizacao.Name = "colDataRealizacao"
        Me.colDataRealizacao.Width = 72
        '
        'colConclusaoResumida
        '
        Me.colConclusaoResumida.FieldName = "ConclusaoResumida"
        Me.colConclusaoResumida.Name = "colConclusaoResumida"
        Me.colConclusaoResumida.Width = 72
        '
        'colDocumento
        '
        Me.colDocumento.FieldName = "Documento"
        Me.colDocumento.Name = "colDocumento"
        Me.colDocumento.Width = 72
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(70, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 13)
        Me.Label24.TabIndex = 106
        Me.Label24.Text = "Descrição"
        '
        'acaoIncluirButton
        '
        Me.acaoIncluirButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acaoIncluirButton.Image = My.Resources.Resources.add
        Me.acaoIncluirButton.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.acaoIncluirButton.Location = New System.Drawing.Point(584, 111)
        Me.acaoIncluirButton.Name = "acaoIncluirButton"
        Me.acaoIncluirButton.Size = New System.Drawing.Size(76, 23)
        Me.acaoIncluirButton.TabIndex = 105
        Me.acaoIncluirButton.Text = "Incluir"
        Me.acaoIncluirButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.acaoIncluirButton.UseVisualStyleBackColor = True
        '
        'conclusaoResumidaTextBox
        '
        Me.conclusaoResumidaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.conclusaoResumidaTextBox.Location = New System.Drawing.Point(110, 112)
        Me.conclusaoResumidaTextBox.MaxLength = 255
        Me.conclusaoResumidaTextBox.Name = "conclusaoResumidaTextBox"
        Me.conclusaoResumidaTextBox.Size = New System.Drawing.Size(468, 21)
        Me.conclusaoResumidaTextBox.TabIndex = 103
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(110, 95)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(105, 13)
        Me.Label23.TabIndex = 102
        Me.Label23.Text = "Conclusão Resumida"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 95)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(84, 13)
        Me.Label22.TabIndex = 101
        Me.Label22.Text = "Data Realização"
        '
        'dataRealizacaoDateTimePicker
        '
        Me.dataRealizacaoDateTimePicker.Location = New System.Drawing.Point(85, 112)
        Me.dataRealizacaoDateTimePicker.Name = "dataRealizacaoDateTimePicker"
        Me.dataRealizacaoDateTimePicker.Size = New System.Drawing.Size(19, 21)
        Me.dataRealizacaoDateTimePicker.TabIndex = 100
        '
        'dataRealizacaoTextBox
        '
        Me.dataRealizacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataRealizacaoTextBox.Location = New System.Drawing.Point(9, 112)
        Me.dataRealizacaoTextBox.MaxLength = 10
        Me.dataRealizacaoTextBox.Name = "dataRealizacaoTextBox"
        Me.dataRealizacaoTextBox.Size = New System.Drawing.Size(77, 21)
        Me.dataRealizacaoTextBox.TabIndex = 99
        '
        'acaoObservacoesTextBox
        '
        Me.acaoObservacoesTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acaoObservacoesTextBox.Location = New System.Drawing.Point(205, 68)
        Me.acaoObservacoesTextBox.MaxLength = 255
        Me.acaoObservacoesTextBox.Name = "acaoObservacoesTextBox"
        Me.acaoObservacoesTextBox.Size = New System.Drawing.Size(455, 21)
        Me.acaoObservacoesTextBox.TabIndex = 98
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(202, 52)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 13)
        Me.Label21.TabIndex = 97
        Me.Label21.Text = "Observações"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(112, 51)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 13)
        Me.Label20.TabIndex = 96
        Me.Label20.Text = "Data Prevista"
        '
        'dataPrevistaDateTimePicker
        '
        Me.dataPrevistaDateTimePicker.Location = New System.Drawing.Point(180, 68)
        Me.dataPrevistaDateTimePicker.Name = "dataPrevistaDateTimePicker"
        Me.dataPrevistaDateTimePicker.Size = New System.Drawing.Size(19, 21)
        Me.dataPrevistaDateTimePicker.TabIndex = 95
        '
        'dataPrevistaTextBox
        '
        Me.dataPrevistaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataPrevistaTextBox.Location = New System.Drawing.Point(115, 68)
        Me.dataPrevistaTextBox.MaxLength = 10
        Me.dataPrevistaTextBox.Name = "dataPrevistaTextBox"
        Me.dataPrevistaTextBox.Size = New System.Drawing.Size(70, 21)
        Me.dataPrevistaTextBox.TabIndex = 94
        '
        'acaoTipoComboBox
        '
        Me.acaoTipoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.acaoTipoComboBox.FormattingEnabled = True
        Me.acaoTipoComboBox.Items.AddRange(New Object() {"Ordinária", "Extraordinária"})
        Me.acaoTipoComboBox.Location = New System.Drawing.Point(9, 68)
        Me.acaoTipoComboBox.Name = "acaoTipoComboBox"
        Me.acaoTipoComboBox.Size = New System.Drawing.Size(100, 21)
        Me.acaoTipoComboBox.TabIndex = 92
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 51)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 13)
        Me.Label19.TabIndex = 91
        Me.Label19.Text = "Tipo"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 13)
        Me.Label18.TabIndex = 89
        Me.Label18.Text = "Código"
        '
        'acaoDescricaoTextBox
        '
        Me.acaoDescricaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.acaoDescricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acaoDescricaoTextBox.Location = New System.Drawing.Point(73, 24)
        Me.acaoDescricaoTextBox.MaxLength = 255
        Me.acaoDescricaoTextBox.Name = "acaoDescricaoTextBox"
        Me.acaoDescricaoTextBox.Size = New System.Drawing.Size(587, 21)
        Me.acaoDescricaoTextBox.TabIndex = 87
        '
        'codigoAcaoTextBox
        '
        Me.codigoAcaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoAcaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoAcaoTextBox.Location = New System.Drawing.Point(9, 24)
        Me.codigoAcaoTextBox.MaxLength = 6
        Me.codigoAcaoTextBox.Name = "codigoAcaoTextBox"
        Me.codigoAcaoTextBox.ReadOnly = True
        Me.codigoAcaoTextBox.Size = New System.Drawing.Size(58, 21)
        Me.codigoAcaoTextBox.TabIndex = 88
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.Label25)
        Me.principalPanel.Controls.Add(Me.principalTabControl)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(699, 293)
        Me.principalPanel.TabIndex = 17
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(570, 273)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(114, 13)
        Me.Label25.TabIndex = 48
        Me.Label25.Text = "* Campos obrigatórios"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.AllowDrop = True
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Size = New System.Drawing.Size(150, 150)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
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
        'CIPAForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(724, 334)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CIPAForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Comissão Interna de Prevenção de Acidentes  [CIPAForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalTabControl.ResumeLayout(False)
        Me.cadastroTabPage.ResumeLayout(False)
        Me.cadastroTabPage.PerformLayout()
        Me.integrantesTabPage.ResumeLayout(False)
        Me.integrantesTabPage.PerformLayout()
        CType(Me.integrantesGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CIPAIntegranteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.integrantesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.acoesTabPage.ResumeLayout(False)
        Me.acoesTabPage.PerformLayout()
        CType(Me.acaoGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CIPAAcaoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.acaoGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PCMSOExamesComplementaresForm
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PCMSOExamesComplementaresForm))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DescricaoProcedimentoTextBox = New System.Windows.Forms.TextBox()
        Me.resultadoComboBox = New System.Windows.Forms.ComboBox()
        Me.codigoProcedimentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ordemComboBox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.tipoExameComboBox = New System.Windows.Forms.ComboBox()
        Me.dataExameTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.examesGridControl = New DevExpress.XtraGrid.GridControl()
        Me.PCMSOExamesComplementaresBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.examesGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIDPCMSOExamesOcupacionais = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoExame = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoExameDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDataExame = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProcedimento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProcedimentoDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colObservacao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOrdem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOrdemDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colResultado = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colResultadoDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckedComboBoxEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.botoesToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.examesGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PCMSOExamesComplementaresBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.examesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Procedimento*"
        '
        'DescricaoProcedimentoTextBox
        '
        Me.DescricaoProcedimentoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DescricaoProcedimentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescricaoProcedimentoTextBox.Location = New System.Drawing.Point(68, 80)
        Me.DescricaoProcedimentoTextBox.MaxLength = 10
        Me.DescricaoProcedimentoTextBox.Name = "DescricaoProcedimentoTextBox"
        Me.DescricaoProcedimentoTextBox.ReadOnly = True
        Me.DescricaoProcedimentoTextBox.Size = New System.Drawing.Size(484, 21)
        Me.DescricaoProcedimentoTextBox.TabIndex = 61
        '
        'resultadoComboBox
        '
        Me.resultadoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.resultadoComboBox.FormattingEnabled = True
        Me.resultadoComboBox.Items.AddRange(New Object() {"1 - Normal", "2 - Alterado", "3 - Estável", "4 - Agravamento"})
        Me.resultadoComboBox.Location = New System.Drawing.Point(369, 36)
        Me.resultadoComboBox.Name = "resultadoComboBox"
        Me.resultadoComboBox.Size = New System.Drawing.Size(104, 21)
        Me.resultadoComboBox.TabIndex = 68
        '
        'codigoProcedimentoTextBox
        '
        Me.codigoProcedimentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoProcedimentoTextBox.Location = New System.Drawing.Point(12, 80)
        Me.codigoProcedimentoTextBox.MaxLength = 14
        Me.codigoProcedimentoTextBox.Name = "codigoProcedimentoTextBox"
        Me.codigoProcedimentoTextBox.Size = New System.Drawing.Size(53, 21)
        Me.codigoProcedimentoTextBox.TabIndex = 60
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(366, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Resultado"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(267, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Ordem*"
        '
        'ordemComboBox
        '
        Me.ordemComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ordemComboBox.FormattingEnabled = True
        Me.ordemComboBox.Items.AddRange(New Object() {"1 - Inicial", "2 - Sequencial"})
        Me.ordemComboBox.Location = New System.Drawing.Point(270, 36)
        Me.ordemComboBox.Name = "ordemComboBox"
        Me.ordemComboBox.Size = New System.Drawing.Size(93, 21)
        Me.ordemComboBox.TabIndex = 69
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Observação"
        '
        'observacaoTextBox
        '
        Me.observacaoTextBox.Location = New System.Drawing.Point(12, 123)
        Me.observacaoTextBox.Multiline = True
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.observacaoTextBox.Size = New System.Drawing.Size(541, 45)
        Me.observacaoTextBox.TabIndex = 67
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
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.imprimirButton.Visible = False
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
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        '
        'excluirButton
        '
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'alterarButton
        '
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.pesquisarButton, Me.imprimirButton, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(609, 25)
        Me.botoesToolStrip.TabIndex = 18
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
        'tipoExameComboBox
        '
        Me.tipoExameComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoExameComboBox.FormattingEnabled = True
        Me.tipoExameComboBox.Items.AddRange(New Object() {"0 - Exame Complementar", "1 - Avaliação Clínica"})
        Me.tipoExameComboBox.Location = New System.Drawing.Point(12, 36)
        Me.tipoExameComboBox.Name = "tipoExameComboBox"
        Me.tipoExameComboBox.Size = New System.Drawing.Size(163, 21)
        Me.tipoExameComboBox.TabIndex = 71
        '
        'dataExameTextBox
        '
        Me.dataExameTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataExameTextBox.Location = New System.Drawing.Point(181, 36)
        Me.dataExameTextBox.MaxLength = 10
        Me.dataExameTextBox.Name = "dataExameTextBox"
        Me.dataExameTextBox.Size = New System.Drawing.Size(83, 21)
        Me.dataExameTextBox.TabIndex = 61
        Me.dataExameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(178, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "Data do Exame*"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 73
        Me.Label6.Text = "Tipo de Exame*"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tipoExameComboBox)
        Me.GroupBox1.Controls.Add(Me.observacaoTextBox)
        Me.GroupBox1.Controls.Add(Me.DescricaoProcedimentoTextBox)
        Me.GroupBox1.Controls.Add(Me.codigoProcedimentoTextBox)
        Me.GroupBox1.Controls.Add(Me.resultadoComboBox)
        Me.GroupBox1.Controls.Add(Me.dataExameTextBox)
        Me.GroupBox1.Controls.Add(Me.ordemComboBox)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(563, 177)
        Me.GroupBox1.TabIndex = 74
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Exame"
        '
        'examesGridControl
        '
        Me.examesGridControl.DataSource = Me.PCMSOExamesComplementaresBindingSource
        Me.examesGridControl.Location = New System.Drawing.Point(9, 186)
        Me.examesGridControl.MainView = Me.examesGridView
        Me.examesGridControl.Name = "examesGridControl"
        Me.examesGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckedComboBoxEdit1, Me.RepositoryItemCheckEdit1})
        Me.examesGridControl.Size = New System.Drawing.Size(563, 152)
        Me.examesGridControl.TabIndex = 61
        Me.examesGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.examesGridView})
        '
        'PCMSOExamesComplementaresBindingSource
        '
        Me.PCMSOExamesComplementaresBindingSource.DataSource = GetType(Business.PCMSOExamesComplementares)
        '
        'examesGridView
        '
        Me.examesGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colId, Me.colCodigo, Me.colIDPCMSOExamesOcupacionais, Me.colTipoExame, Me.colTipoExameDescricao, Me.colDataExame, Me.colProcedimento, Me.colProcedimentoDescricao, Me.colObservacao, Me.colOrdem, Me.colOrdemDescricao, Me.colResultado, Me.colResultadoDescricao})
        Me.examesGridView.GridControl = Me.examesGridControl
        Me.examesGridView.Name = "examesGridView"
        Me.examesGridView.OptionsCustomization.AllowColumnMoving = False
        Me.examesGridView.OptionsCustomization.AllowColumnResizing = False
        Me.examesGridView.OptionsCustomization.AllowFilter = False
        Me.examesGridView.OptionsCustomization.AllowGroup = False
        Me.examesGridView.OptionsCustomization.AllowSort = False
        Me.examesGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.examesGridView.OptionsView.ShowGroupPanel = False
        Me.examesGridView.OptionsView.ShowIndicator = False
        '
        'colId
        '
        Me.colId.FieldName = "Id"
        Me.colId.Name = "colId"
        Me.colId.OptionsColumn.AllowEdit = False
        Me.colId.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colId.OptionsColumn.AllowIncrementalSearch = False
        Me.colId.OptionsColumn.AllowMove = False
        Me.colId.OptionsColumn.AllowShowHide = False
        Me.colId.OptionsColumn.AllowSize = False
        Me.colId.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colId.OptionsColumn.FixedWidth = True
        Me.colId.OptionsColumn.ReadOnly = True
        Me.colId.OptionsFilter.AllowAutoFilter = False
        Me.colId.OptionsFilter.AllowFilter = False
        Me.colId.Visible = True
        Me.colId.VisibleIndex = 0
        Me.colId.Width = 35
        '
        'colCodigo
        '
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        '
        'colIDPCMSOExamesOcupacionais
        '
        Me.colIDPCMSOExamesOcupacionais.FieldName = "IDPCMSOExamesOcupacionais"
        Me.colIDPCMSOExamesOcupacionais.Name = "colIDPCMSOExamesOcupacionais"
        '
        'colTipoExame
        '
        Me.colTipoExame.FieldName = "TipoExame"
        Me.colTipoExame.Name = "colTipoExame"
        '
        'colTipoExameDescricao
        '
        Me.colTipoExameDescricao.Caption = "Tipo de Exame"
        Me.colTipoExameDescricao.FieldName = "TipoExameDescricao"
        Me.colTipoExameDescricao.Name = "colTipoExameDescricao"
        Me.colTipoExameDescricao.OptionsColumn.AllowEdit = False
        Me.colTipoExameDescricao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipoExameDescricao.OptionsColumn.AllowIncrementalSearch = False
        Me.colTipoExameDescricao.OptionsColumn.AllowMove = False
        Me.colTipoExameDescricao.OptionsColumn.AllowShowHide = False
        Me.colTipoExameDescricao.OptionsColumn.AllowSize = False
        Me.colTipoExameDescricao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colTipoExameDescricao.OptionsColumn.FixedWidth = True
        Me.colTipoExameDescricao.OptionsColumn.ReadOnly = True
        Me.colTipoExameDescricao.OptionsFilter.AllowAutoFilter = False
        Me.colTipoExameDescricao.OptionsFilter.AllowFilter = False
        Me.colTipoExameDescricao.Visible = True
        Me.colTipoExameDescricao.VisibleIndex = 1
        Me.colTipoExameDescricao.Width = 124
        '
        'colDataExame
        '
        Me.colDataExame.Caption = "Data do Exame"
        Me.colDataExame.FieldName = "DataExame"
        Me.colDataExame.Name = "colDataExame"
        Me.colDataExame.OptionsColumn.AllowEdit = False
        Me.colDataExame.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataExame.OptionsColumn.AllowIncrementalSearch = False
        Me.colDataExame.OptionsColumn.AllowMove = False
        Me.colDataExame.OptionsColumn.AllowShowHide = False
        Me.colDataExame.OptionsColumn.AllowSize = False
        Me.colDataExame.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colDataExame.OptionsColumn.FixedWidth = True
        Me.colDataExame.OptionsColumn.ReadOnly = True
        Me.colDataExame.OptionsFilter.AllowAutoFilter = False
        Me.colDataExame.OptionsFilter.AllowFilter = False
        Me.colDataExame.Visible = True
        Me.colDataExame.VisibleIndex = 2
        Me.colDataExame.Width = 91
        '
        'colProcedimento
        '
        Me.colProcedimento.FieldName = "Procedimento"
        Me.colProcedimento.Name = "colProcedimento"
        '
        'colProcedimentoDescricao
        '
        Me.colProcedimentoDescricao.Caption = "Procedimento"
        Me.colProcedimentoDescricao.FieldName = "ProcedimentoDescricao"
        Me.colProcedimentoDescricao.Name = "colProcedimentoDescricao"
        Me.colProcedimentoDescricao.OptionsColumn.AllowEdit = False
        Me.colProcedimentoDescricao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colProcedimentoDescricao.OptionsColumn.AllowIncrementalSearch = False
        Me.colProcedimentoDescricao.OptionsColumn.AllowMove = False
        Me.colProcedimentoDescricao.OptionsColumn.AllowShowHide = False
        Me.colProcedimentoDescricao.OptionsColumn.AllowSize = False
        Me.colProcedimentoDescricao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colProcedimentoDescricao.OptionsColumn.FixedWidth = True
        Me.colProcedimentoDescricao.OptionsColumn.ReadOnly = True
        Me.colProcedimentoDescricao.OptionsFilter.AllowAutoFilter = False
        Me.colProcedimentoDescricao.OptionsFilter.AllowFilter = False
        Me.colProcedimentoDescricao.Visible = True
        Me.colProcedimentoDescricao.VisibleIndex = 3
        Me.colProcedimentoDescricao.Width = 159
        '
        'colObservacao
        '
        Me.colObservacao.FieldName = "Observacao"
        Me.colObservacao.Name = "colObservacao"
        Me.colObservacao.Width = 88
        '
        'colOrdem
        '
        Me.colOrdem.FieldName = "Ordem"
        Me.colOrdem.Name = "colOrdem"
        '
        'colOrdemDescricao
        '
        Me.colOrdemDescricao.Caption = "Ordem"
        Me.colOrdemDescricao.FieldName = "OrdemDescricao"
        Me.colOrdemDescricao.Name = "colOrdemDescricao"
        Me.colOrdemDescricao.OptionsColumn.AllowEdit = False
        Me.colOrdemDescricao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colOrdemDescricao.OptionsColumn.AllowIncrementalSearch = False
        Me.colOrdemDescricao.OptionsColumn.AllowMove = False
        Me.colOrdemDescricao.OptionsColumn.AllowShowHide = False
        Me.colOrdemDescricao.OptionsColumn.AllowSize = False
        Me.colOrdemDescricao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colOrdemDescricao.OptionsColumn.FixedWidth = True
        Me.colOrdemDescricao.OptionsColumn.ReadOnly = True
        Me.colOrdemDescricao.OptionsFilter.AllowAutoFilter = False
        Me.colOrdemDescricao.OptionsFilter.AllowFilter = False
        Me.colOrdemDescricao.Visible = True
        Me.colOrdemDescricao.VisibleIndex = 4
        Me.colOrdemDescricao.Width = 80
        '
        'colResultado
        '
        Me.colResultado.FieldName = "Resultado"
        Me.colResultado.Name = "colResultado"
        '
        'colResultadoDescricao
        '
        Me.colResultadoDescricao.Caption = "Resultado"
        Me.colResultadoDescricao.FieldName = "ResultadoDescricao"
        Me.colResultadoDescricao.Name = "colResultadoDescricao"
        Me.colResultadoDescricao.OptionsColumn.AllowEdit = False
        Me.colResultadoDescricao.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.colResultadoDescricao.OptionsColumn.AllowIncrementalSearch = False
        Me.colResultadoDescricao.OptionsColumn.AllowMove = False
        Me.colResultadoDescricao.OptionsColumn.AllowShowHide = False
        Me.colResultadoDescricao.OptionsColumn.AllowSize = False
        Me.colResultadoDescricao.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.colResultadoDescricao.OptionsColumn.FixedWidth = True
        Me.colResultadoDescricao.OptionsColumn.ReadOnly = True
        Me.colResultadoDescricao.OptionsFilter.AllowAutoFilter = False
        Me.colResultadoDescricao.OptionsFilter.AllowFilter = False
        Me.colResultadoDescricao.Visible = True
        Me.colResultadoDescricao.VisibleIndex = 5
        Me.colResultadoDescricao.Width = 67
        '
        'RepositoryItemCheckedComboBoxEdit1
        '
        Me.RepositoryItemCheckedComboBoxEdit1.AutoHeight = False
        Me.RepositoryItemCheckedComboBoxEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemCheckedComboBoxEdit1.Name = "RepositoryItemCheckedComboBoxEdit1"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckStyle = CType(16, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.PictureChecked = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureGrayed = My.Resources.Resources.excluirButton
        Me.RepositoryItemCheckEdit1.PictureUnchecked = My.Resources.Resources.excluirButton
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(458, 341)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(114, 13)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "* Campos obrigatórios"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.examesGridControl)
        Me.principalPanel.Controls.Add(Me.Label15)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(585, 359)
        Me.principalPanel.TabIndex = 19
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame2, Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(583, 357)
        Me.ShapeContainer1.TabIndex = 66
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame2
        '
        Me.principalFrame2.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame2.Name = "principalFrame2"
        Me.principalFrame2.Size = New System.Drawing.Size(578, 173)
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 189)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(578, 165)
        '
        'PCMSOExamesComplementaresForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(609, 396)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PCMSOExamesComplementaresForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PCMSO - Exames Complementares  [PCMSOExamesComplementaresForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.examesGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PCMSOExamesComplementaresBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.examesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents DescricaoProcedimentoTextBox As System.Windows.Forms.TextBox
    Private WithEvents codigoProcedimentoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents resultadoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ordemComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents observacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents tipoExameComboBox As System.Windows.Forms.ComboBox
    Private WithEvents dataExameTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents examesGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents examesGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemCheckedComboBoxEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents PCMSOExamesComplementaresBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIDPCMSOExamesOcupacionais As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipoExame As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipoExameDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDataExame As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProcedimento As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProcedimentoDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colObservacao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOrdem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOrdemDescricao As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colResultado As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colResultadoDescricao As DevExpress.XtraGrid.Columns.GridColumn
End Class

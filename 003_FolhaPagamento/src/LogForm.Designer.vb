<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogForm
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
        Dim LevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogForm))
        Me.detalheGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.logGridControl = New DevExpress.XtraGrid.GridControl()
        Me.logGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCodigo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNome = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTipoCalculo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.subDetalheView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CalculoValores01BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.consultarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.statusComboBox = New System.Windows.Forms.ComboBox()
        Me.arquivoProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.anoInicialComboBox = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.mesComboBox = New System.Windows.Forms.ComboBox()
        Me.tipoCalculoComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.itemComboBox = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tipoLogComboBox = New System.Windows.Forms.ComboBox()
        Me.dataAdmissaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.dataFinalTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.funcionarioTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.descricaoTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.itemRadioButton = New System.Windows.Forms.RadioButton()
        Me.nomeRadioButton = New System.Windows.Forms.RadioButton()
        Me.codigoRadioButton = New System.Windows.Forms.RadioButton()
        Me.descricaoLogRadioButton = New System.Windows.Forms.RadioButton()
        Me.horaRadioButton = New System.Windows.Forms.RadioButton()
        Me.dataRadioButton = New System.Windows.Forms.RadioButton()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.detalheGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.logGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.logGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.subDetalheView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalculoValores01BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.arquivoProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.dataAdmissaoGroupBox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'detalheGridView
        '
        Me.detalheGridView.ChildGridLevelName = "subDetalheView"
        Me.detalheGridView.GridControl = Me.logGridControl
        Me.detalheGridView.Name = "detalheGridView"
        Me.detalheGridView.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.VisibleIfExpanded
        Me.detalheGridView.OptionsView.ShowGroupPanel = False
        Me.detalheGridView.OptionsView.ShowIndicator = False
        Me.detalheGridView.ViewCaption = "Calculo Diferente"
        '
        'logGridControl
        '
        Me.logGridControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        LevelNode1.LevelTemplate = Me.detalheGridView
        LevelNode1.RelationName = "detalheView"
        Me.logGridControl.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {LevelNode1})
        Me.logGridControl.Location = New System.Drawing.Point(9, 50)
        Me.logGridControl.MainView = Me.logGridView
        Me.logGridControl.Name = "logGridControl"
        Me.logGridControl.Size = New System.Drawing.Size(884, 363)
        Me.logGridControl.TabIndex = 39
        Me.logGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.logGridView, Me.subDetalheView, Me.detalheGridView})
        '
        'logGridView
        '
        Me.logGridView.ChildGridLevelName = "detalheView"
        Me.logGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCodigo, Me.colNome, Me.colTipoCalculo, Me.ColStatus})
        Me.logGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.logGridView.GridControl = Me.logGridControl
        Me.logGridView.Name = "logGridView"
        Me.logGridView.OptionsView.ShowGroupPanel = False
        Me.logGridView.OptionsView.ShowIndicator = False
        '
        'colCodigo
        '
        Me.colCodigo.Caption = "Código"
        Me.colCodigo.FieldName = "Codigo"
        Me.colCodigo.Name = "colCodigo"
        Me.colCodigo.Visible = True
        Me.colCodigo.VisibleIndex = 0
        Me.colCodigo.Width = 66
        '
        'colNome
        '
        Me.colNome.FieldName = "Nome"
        Me.colNome.Name = "colNome"
        Me.colNome.Visible = True
        Me.colNome.VisibleIndex = 1
        Me.colNome.Width = 479
        '
        'colTipoCalculo
        '
        Me.colTipoCalculo.Caption = "Tipo de Calculo"
        Me.colTipoCalculo.FieldName = "TipoCalculo"
        Me.colTipoCalculo.Name = "colTipoCalculo"
        Me.colTipoCalculo.Visible = True
        Me.colTipoCalculo.VisibleIndex = 2
        Me.colTipoCalculo.Width = 171
        '
        'ColStatus
        '
        Me.ColStatus.Caption = "Status"
        Me.ColStatus.FieldName = "Status"
        Me.ColStatus.Name = "ColStatus"
        Me.ColStatus.Visible = True
        Me.ColStatus.VisibleIndex = 3
        Me.ColStatus.Width = 147
        '
        'subDetalheView
        '
        Me.subDetalheView.GridControl = Me.logGridControl
        Me.subDetalheView.Name = "subDetalheView"
        Me.subDetalheView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.subDetalheView.OptionsView.ShowGroupPanel = False
        Me.subDetalheView.OptionsView.ShowIndicator = False
        Me.subDetalheView.ViewCaption = "Detalhamento do Calculo"
        '
        'CalculoValores01BindingSource
        '
        Me.CalculoValores01BindingSource.DataSource = GetType(Business.CalculoValores01)
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.consultarButton, Me.toolStripSeparator1, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(928, 25)
        Me.botoesToolStrip.TabIndex = 17
        '
        'consultarButton
        '
        Me.consultarButton.Image = My.Resources.Resources.pesquisarButton
        Me.consultarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.consultarButton.Name = "consultarButton"
        Me.consultarButton.Size = New System.Drawing.Size(73, 22)
        Me.consultarButton.Text = "&Consultar"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'imprimirButton
        '
        Me.imprimirButton.Enabled = False
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'principalPanel
        '
        Me.principalPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.Label5)
        Me.principalPanel.Controls.Add(Me.statusComboBox)
        Me.principalPanel.Controls.Add(Me.arquivoProgressBar)
        Me.principalPanel.Controls.Add(Me.anoInicialComboBox)
        Me.principalPanel.Controls.Add(Me.Label2)
        Me.principalPanel.Controls.Add(Me.Label4)
        Me.principalPanel.Controls.Add(Me.Label8)
        Me.principalPanel.Controls.Add(Me.mesComboBox)
        Me.principalPanel.Controls.Add(Me.tipoCalculoComboBox)
        Me.principalPanel.Controls.Add(Me.GroupBox3)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.dataAdmissaoGroupBox)
        Me.principalPanel.Controls.Add(Me.funcionarioTextBox)
        Me.principalPanel.Controls.Add(Me.Label3)
        Me.principalPanel.Controls.Add(Me.descricaoTextBox)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.logGridControl)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(904, 445)
        Me.principalPanel.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(777, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 107
        Me.Label5.Text = "Status"
        '
        'statusComboBox
        '
        Me.statusComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.statusComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.statusComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.statusComboBox.FormattingEnabled = True
        Me.statusComboBox.Items.AddRange(New Object() {"VALOR ALTERADO"})
        Me.statusComboBox.Location = New System.Drawing.Point(780, 23)
        Me.statusComboBox.Name = "statusComboBox"
        Me.statusComboBox.Size = New System.Drawing.Size(113, 21)
        Me.statusComboBox.TabIndex = 106
        '
        'arquivoProgressBar
        '
        Me.arquivoProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.arquivoProgressBar.Location = New System.Drawing.Point(9, 419)
        Me.arquivoProgressBar.Name = "arquivoProgressBar"
        Me.arquivoProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
        Me.arquivoProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.arquivoProgressBar.Properties.ShowTitle = True
        Me.arquivoProgressBar.Size = New System.Drawing.Size(885, 18)
        Me.arquivoProgressBar.TabIndex = 105
        '
        'anoInicialComboBox
        '
        Me.anoInicialComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.anoInicialComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.anoInicialComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoInicialComboBox.FormattingEnabled = True
        Me.anoInicialComboBox.Location = New System.Drawing.Point(495, 23)
        Me.anoInicialComboBox.Name = "anoInicialComboBox"
        Me.anoInicialComboBox.Size = New System.Drawing.Size(70, 21)
        Me.anoInicialComboBox.TabIndex = 38
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(568, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 98
        Me.Label2.Text = "Mês"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(660, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Tipo de Cálculo"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(492, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Exercicio"
        '
        'mesComboBox
        '
        Me.mesComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mesComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesComboBox.FormattingEnabled = True
        Me.mesComboBox.Location = New System.Drawing.Point(571, 23)
        Me.mesComboBox.Name = "mesComboBox"
        Me.mesComboBox.Size = New System.Drawing.Size(86, 21)
        Me.mesComboBox.TabIndex = 97
        '
        'tipoCalculoComboBox
        '
        Me.tipoCalculoComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tipoCalculoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoCalculoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoCalculoComboBox.FormattingEnabled = True
        Me.tipoCalculoComboBox.Items.AddRange(New Object() {"01 - Folha Mensal", "02 - 13º Salário", "03 - Rescisório"})
        Me.tipoCalculoComboBox.Location = New System.Drawing.Point(663, 23)
        Me.tipoCalculoComboBox.Name = "tipoCalculoComboBox"
        Me.tipoCalculoComboBox.Size = New System.Drawing.Size(111, 21)
        Me.tipoCalculoComboBox.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.itemComboBox)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(1074, 50)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(348, 65)
        Me.GroupBox3.TabIndex = 104
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'itemComboBox
        '
        Me.itemComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.itemComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.itemComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.itemComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.itemComboBox.Location = New System.Drawing.Point(9, 33)
        Me.itemComboBox.Name = "itemComboBox"
        Me.itemComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.itemComboBox.Size = New System.Drawing.Size(325, 21)
        Me.itemComboBox.TabIndex = 92
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 97
        Me.Label1.Text = "Item"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tipoLogComboBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(1074, 125)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(343, 48)
        Me.GroupBox1.TabIndex = 103
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipo de Log"
        Me.GroupBox1.Visible = False
        '
        'tipoLogComboBox
        '
        Me.tipoLogComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.tipoLogComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.tipoLogComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoLogComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoLogComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tipoLogComboBox.Items.AddRange(New Object() {"01 - Encerramento Mensal", "02 - Estorno de Encerramento Mensal", "03 - Geraçao de Empenho", "05 - Cálculo Mensal Geral", "06 - Cálculo Mensal Individual", "07 - Resumo Contábil", "08 - Resumo por Departamento", "09 - Líquido Bancário", "10 - Cálculo Mensal Detalhado"})
        Me.tipoLogComboBox.Location = New System.Drawing.Point(9, 18)
        Me.tipoLogComboBox.Name = "tipoLogComboBox"
        Me.tipoLogComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tipoLogComboBox.Size = New System.Drawing.Size(325, 21)
        Me.tipoLogComboBox.TabIndex = 92
        '
        'dataAdmissaoGroupBox
        '
        Me.dataAdmissaoGroupBox.Controls.Add(Me.dataFinalTextBox)
        Me.dataAdmissaoGroupBox.Controls.Add(Me.dataInicialTextBox)
        Me.dataAdmissaoGroupBox.Controls.Add(Me.Label13)
        Me.dataAdmissaoGroupBox.Controls.Add(Me.Label14)
        Me.dataAdmissaoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataAdmissaoGroupBox.Location = New System.Drawing.Point(1074, 269)
        Me.dataAdmissaoGroupBox.Name = "dataAdmissaoGroupBox"
        Me.dataAdmissaoGroupBox.Size = New System.Drawing.Size(171, 65)
        Me.dataAdmissaoGroupBox.TabIndex = 102
        Me.dataAdmissaoGroupBox.TabStop = False
        Me.dataAdmissaoGroupBox.Visible = False
        '
        'dataFinalTextBox
        '
        Me.dataFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFinalTextBox.Location = New System.Drawing.Point(86, 33)
        Me.dataFinalTextBox.MaxLength = 10
        Me.dataFinalTextBox.Name = "dataFinalTextBox"
        Me.dataFinalTextBox.Size = New System.Drawing.Size(70, 21)
        Me.dataFinalTextBox.TabIndex = 7
        '
        'dataInicialTextBox
        '
        Me.dataInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicialTextBox.Location = New System.Drawing.Point(10, 33)
        Me.dataInicialTextBox.MaxLength = 10
        Me.dataInicialTextBox.Name = "dataInicialTextBox"
        Me.dataInicialTextBox.Size = New System.Drawing.Size(70, 21)
        Me.dataInicialTextBox.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(83, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Data Final"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Data Inicial"
        '
        'funcionarioTextBox
        '
        Me.funcionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioTextBox.Location = New System.Drawing.Point(9, 23)
        Me.funcionarioTextBox.MaxLength = 8
        Me.funcionarioTextBox.Name = "funcionarioTextBox"
        Me.funcionarioTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioTextBox.TabIndex = 100
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 99
        Me.Label3.Text = "Funcionário"
        '
        'descricaoTextBox
        '
        Me.descricaoTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.descricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoTextBox.Location = New System.Drawing.Point(73, 23)
        Me.descricaoTextBox.MaxLength = 255
        Me.descricaoTextBox.Name = "descricaoTextBox"
        Me.descricaoTextBox.ReadOnly = True
        Me.descricaoTextBox.Size = New System.Drawing.Size(416, 21)
        Me.descricaoTextBox.TabIndex = 101
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.itemRadioButton)
        Me.GroupBox2.Controls.Add(Me.nomeRadioButton)
        Me.GroupBox2.Controls.Add(Me.codigoRadioButton)
        Me.GroupBox2.Controls.Add(Me.descricaoLogRadioButton)
        Me.GroupBox2.Controls.Add(Me.horaRadioButton)
        Me.GroupBox2.Controls.Add(Me.dataRadioButton)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(1074, 349)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(127, 157)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ordem"
        Me.GroupBox2.Visible = False
        '
        'itemRadioButton
        '
        Me.itemRadioButton.AutoSize = True
        Me.itemRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itemRadioButton.Location = New System.Drawing.Point(11, 131)
        Me.itemRadioButton.Name = "itemRadioButton"
        Me.itemRadioButton.Size = New System.Drawing.Size(47, 17)
        Me.itemRadioButton.TabIndex = 5
        Me.itemRadioButton.Text = "Item"
        Me.itemRadioButton.UseVisualStyleBackColor = True
        '
        'nomeRadioButton
        '
        Me.nomeRadioButton.AutoSize = True
        Me.nomeRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeRadioButton.Location = New System.Drawing.Point(11, 108)
        Me.nomeRadioButton.Name = "nomeRadioButton"
        Me.nomeRadioButton.Size = New System.Drawing.Size(52, 17)
        Me.nomeRadioButton.TabIndex = 4
        Me.nomeRadioButton.Text = "Nome"
        Me.nomeRadioButton.UseVisualStyleBackColor = True
        '
        'codigoRadioButton
        '
        Me.codigoRadioButton.AutoSize = True
        Me.codigoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoRadioButton.Location = New System.Drawing.Point(11, 85)
        Me.codigoRadioButton.Name = "codigoRadioButton"
        Me.codigoRadioButton.Size = New System.Drawing.Size(58, 17)
        Me.codigoRadioButton.TabIndex = 3
        Me.codigoRadioButton.Text = "Código"
        Me.codigoRadioButton.UseVisualStyleBackColor = True
        '
        'descricaoLogRadioButton
        '
        Me.descricaoLogRadioButton.AutoSize = True
        Me.descricaoLogRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoLogRadioButton.Location = New System.Drawing.Point(11, 62)
        Me.descricaoLogRadioButton.Name = "descricaoLogRadioButton"
        Me.descricaoLogRadioButton.Size = New System.Drawing.Size(106, 17)
        Me.descricaoLogRadioButton.TabIndex = 2
        Me.descricaoLogRadioButton.Text = "Descrição do Log"
        Me.descricaoLogRadioButton.UseVisualStyleBackColor = True
        '
        'horaRadioButton
        '
        Me.horaRadioButton.AutoSize = True
        Me.horaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.horaRadioButton.Location = New System.Drawing.Point(11, 41)
        Me.horaRadioButton.Name = "horaRadioButton"
        Me.horaRadioButton.Size = New System.Drawing.Size(48, 17)
        Me.horaRadioButton.TabIndex = 1
        Me.horaRadioButton.Text = "Hora"
        Me.horaRadioButton.UseVisualStyleBackColor = True
        '
        'dataRadioButton
        '
        Me.dataRadioButton.AutoSize = True
        Me.dataRadioButton.Checked = True
        Me.dataRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataRadioButton.Location = New System.Drawing.Point(11, 18)
        Me.dataRadioButton.Name = "dataRadioButton"
        Me.dataRadioButton.Size = New System.Drawing.Size(48, 17)
        Me.dataRadioButton.TabIndex = 0
        Me.dataRadioButton.TabStop = True
        Me.dataRadioButton.Text = "Data"
        Me.dataRadioButton.UseVisualStyleBackColor = True
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "<b>Cargo/Função</b>"
        Me.GridColumn1.FieldName = "Descricao"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        Me.GridColumn1.Width = 273
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "<b>Cargo/Função</b>"
        Me.GridColumn2.FieldName = "Descricao"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 273
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "<b>Descrição</b>"
        Me.GridColumn3.FieldName = "Descricao"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 273
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "<b>Descrição</b>"
        Me.GridColumn4.FieldName = "Descricao"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 1
        Me.GridColumn4.Width = 273
        '
        'LogForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(928, 486)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LogForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta de Log  [LogForm]"
        CType(Me.detalheGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.logGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.logGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.subDetalheView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalculoValores01BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        CType(Me.arquivoProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.dataAdmissaoGroupBox.ResumeLayout(False)
        Me.dataAdmissaoGroupBox.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents consultarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents logGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents logGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents horaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents dataRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents tipoLogComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents tipoCalculoComboBox As System.Windows.Forms.ComboBox
    Private WithEvents funcionarioTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents descricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents itemRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents nomeRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents dataAdmissaoGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents dataFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents dataInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents codigoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents descricaoLogRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents itemComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents mesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents anoInicialComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents detalheGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents subDetalheView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CalculoValores01BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents colCodigo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNome As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTipoCalculo As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents Label2 As Label
    Private WithEvents Label4 As Label
    Friend WithEvents ColStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents arquivoProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents statusComboBox As System.Windows.Forms.ComboBox
End Class

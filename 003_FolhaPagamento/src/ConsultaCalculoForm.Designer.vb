Partial Class ConsultaCalculoForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConsultaCalculoForm))
        Dim GridFormatRule1 As DevExpress.XtraGrid.GridFormatRule = New DevExpress.XtraGrid.GridFormatRule()
        Dim FormatConditionRuleValue1 As DevExpress.XtraEditors.FormatConditionRuleValue = New DevExpress.XtraEditors.FormatConditionRuleValue()
        Me.colVencimento = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.basePatronalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tempoServicoCovidLabel = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tempoServicoLabel = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.baseIRRFTextBox = New System.Windows.Forms.TextBox()
        Me.valorFGTSTextBox = New System.Windows.Forms.TextBox()
        Me.baseFGTSTextBox = New System.Windows.Forms.TextBox()
        Me.baseFuncionarioTextBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.comparaMesesButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.consularButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.alfabericaButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.mesComboBox = New System.Windows.Forms.ComboBox()
        Me.movimentoComboBox = New System.Windows.Forms.ComboBox()
        Me.exercicioComboBox = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tipoCalculoComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ConsultaCalculoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.consultaGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colDescricao = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHoras = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDesconto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLiquido = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.consultaGridControl = New DevExpress.XtraGrid.GridControl()
        Me.GroupBox2.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.ConsultaCalculoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.consultaGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.consultaGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'colVencimento
        Me.colVencimento.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colVencimento.AppearanceCell.Options.UseFont = True
        Me.colVencimento.AppearanceCell.Options.UseTextOptions = True
        Me.colVencimento.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colVencimento.AppearanceHeader.Options.UseTextOptions = True
        Me.colVencimento.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colVencimento.Caption = "<b>Vencimento</b>"
        Me.colVencimento.FieldName = "Vencimento"
        Me.colVencimento.Name = "colVencimento"
        Me.colVencimento.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Vencimento", "{0:n2}"), New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Vencimento", "<b>Líquido</b>")})
        Me.colVencimento.Visible = True
        Me.colVencimento.VisibleIndex = 2
        Me.colVencimento.Width = 125
        'basePatronalTextBox
        Me.basePatronalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.basePatronalTextBox.Location = New System.Drawing.Point(159, 18)
        Me.basePatronalTextBox.MaxLength = 10
        Me.basePatronalTextBox.Name = "basePatronalTextBox"
        Me.basePatronalTextBox.ReadOnly = True
        Me.basePatronalTextBox.Size = New System.Drawing.Size(74, 21)
        Me.basePatronalTextBox.TabIndex = 3
        Me.basePatronalTextBox.Text = "0,00"
        Me.basePatronalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'descricaoTextBox
        Me.descricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoTextBox.Location = New System.Drawing.Point(65, 21)
        Me.descricaoTextBox.MaxLength = 10
        Me.descricaoTextBox.Name = "descricaoTextBox"
        Me.descricaoTextBox.ReadOnly = True
        Me.descricaoTextBox.Size = New System.Drawing.Size(584, 21)
        Me.descricaoTextBox.TabIndex = 1
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.tempoServicoCovidLabel)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.tempoServicoLabel)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.baseIRRFTextBox)
        Me.GroupBox2.Controls.Add(Me.valorFGTSTextBox)
        Me.GroupBox2.Controls.Add(Me.baseFGTSTextBox)
        Me.GroupBox2.Controls.Add(Me.baseFuncionarioTextBox)
        Me.GroupBox2.Controls.Add(Me.basePatronalTextBox)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 515)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(658, 96)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bases"
        'tempoServicoCovidLabel
        Me.tempoServicoCovidLabel.AutoSize = True
        Me.tempoServicoCovidLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tempoServicoCovidLabel.Location = New System.Drawing.Point(309, 73)
        Me.tempoServicoCovidLabel.Name = "tempoServicoCovidLabel"
        Me.tempoServicoCovidLabel.Size = New System.Drawing.Size(165, 13)
        Me.tempoServicoCovidLabel.TabIndex = 11
        Me.tempoServicoCovidLabel.Text = "Tempo Serviço período Covid19 :"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(401, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Base IR"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(248, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Base FGTS"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(248, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Valor FGTS"
        'tempoServicoLabel
        Me.tempoServicoLabel.AutoSize = True
        Me.tempoServicoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tempoServicoLabel.Location = New System.Drawing.Point(9, 73)
        Me.tempoServicoLabel.Name = "tempoServicoLabel"
        Me.tempoServicoLabel.Size = New System.Drawing.Size(81, 13)
        Me.tempoServicoLabel.TabIndex = 2
        Me.tempoServicoLabel.Text = "Tempo Serviço:"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Base Previdência (Funcional)"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(139, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Base Previdência (Patronal)"
        'baseIRRFTextBox
        Me.baseIRRFTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baseIRRFTextBox.Location = New System.Drawing.Point(451, 18)
        Me.baseIRRFTextBox.MaxLength = 10
        Me.baseIRRFTextBox.Name = "baseIRRFTextBox"
        Me.baseIRRFTextBox.ReadOnly = True
        Me.baseIRRFTextBox.Size = New System.Drawing.Size(74, 21)
        Me.baseIRRFTextBox.TabIndex = 10
        Me.baseIRRFTextBox.Text = "0,00"
        Me.baseIRRFTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'valorFGTSTextBox
        Me.valorFGTSTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.valorFGTSTextBox.Location = New System.Drawing.Point(312, 45)
        Me.valorFGTSTextBox.MaxLength = 10
        Me.valorFGTSTextBox.Name = "valorFGTSTextBox"
        Me.valorFGTSTextBox.ReadOnly = True
        Me.valorFGTSTextBox.Size = New System.Drawing.Size(74, 21)
        Me.valorFGTSTextBox.TabIndex = 8
        Me.valorFGTSTextBox.Text = "0,00"
        Me.valorFGTSTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'baseFGTSTextBox
        Me.baseFGTSTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baseFGTSTextBox.Location = New System.Drawing.Point(312, 18)
        Me.baseFGTSTextBox.MaxLength = 10
        Me.baseFGTSTextBox.Name = "baseFGTSTextBox"
        Me.baseFGTSTextBox.ReadOnly = True
        Me.baseFGTSTextBox.Size = New System.Drawing.Size(74, 21)
        Me.baseFGTSTextBox.TabIndex = 7
        Me.baseFGTSTextBox.Text = "0,00"
        Me.baseFGTSTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'baseFuncionarioTextBox
        Me.baseFuncionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.baseFuncionarioTextBox.Location = New System.Drawing.Point(159, 45)
        Me.baseFuncionarioTextBox.MaxLength = 10
        Me.baseFuncionarioTextBox.Name = "baseFuncionarioTextBox"
        Me.baseFuncionarioTextBox.ReadOnly = True
        Me.baseFuncionarioTextBox.Size = New System.Drawing.Size(74, 21)
        Me.baseFuncionarioTextBox.TabIndex = 4
        Me.baseFuncionarioTextBox.Text = "0,00"
        Me.baseFuncionarioTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 496)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(328, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "* Dê um clique duplo sobre o item para consultar a base de cálculo."
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.comparaMesesButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.consularButton, Me.imprimirButton, Me.alfabericaButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(700, 25)
        Me.botoesToolStrip.TabIndex = 14
        'comparaMesesButton
        Me.comparaMesesButton.Image = CType(resources.GetObject("comparaMesesButton.Image"), System.Drawing.Image)
        Me.comparaMesesButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.comparaMesesButton.Name = "comparaMesesButton"
        Me.comparaMesesButton.Size = New System.Drawing.Size(144, 22)
        Me.comparaMesesButton.Text = "&Comparar Competências"
        'ultimoButton
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = My.Resources.Resources.ultimoButton
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        'proximoButton
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = My.Resources.Resources.proximoButton
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        'anteriorButton
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = My.Resources.Resources.anteriorButton
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        'primeiroButton
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = My.Resources.Resources.primeiroButton
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        'consularButton
        Me.consularButton.Image = My.Resources.Resources.pesquisarButton
        Me.consularButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.consularButton.Name = "consularButton"
        Me.consularButton.Size = New System.Drawing.Size(73, 22)
        Me.consularButton.Text = "&Consultar"
        Me.consularButton.Visible = False
        'imprimirButton
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        'alfabericaButton
        Me.alfabericaButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.alfabericaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alfabericaButton.Name = "alfabericaButton"
        Me.alfabericaButton.Size = New System.Drawing.Size(59, 22)
        Me.alfabericaButton.Text = "Alfabetica"
        Me.alfabericaButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.Label17)
        Me.principalPanel.Controls.Add(Me.GroupBox5)
        Me.principalPanel.Controls.Add(Me.GroupBox3)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(11, 34)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(679, 620)
        Me.principalPanel.TabIndex = 15
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.mesComboBox)
        Me.GroupBox5.Controls.Add(Me.movimentoComboBox)
        Me.GroupBox5.Controls.Add(Me.exercicioComboBox)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.tipoCalculoComboBox)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(9, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(658, 63)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(194, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Movimento"
        'mesComboBox
        Me.mesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mesComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesComboBox.FormattingEnabled = True
        Me.mesComboBox.Location = New System.Drawing.Point(86, 34)
        Me.mesComboBox.Name = "mesComboBox"
        Me.mesComboBox.Size = New System.Drawing.Size(105, 21)
        Me.mesComboBox.TabIndex = 35
        'movimentoComboBox
        Me.movimentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.movimentoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.movimentoComboBox.FormattingEnabled = True
        Me.movimentoComboBox.Location = New System.Drawing.Point(197, 84)
        Me.movimentoComboBox.Name = "movimentoComboBox"
        Me.movimentoComboBox.Size = New System.Drawing.Size(223, 21)
        Me.movimentoComboBox.TabIndex = 38
        'exercicioComboBox
        Me.exercicioComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.exercicioComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exercicioComboBox.FormattingEnabled = True
        Me.exercicioComboBox.Location = New System.Drawing.Point(10, 34)
        Me.exercicioComboBox.Name = "exercicioComboBox"
        Me.exercicioComboBox.Size = New System.Drawing.Size(70, 21)
        Me.exercicioComboBox.TabIndex = 37
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(83, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Mês"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Exercício"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(194, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Tipo de Cálculo"
        'tipoCalculoComboBox
        Me.tipoCalculoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoCalculoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoCalculoComboBox.FormattingEnabled = True
        Me.tipoCalculoComboBox.Location = New System.Drawing.Point(197, 34)
        Me.tipoCalculoComboBox.Name = "tipoCalculoComboBox"
        Me.tipoCalculoComboBox.Size = New System.Drawing.Size(223, 21)
        Me.tipoCalculoComboBox.TabIndex = 0
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.codigoTextBox)
        Me.GroupBox3.Controls.Add(Me.descricaoTextBox)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(9, 70)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(658, 50)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Trabalhador"
        'codigoTextBox
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.Location = New System.Drawing.Point(10, 21)
        Me.codigoTextBox.MaxLength = 10
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(53, 21)
        Me.codigoTextBox.TabIndex = 0
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(677, 618)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(4, 4)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(578, 268)
        'ConsultaCalculoBindingSource
        Me.ConsultaCalculoBindingSource.DataSource = GetType(Global.Business.ConsultaCalculo)
        'consultaGridView
        Me.consultaGridView.Appearance.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.consultaGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.consultaGridView.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.consultaGridView.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.consultaGridView.ColumnPanelRowHeight = 40
        Me.consultaGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDescricao, Me.colHoras, Me.colVencimento, Me.colDesconto, Me.colLiquido})
        Me.consultaGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        GridFormatRule1.Column = Me.colVencimento
        GridFormatRule1.Name = "FormatVencimento"
        GridFormatRule1.Rule = FormatConditionRuleValue1
        Me.consultaGridView.FormatRules.Add(GridFormatRule1)
        Me.consultaGridView.GridControl = Me.consultaGridControl
        Me.consultaGridView.Name = "consultaGridView"
        Me.consultaGridView.OptionsBehavior.Editable = False
        Me.consultaGridView.OptionsBehavior.KeepGroupExpandedOnSorting = False
        Me.consultaGridView.OptionsCustomization.AllowColumnMoving = False
        Me.consultaGridView.OptionsCustomization.AllowColumnResizing = False
        Me.consultaGridView.OptionsCustomization.AllowFilter = False
        Me.consultaGridView.OptionsCustomization.AllowGroup = False
        Me.consultaGridView.OptionsCustomization.AllowSort = False
        Me.consultaGridView.OptionsFilter.AllowFilterEditor = False
        Me.consultaGridView.OptionsFind.FindNullPrompt = "Digite sua pesquisa..."
        Me.consultaGridView.OptionsMenu.EnableFooterMenu = False
        Me.consultaGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.consultaGridView.OptionsView.AllowHtmlDrawHeaders = True
        Me.consultaGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.consultaGridView.OptionsView.ShowFooter = True
        Me.consultaGridView.OptionsView.ShowGroupPanel = False
        Me.consultaGridView.OptionsView.ShowIndicator = False
        'colDescricao
        Me.colDescricao.Caption = "<b>Código Descrição</b>"
        Me.colDescricao.FieldName = "Descricao"
        Me.colDescricao.Name = "colDescricao"
        Me.colDescricao.Visible = True
        Me.colDescricao.VisibleIndex = 0
        Me.colDescricao.Width = 236
        'colHoras
        Me.colHoras.AppearanceCell.ForeColor = System.Drawing.Color.Gray
        Me.colHoras.AppearanceCell.Options.UseForeColor = True
        Me.colHoras.AppearanceCell.Options.UseTextOptions = True
        Me.colHoras.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colHoras.AppearanceHeader.Options.UseTextOptions = True
        Me.colHoras.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colHoras.Caption = "<b>Horas</b>"
        Me.colHoras.FieldName = "Horas"
        Me.colHoras.Name = "colHoras"
        Me.colHoras.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Horas", "<b>Totais</b>")})
        Me.colHoras.Visible = True
        Me.colHoras.VisibleIndex = 1
        Me.colHoras.Width = 78
        'colDesconto
        Me.colDesconto.AppearanceCell.Options.UseTextOptions = True
        Me.colDesconto.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colDesconto.AppearanceHeader.Options.UseTextOptions = True
        Me.colDesconto.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDesconto.Caption = "<b>Desconto</b>"
        Me.colDesconto.FieldName = "Desconto"
        Me.colDesconto.Name = "colDesconto"
        Me.colDesconto.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Desconto", "{0:n2}"), New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Custom, "Desconto", "{0:n2}")})
        Me.colDesconto.Visible = True
        Me.colDesconto.VisibleIndex = 3
        Me.colDesconto.Width = 132
        'colLiquido
        Me.colLiquido.AppearanceCell.Options.UseTextOptions = True
        Me.colLiquido.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.colLiquido.AppearanceHeader.Options.UseTextOptions = True
        Me.colLiquido.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLiquido.Caption = "<b>Líquido</b>"
        Me.colLiquido.FieldName = "Liquido"
        Me.colLiquido.Name = "colLiquido"
        Me.colLiquido.Width = 83
        'consultaGridControl
        Me.consultaGridControl.DataSource = Me.ConsultaCalculoBindingSource
        Me.consultaGridControl.Location = New System.Drawing.Point(21, 161)
        Me.consultaGridControl.MainView = Me.consultaGridView
        Me.consultaGridControl.Name = "consultaGridControl"
        Me.consultaGridControl.Size = New System.Drawing.Size(658, 363)
        Me.consultaGridControl.TabIndex = 25
        Me.consultaGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.consultaGridView})
        'ConsultaCalculoForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 663)
        Me.Controls.Add(Me.consultaGridControl)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ConsultaCalculoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta de Cálculo  [ConsultaCalculoForm]"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.ConsultaCalculoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.consultaGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.consultaGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

Partial Class RelatorioFolhaPagamentoForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RelatorioFolhaPagamentoForm))
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.secaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.descricaoSecaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.secaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cargoRadioButton = New System.Windows.Forms.RadioButton()
        Me.secaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.geralRadioButton = New System.Windows.Forms.RadioButton()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.secaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.outrasOpcoesGroupBox = New System.Windows.Forms.GroupBox()
        Me.folhaEducacaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.brutoLiquidoResumidoCheckBox = New System.Windows.Forms.CheckBox()
        Me.brutoLiquidoCheckBox = New System.Windows.Forms.CheckBox()
        Me.folhaResumidaCheckBox = New System.Windows.Forms.CheckBox()
        Me.brutoLiquidoGroupBox = New System.Windows.Forms.GroupBox()
        Me.apenasLiquidoRadioButton = New System.Windows.Forms.RadioButton()
        Me.valorFinalTextBox = New System.Windows.Forms.TextBox()
        Me.apenasBrutoRadioButton = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.valorInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.apenasEfetivoCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tipoCalculoComboBox = New System.Windows.Forms.ComboBox()
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.secaoInvalidaButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.previdenciaFec13SalarioCheckBox = New System.Windows.Forms.CheckBox()
        Me.funcaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.descricaoFuncaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFuncaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.naturezaAdmissãoCheckBox = New System.Windows.Forms.CheckBox()
        Me.dataAdmissaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.dataFinalTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dataAdmissaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.ocultarValorCheckBox = New System.Windows.Forms.CheckBox()
        Me.pensaoAlimenticiaCheckBox = New System.Windows.Forms.CheckBox()
        Me.agruparGroupBox = New System.Windows.Forms.GroupBox()
        Me.provimentoCheckBox = New System.Windows.Forms.CheckBox()
        Me.periodoGroupBox = New System.Windows.Forms.GroupBox()
        Me.periodoFinalComboBox = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.periodoInicialComboBox = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.vinculo5TextBox = New System.Windows.Forms.TextBox()
        Me.vinculo4TextBox = New System.Windows.Forms.TextBox()
        Me.vinculo3TextBox = New System.Windows.Forms.TextBox()
        Me.vinculo2TextBox = New System.Windows.Forms.TextBox()
        Me.vinculo1TextBox = New System.Windows.Forms.TextBox()
        Me.funcaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox2.SuspendLayout()
        Me.secaoGroupBox.SuspendLayout()
        Me.outrasOpcoesGroupBox.SuspendLayout()
        Me.brutoLiquidoGroupBox.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.funcaoGroupBox.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.dataAdmissaoGroupBox.SuspendLayout()
        Me.agruparGroupBox.SuspendLayout()
        Me.periodoGroupBox.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'selecaoButton
        '
        Me.selecaoButton.Image = My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "&Seleção"
        '
        'secaoInicialTextBox
        '
        Me.secaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoInicialTextBox.Location = New System.Drawing.Point(8, 34)
        Me.secaoInicialTextBox.MaxLength = 8
        Me.secaoInicialTextBox.Name = "secaoInicialTextBox"
        Me.secaoInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.secaoInicialTextBox.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Seção Inicial (Centro de Custo)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Seção Final (Centro de Custo)"
        '
        'descricaoSecaoFinalTextBox
        '
        Me.descricaoSecaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoFinalTextBox.Location = New System.Drawing.Point(72, 79)
        Me.descricaoSecaoFinalTextBox.MaxLength = 255
        Me.descricaoSecaoFinalTextBox.Name = "descricaoSecaoFinalTextBox"
        Me.descricaoSecaoFinalTextBox.ReadOnly = True
        Me.descricaoSecaoFinalTextBox.Size = New System.Drawing.Size(441, 21)
        Me.descricaoSecaoFinalTextBox.TabIndex = 5
        '
        'secaoFinalTextBox
        '
        Me.secaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoFinalTextBox.Location = New System.Drawing.Point(8, 79)
        Me.secaoFinalTextBox.MaxLength = 8
        Me.secaoFinalTextBox.Name = "secaoFinalTextBox"
        Me.secaoFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.secaoFinalTextBox.TabIndex = 4
        '
        'descricaoSecaoInicialTextBox
        '
        Me.descricaoSecaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoInicialTextBox.Location = New System.Drawing.Point(72, 34)
        Me.descricaoSecaoInicialTextBox.MaxLength = 255
        Me.descricaoSecaoInicialTextBox.Name = "descricaoSecaoInicialTextBox"
        Me.descricaoSecaoInicialTextBox.ReadOnly = True
        Me.descricaoSecaoInicialTextBox.Size = New System.Drawing.Size(441, 21)
        Me.descricaoSecaoInicialTextBox.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.funcaoRadioButton)
        Me.GroupBox2.Controls.Add(Me.cargoRadioButton)
        Me.GroupBox2.Controls.Add(Me.secaoRadioButton)
        Me.GroupBox2.Controls.Add(Me.geralRadioButton)
        Me.GroupBox2.Controls.Add(Me.alfabeticaRadioButton)
        Me.GroupBox2.Controls.Add(Me.numericaRadioButton)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(172, 159)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ordem"
        '
        'cargoRadioButton
        '
        Me.cargoRadioButton.AutoSize = True
        Me.cargoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cargoRadioButton.Location = New System.Drawing.Point(11, 133)
        Me.cargoRadioButton.Name = "cargoRadioButton"
        Me.cargoRadioButton.Size = New System.Drawing.Size(142, 17)
        Me.cargoRadioButton.TabIndex = 4
        Me.cargoRadioButton.Text = "Resumo Geral por Cargo"
        Me.cargoRadioButton.UseVisualStyleBackColor = True
        '
        'secaoRadioButton
        '
        Me.secaoRadioButton.AutoSize = True
        Me.secaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoRadioButton.Location = New System.Drawing.Point(11, 64)
        Me.secaoRadioButton.Name = "secaoRadioButton"
        Me.secaoRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.secaoRadioButton.TabIndex = 3
        Me.secaoRadioButton.Text = "Seção"
        Me.secaoRadioButton.UseVisualStyleBackColor = True
        '
        'geralRadioButton
        '
        Me.geralRadioButton.AutoSize = True
        Me.geralRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.geralRadioButton.Location = New System.Drawing.Point(11, 110)
        Me.geralRadioButton.Name = "geralRadioButton"
        Me.geralRadioButton.Size = New System.Drawing.Size(148, 17)
        Me.geralRadioButton.TabIndex = 2
        Me.geralRadioButton.Text = "Resumo Geral das Seções"
        Me.geralRadioButton.UseVisualStyleBackColor = True
        '
        'alfabeticaRadioButton
        '
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(11, 41)
        Me.alfabeticaRadioButton.Name = "alfabeticaRadioButton"
        Me.alfabeticaRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.alfabeticaRadioButton.TabIndex = 1
        Me.alfabeticaRadioButton.Text = "Alfabética"
        Me.alfabeticaRadioButton.UseVisualStyleBackColor = True
        '
        'numericaRadioButton
        '
        Me.numericaRadioButton.AutoSize = True
        Me.numericaRadioButton.Checked = True
        Me.numericaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numericaRadioButton.Location = New System.Drawing.Point(11, 18)
        Me.numericaRadioButton.Name = "numericaRadioButton"
        Me.numericaRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.numericaRadioButton.TabIndex = 0
        Me.numericaRadioButton.TabStop = True
        Me.numericaRadioButton.Text = "Numérica"
        Me.numericaRadioButton.UseVisualStyleBackColor = True
        '
        'secaoGroupBox
        '
        Me.secaoGroupBox.Controls.Add(Me.secaoInicialTextBox)
        Me.secaoGroupBox.Controls.Add(Me.Label4)
        Me.secaoGroupBox.Controls.Add(Me.Label5)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.secaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoInicialTextBox)
        Me.secaoGroupBox.Location = New System.Drawing.Point(8, 430)
        Me.secaoGroupBox.Name = "secaoGroupBox"
        Me.secaoGroupBox.Size = New System.Drawing.Size(522, 111)
        Me.secaoGroupBox.TabIndex = 7
        Me.secaoGroupBox.TabStop = False
        '
        'outrasOpcoesGroupBox
        '
        Me.outrasOpcoesGroupBox.Controls.Add(Me.folhaEducacaoCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.brutoLiquidoResumidoCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.brutoLiquidoCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.folhaResumidaCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.brutoLiquidoGroupBox)
        Me.outrasOpcoesGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.outrasOpcoesGroupBox.Location = New System.Drawing.Point(365, 55)
        Me.outrasOpcoesGroupBox.Name = "outrasOpcoesGroupBox"
        Me.outrasOpcoesGroupBox.Size = New System.Drawing.Size(165, 229)
        Me.outrasOpcoesGroupBox.TabIndex = 3
        Me.outrasOpcoesGroupBox.TabStop = False
        Me.outrasOpcoesGroupBox.Text = "Outras Opções"
        '
        'folhaEducacaoCheckBox
        '
        Me.folhaEducacaoCheckBox.AutoSize = True
        Me.folhaEducacaoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.folhaEducacaoCheckBox.Location = New System.Drawing.Point(10, 93)
        Me.folhaEducacaoCheckBox.Name = "folhaEducacaoCheckBox"
        Me.folhaEducacaoCheckBox.Size = New System.Drawing.Size(101, 17)
        Me.folhaEducacaoCheckBox.TabIndex = 12
        Me.folhaEducacaoCheckBox.Text = "Folha Educação"
        Me.folhaEducacaoCheckBox.UseVisualStyleBackColor = True
        Me.folhaEducacaoCheckBox.Visible = False
        '
        'brutoLiquidoResumidoCheckBox
        '
        Me.brutoLiquidoResumidoCheckBox.AutoSize = True
        Me.brutoLiquidoResumidoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brutoLiquidoResumidoCheckBox.Location = New System.Drawing.Point(10, 70)
        Me.brutoLiquidoResumidoCheckBox.Name = "brutoLiquidoResumidoCheckBox"
        Me.brutoLiquidoResumidoCheckBox.Size = New System.Drawing.Size(146, 17)
        Me.brutoLiquidoResumidoCheckBox.TabIndex = 11
        Me.brutoLiquidoResumidoCheckBox.Text = "Bruto e Líquido Resumido"
        Me.brutoLiquidoResumidoCheckBox.UseVisualStyleBackColor = True
        '
        'brutoLiquidoCheckBox
        '
        Me.brutoLiquidoCheckBox.AutoSize = True
        Me.brutoLiquidoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brutoLiquidoCheckBox.Location = New System.Drawing.Point(10, 47)
        Me.brutoLiquidoCheckBox.Name = "brutoLiquidoCheckBox"
        Me.brutoLiquidoCheckBox.Size = New System.Drawing.Size(97, 17)
        Me.brutoLiquidoCheckBox.TabIndex = 10
        Me.brutoLiquidoCheckBox.Text = "Bruto e Líquido"
        Me.brutoLiquidoCheckBox.UseVisualStyleBackColor = True
        '
        'folhaResumidaCheckBox
        '
        Me.folhaResumidaCheckBox.AutoSize = True
        Me.folhaResumidaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.folhaResumidaCheckBox.Location = New System.Drawing.Point(10, 24)
        Me.folhaResumidaCheckBox.Name = "folhaResumidaCheckBox"
        Me.folhaResumidaCheckBox.Size = New System.Drawing.Size(101, 17)
        Me.folhaResumidaCheckBox.TabIndex = 9
        Me.folhaResumidaCheckBox.Text = "Folha Resumida"
        Me.folhaResumidaCheckBox.UseVisualStyleBackColor = True
        '
        'brutoLiquidoGroupBox
        '
        Me.brutoLiquidoGroupBox.Controls.Add(Me.apenasLiquidoRadioButton)
        Me.brutoLiquidoGroupBox.Controls.Add(Me.valorFinalTextBox)
        Me.brutoLiquidoGroupBox.Controls.Add(Me.apenasBrutoRadioButton)
        Me.brutoLiquidoGroupBox.Controls.Add(Me.Label11)
        Me.brutoLiquidoGroupBox.Controls.Add(Me.valorInicialTextBox)
        Me.brutoLiquidoGroupBox.Controls.Add(Me.Label3)
        Me.brutoLiquidoGroupBox.Enabled = False
        Me.brutoLiquidoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.brutoLiquidoGroupBox.Location = New System.Drawing.Point(1, 111)
        Me.brutoLiquidoGroupBox.Name = "brutoLiquidoGroupBox"
        Me.brutoLiquidoGroupBox.Size = New System.Drawing.Size(163, 119)
        Me.brutoLiquidoGroupBox.TabIndex = 5
        Me.brutoLiquidoGroupBox.TabStop = False
        '
        'apenasLiquidoRadioButton
        '
        Me.apenasLiquidoRadioButton.AutoSize = True
        Me.apenasLiquidoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apenasLiquidoRadioButton.Location = New System.Drawing.Point(9, 37)
        Me.apenasLiquidoRadioButton.Name = "apenasLiquidoRadioButton"
        Me.apenasLiquidoRadioButton.Size = New System.Drawing.Size(137, 17)
        Me.apenasLiquidoRadioButton.TabIndex = 11
        Me.apenasLiquidoRadioButton.Text = "Mostrar Apenas Líquido"
        Me.apenasLiquidoRadioButton.UseVisualStyleBackColor = True
        '
        'valorFinalTextBox
        '
        Me.valorFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.valorFinalTextBox.Location = New System.Drawing.Point(85, 88)
        Me.valorFinalTextBox.MaxLength = 10
        Me.valorFinalTextBox.Name = "valorFinalTextBox"
        Me.valorFinalTextBox.Size = New System.Drawing.Size(70, 21)
        Me.valorFinalTextBox.TabIndex = 5
        Me.valorFinalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'apenasBrutoRadioButton
        '
        Me.apenasBrutoRadioButton.AutoSize = True
        Me.apenasBrutoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apenasBrutoRadioButton.Location = New System.Drawing.Point(9, 14)
        Me.apenasBrutoRadioButton.Name = "apenasBrutoRadioButton"
        Me.apenasBrutoRadioButton.Size = New System.Drawing.Size(130, 17)
        Me.apenasBrutoRadioButton.TabIndex = 10
        Me.apenasBrutoRadioButton.Text = "Mostrar Apenas Bruto"
        Me.apenasBrutoRadioButton.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(82, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Valor Final"
        '
        'valorInicialTextBox
        '
        Me.valorInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.valorInicialTextBox.Location = New System.Drawing.Point(9, 88)
        Me.valorInicialTextBox.MaxLength = 10
        Me.valorInicialTextBox.Name = "valorInicialTextBox"
        Me.valorInicialTextBox.Size = New System.Drawing.Size(70, 21)
        Me.valorInicialTextBox.TabIndex = 1
        Me.valorInicialTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Valor Inicial"
        '
        'apenasEfetivoCheckBox
        '
        Me.apenasEfetivoCheckBox.AutoSize = True
        Me.apenasEfetivoCheckBox.Enabled = False
        Me.apenasEfetivoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apenasEfetivoCheckBox.Location = New System.Drawing.Point(9, 44)
        Me.apenasEfetivoCheckBox.Name = "apenasEfetivoCheckBox"
        Me.apenasEfetivoCheckBox.Size = New System.Drawing.Size(104, 17)
        Me.apenasEfetivoCheckBox.TabIndex = 8
        Me.apenasEfetivoCheckBox.Text = "Apenas Efetivos"
        Me.apenasEfetivoCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.tipoCalculoComboBox)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(187, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(343, 48)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tipo de Cálculo"
        '
        'tipoCalculoComboBox
        '
        Me.tipoCalculoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoCalculoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoCalculoComboBox.FormattingEnabled = True
        Me.tipoCalculoComboBox.Location = New System.Drawing.Point(9, 17)
        Me.tipoCalculoComboBox.Name = "tipoCalculoComboBox"
        Me.tipoCalculoComboBox.Size = New System.Drawing.Size(325, 21)
        Me.tipoCalculoComboBox.TabIndex = 0
        '
        'funcionarioGroupBox
        '
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.label1)
        Me.funcionarioGroupBox.Controls.Add(Me.label2)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoInicialTextBox)
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(8, 319)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(522, 111)
        Me.funcionarioGroupBox.TabIndex = 8
        Me.funcionarioGroupBox.TabStop = False
        '
        'funcionarioInicialTextBox
        '
        Me.funcionarioInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioInicialTextBox.Location = New System.Drawing.Point(8, 34)
        Me.funcionarioInicialTextBox.MaxLength = 8
        Me.funcionarioInicialTextBox.Name = "funcionarioInicialTextBox"
        Me.funcionarioInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioInicialTextBox.TabIndex = 1
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(5, 16)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(92, 13)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Funcionário Inicial"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(5, 61)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(87, 13)
        Me.label2.TabIndex = 3
        Me.label2.Text = "Funcionário Final"
        '
        'descricaoFinalTextBox
        '
        Me.descricaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFinalTextBox.Location = New System.Drawing.Point(72, 79)
        Me.descricaoFinalTextBox.MaxLength = 255
        Me.descricaoFinalTextBox.Name = "descricaoFinalTextBox"
        Me.descricaoFinalTextBox.ReadOnly = True
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(441, 21)
        Me.descricaoFinalTextBox.TabIndex = 5
        '
        'funcionarioFinalTextBox
        '
        Me.funcionarioFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioFinalTextBox.Location = New System.Drawing.Point(8, 79)
        Me.funcionarioFinalTextBox.MaxLength = 8
        Me.funcionarioFinalTextBox.Name = "funcionarioFinalTextBox"
        Me.funcionarioFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioFinalTextBox.TabIndex = 4
        '
        'descricaoInicialTextBox
        '
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(72, 34)
        Me.descricaoInicialTextBox.MaxLength = 255
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(441, 21)
        Me.descricaoInicialTextBox.TabIndex = 2
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.toolStripSeparator1, Me.imprimirButton, Me.secaoInvalidaButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.botoesToolStrip.Size = New System.Drawing.Size(564, 25)
        Me.botoesToolStrip.TabIndex = 2
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'secaoInvalidaButton
        '
        Me.secaoInvalidaButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.secaoInvalidaButton.Image = My.Resources.Resources.cancelarButton
        Me.secaoInvalidaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.secaoInvalidaButton.Name = "secaoInvalidaButton"
        Me.secaoInvalidaButton.Size = New System.Drawing.Size(138, 22)
        Me.secaoInvalidaButton.Text = "Imprimir Seção Inválida"
        Me.secaoInvalidaButton.Visible = False
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.previdenciaFec13SalarioCheckBox)
        Me.principalPanel.Controls.Add(Me.funcaoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox6)
        Me.principalPanel.Controls.Add(Me.agruparGroupBox)
        Me.principalPanel.Controls.Add(Me.periodoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox4)
        Me.principalPanel.Controls.Add(Me.secaoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.outrasOpcoesGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox5)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(539, 661)
        Me.principalPanel.TabIndex = 3
        '
        'previdenciaFec13SalarioCheckBox
        '
        Me.previdenciaFec13SalarioCheckBox.AutoSize = True
        Me.previdenciaFec13SalarioCheckBox.Enabled = False
        Me.previdenciaFec13SalarioCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.previdenciaFec13SalarioCheckBox.Location = New System.Drawing.Point(195, 290)
        Me.previdenciaFec13SalarioCheckBox.Name = "previdenciaFec13SalarioCheckBox"
        Me.previdenciaFec13SalarioCheckBox.Size = New System.Drawing.Size(198, 17)
        Me.previdenciaFec13SalarioCheckBox.TabIndex = 12
        Me.previdenciaFec13SalarioCheckBox.Text = "Previdência Fechamento 13º Salario"
        Me.previdenciaFec13SalarioCheckBox.UseVisualStyleBackColor = True
        '
        'funcaoGroupBox
        '
        Me.funcaoGroupBox.Controls.Add(Me.funcaoInicialTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.Label10)
        Me.funcaoGroupBox.Controls.Add(Me.Label12)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoFuncaoFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.funcaoFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoFuncaoInicialTextBox)
        Me.funcaoGroupBox.Location = New System.Drawing.Point(8, 541)
        Me.funcaoGroupBox.Name = "funcaoGroupBox"
        Me.funcaoGroupBox.Size = New System.Drawing.Size(522, 111)
        Me.funcaoGroupBox.TabIndex = 9
        Me.funcaoGroupBox.TabStop = False
        '
        'funcaoInicialTextBox
        '
        Me.funcaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoInicialTextBox.Location = New System.Drawing.Point(8, 34)
        Me.funcaoInicialTextBox.MaxLength = 8
        Me.funcaoInicialTextBox.Name = "funcaoInicialTextBox"
        Me.funcaoInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcaoInicialTextBox.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Função Inicial"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Função Final"
        '
        'descricaoFuncaoFinalTextBox
        '
        Me.descricaoFuncaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoFinalTextBox.Location = New System.Drawing.Point(72, 79)
        Me.descricaoFuncaoFinalTextBox.MaxLength = 255
        Me.descricaoFuncaoFinalTextBox.Name = "descricaoFuncaoFinalTextBox"
        Me.descricaoFuncaoFinalTextBox.ReadOnly = True
        Me.descricaoFuncaoFinalTextBox.Size = New System.Drawing.Size(441, 21)
        Me.descricaoFuncaoFinalTextBox.TabIndex = 5
        '
        'funcaoFinalTextBox
        '
        Me.funcaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoFinalTextBox.Location = New System.Drawing.Point(8, 79)
        Me.funcaoFinalTextBox.MaxLength = 8
        Me.funcaoFinalTextBox.Name = "funcaoFinalTextBox"
        Me.funcaoFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcaoFinalTextBox.TabIndex = 4
        '
        'descricaoFuncaoInicialTextBox
        '
        Me.descricaoFuncaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoInicialTextBox.Location = New System.Drawing.Point(72, 34)
        Me.descricaoFuncaoInicialTextBox.MaxLength = 255
        Me.descricaoFuncaoInicialTextBox.Name = "descricaoFuncaoInicialTextBox"
        Me.descricaoFuncaoInicialTextBox.ReadOnly = True
        Me.descricaoFuncaoInicialTextBox.Size = New System.Drawing.Size(441, 21)
        Me.descricaoFuncaoInicialTextBox.TabIndex = 2
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.naturezaAdmissãoCheckBox)
        Me.GroupBox6.Controls.Add(Me.dataAdmissaoGroupBox)
        Me.GroupBox6.Controls.Add(Me.dataAdmissaoCheckBox)
        Me.GroupBox6.Controls.Add(Me.ocultarValorCheckBox)
        Me.GroupBox6.Controls.Add(Me.pensaoAlimenticiaCheckBox)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 162)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(173, 157)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        '
        'naturezaAdmissãoCheckBox
        '
        Me.naturezaAdmissãoCheckBox.AutoSize = True
        Me.naturezaAdmissãoCheckBox.Enabled = False
        Me.naturezaAdmissãoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.naturezaAdmissãoCheckBox.Location = New System.Drawing.Point(11, 83)
        Me.naturezaAdmissãoCheckBox.Name = "naturezaAdmissãoCheckBox"
        Me.naturezaAdmissãoCheckBox.Size = New System.Drawing.Size(118, 17)
        Me.naturezaAdmissãoCheckBox.TabIndex = 9
        Me.naturezaAdmissãoCheckBox.Text = "Natureza Admissão"
        Me.naturezaAdmissãoCheckBox.UseVisualStyleBackColor = True
        '
        'dataAdmissaoGroupBox
        '
        Me.dataAdmissaoGroupBox.Controls.Add(Me.dataFinalTextBox)
        Me.dataAdmissaoGroupBox.Controls.Add(Me.dataInicialTextBox)
        Me.dataAdmissaoGroupBox.Controls.Add(Me.Label13)
        Me.dataAdmissaoGroupBox.Controls.Add(Me.Label14)
        Me.dataAdmissaoGroupBox.Enabled = False
        Me.dataAdmissaoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataAdmissaoGroupBox.Location = New System.Drawing.Point(1, 99)
        Me.dataAdmissaoGroupBox.Name = "dataAdmissaoGroupBox"
        Me.dataAdmissaoGroupBox.Size = New System.Drawing.Size(171, 58)
        Me.dataAdmissaoGroupBox.TabIndex = 6
        Me.dataAdmissaoGroupBox.TabStop = False
        '
        'dataFinalTextBox
        '
        Me.dataFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFinalTextBox.Location = New System.Drawing.Point(86, 29)
        Me.dataFinalTextBox.MaxLength = 10
        Me.dataFinalTextBox.Name = "dataFinalTextBox"
        Me.dataFinalTextBox.Size = New System.Drawing.Size(70, 21)
        Me.dataFinalTextBox.TabIndex = 7
        '
        'dataInicialTextBox
        '
        Me.dataInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicialTextBox.Location = New System.Drawing.Point(10, 29)
        Me.dataInicialTextBox.MaxLength = 10
        Me.dataInicialTextBox.Name = "dataInicialTextBox"
        Me.dataInicialTextBox.Size = New System.Drawing.Size(70, 21)
        Me.dataInicialTextBox.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(83, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Data Final"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Data Inicial"
        '
        'dataAdmissaoCheckBox
        '
        Me.dataAdmissaoCheckBox.AutoSize = True
        Me.dataAdmissaoCheckBox.Location = New System.Drawing.Point(11, 60)
        Me.dataAdmissaoCheckBox.Name = "dataAdmissaoCheckBox"
        Me.dataAdmissaoCheckBox.Size = New System.Drawing.Size(97, 17)
        Me.dataAdmissaoCheckBox.TabIndex = 0
        Me.dataAdmissaoCheckBox.Text = "Data Admissão"
        Me.dataAdmissaoCheckBox.UseVisualStyleBackColor = True
        '
        'ocultarValorCheckBox
        '
        Me.ocultarValorCheckBox.AutoSize = True
        Me.ocultarValorCheckBox.Location = New System.Drawing.Point(11, 14)
        Me.ocultarValorCheckBox.Name = "ocultarValorCheckBox"
        Me.ocultarValorCheckBox.Size = New System.Drawing.Size(88, 17)
        Me.ocultarValorCheckBox.TabIndex = 1
        Me.ocultarValorCheckBox.Text = "Ocultar Valor"
        Me.ocultarValorCheckBox.UseVisualStyleBackColor = True
        '
        'pensaoAlimenticiaCheckBox
        '
        Me.pensaoAlimenticiaCheckBox.AutoSize = True
        Me.pensaoAlimenticiaCheckBox.Location = New System.Drawing.Point(11, 37)
        Me.pensaoAlimenticiaCheckBox.Name = "pensaoAlimenticiaCheckBox"
        Me.pensaoAlimenticiaCheckBox.Size = New System.Drawing.Size(154, 17)
        Me.pensaoAlimenticiaCheckBox.TabIndex = 2
        Me.pensaoAlimenticiaCheckBox.Text = "Mostrar Pensão Alimentícia"
        Me.pensaoAlimenticiaCheckBox.UseVisualStyleBackColor = True
        '
        'agruparGroupBox
        '
        Me.agruparGroupBox.Controls.Add(Me.provimentoCheckBox)
        Me.agruparGroupBox.Controls.Add(Me.apenasEfetivoCheckBox)
        Me.agruparGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.agruparGroupBox.Location = New System.Drawing.Point(187, 111)
        Me.agruparGroupBox.Name = "agruparGroupBox"
        Me.agruparGroupBox.Size = New System.Drawing.Size(172, 103)
        Me.agruparGroupBox.TabIndex = 6
        Me.agruparGroupBox.TabStop = False
        Me.agruparGroupBox.Text = "Agrupar"
        '
        'provimentoCheckBox
        '
        Me.provimentoCheckBox.AutoSize = True
        Me.provimentoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.provimentoCheckBox.Location = New System.Drawing.Point(9, 21)
        Me.provimentoCheckBox.Name = "provimentoCheckBox"
        Me.provimentoCheckBox.Size = New System.Drawing.Size(80, 17)
        Me.provimentoCheckBox.TabIndex = 4
        Me.provimentoCheckBox.Text = "Provimento"
        Me.provimentoCheckBox.UseVisualStyleBackColor = True
        '
        'periodoGroupBox
        '
        Me.periodoGroupBox.Controls.Add(Me.periodoFinalComboBox)
        Me.periodoGroupBox.Controls.Add(Me.Label9)
        Me.periodoGroupBox.Controls.Add(Me.periodoInicialComboBox)
        Me.periodoGroupBox.Controls.Add(Me.Label8)
        Me.periodoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoGroupBox.Location = New System.Drawing.Point(187, 220)
        Me.periodoGroupBox.Name = "periodoGroupBox"
        Me.periodoGroupBox.Size = New System.Drawing.Size(172, 65)
        Me.periodoGroupBox.TabIndex = 5
        Me.periodoGroupBox.TabStop = False
        Me.periodoGroupBox.Text = "Período"
        '
        'periodoFinalComboBox
        '
        Me.periodoFinalComboBox.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.periodoFinalComboBox.DropDownHeight = 90
        Me.periodoFinalComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.periodoFinalComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoFinalComboBox.FormattingEnabled = True
        Me.periodoFinalComboBox.IntegralHeight = False
        Me.periodoFinalComboBox.Location = New System.Drawing.Point(87, 33)
        Me.periodoFinalComboBox.Name = "periodoFinalComboBox"
        Me.periodoFinalComboBox.Size = New System.Drawing.Size(73, 21)
        Me.periodoFinalComboBox.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(85, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Final"
        '
        'periodoInicialComboBox
        '
        Me.periodoInicialComboBox.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.periodoInicialComboBox.DropDownHeight = 90
        Me.periodoInicialComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.periodoInicialComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoInicialComboBox.FormattingEnabled = True
        Me.periodoInicialComboBox.IntegralHeight = False
        Me.periodoInicialComboBox.Location = New System.Drawing.Point(8, 33)
        Me.periodoInicialComboBox.Name = "periodoInicialComboBox"
        Me.periodoInicialComboBox.Size = New System.Drawing.Size(73, 21)
        Me.periodoInicialComboBox.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Inicial"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.vinculo5TextBox)
        Me.GroupBox4.Controls.Add(Me.vinculo4TextBox)
        Me.GroupBox4.Controls.Add(Me.vinculo3TextBox)
        Me.GroupBox4.Controls.Add(Me.vinculo2TextBox)
        Me.GroupBox4.Controls.Add(Me.vinculo1TextBox)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(187, 55)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(172, 55)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Vínculos a Imprimir"
        '
        'vinculo5TextBox
        '
        Me.vinculo5TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculo5TextBox.Location = New System.Drawing.Point(137, 22)
        Me.vinculo5TextBox.MaxLength = 10
        Me.vinculo5TextBox.Name = "vinculo5TextBox"
        Me.vinculo5TextBox.Size = New System.Drawing.Size(26, 21)
        Me.vinculo5TextBox.TabIndex = 6
        '
        'vinculo4TextBox
        '
        Me.vinculo4TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculo4TextBox.Location = New System.Drawing.Point(105, 22)
        Me.vinculo4TextBox.MaxLength = 10
        Me.vinculo4TextBox.Name = "vinculo4TextBox"
        Me.vinculo4TextBox.Size = New System.Drawing.Size(26, 21)
        Me.vinculo4TextBox.TabIndex = 5
        '
        'vinculo3TextBox
        '
        Me.vinculo3TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculo3TextBox.Location = New System.Drawing.Point(73, 22)
        Me.vinculo3TextBox.MaxLength = 10
        Me.vinculo3TextBox.Name = "vinculo3TextBox"
        Me.vinculo3TextBox.Size = New System.Drawing.Size(26, 21)
        Me.vinculo3TextBox.TabIndex = 4
        '
        'vinculo2TextBox
        '
        Me.vinculo2TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculo2TextBox.Location = New System.Drawing.Point(41, 22)
        Me.vinculo2TextBox.MaxLength = 10
        Me.vinculo2TextBox.Name = "vinculo2TextBox"
        Me.vinculo2TextBox.Size = New System.Drawing.Size(26, 21)
        Me.vinculo2TextBox.TabIndex = 3
        '
        'vinculo1TextBox
        '
        Me.vinculo1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculo1TextBox.Location = New System.Drawing.Point(9, 22)
        Me.vinculo1TextBox.MaxLength = 10
        Me.vinculo1TextBox.Name = "vinculo1TextBox"
        Me.vinculo1TextBox.Size = New System.Drawing.Size(26, 21)
        Me.vinculo1TextBox.TabIndex = 2
        '
        'funcaoRadioButton
        '
        Me.funcaoRadioButton.AutoSize = True
        Me.funcaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoRadioButton.Location = New System.Drawing.Point(11, 87)
        Me.funcaoRadioButton.Name = "funcaoRadioButton"
        Me.funcaoRadioButton.Size = New System.Drawing.Size(60, 17)
        Me.funcaoRadioButton.TabIndex = 5
        Me.funcaoRadioButton.Text = "Função"
        Me.funcaoRadioButton.UseVisualStyleBackColor = True
        '
        'RelatorioFolhaPagamentoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 699)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "RelatorioFolhaPagamentoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Folha de Pagamento  [RelatorioFolhaPagamentoForm]"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.secaoGroupBox.ResumeLayout(False)
        Me.secaoGroupBox.PerformLayout()
        Me.outrasOpcoesGroupBox.ResumeLayout(False)
        Me.outrasOpcoesGroupBox.PerformLayout()
        Me.brutoLiquidoGroupBox.ResumeLayout(False)
        Me.brutoLiquidoGroupBox.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.funcaoGroupBox.ResumeLayout(False)
        Me.funcaoGroupBox.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.dataAdmissaoGroupBox.ResumeLayout(False)
        Me.dataAdmissaoGroupBox.PerformLayout()
        Me.agruparGroupBox.ResumeLayout(False)
        Me.agruparGroupBox.PerformLayout()
        Me.periodoGroupBox.ResumeLayout(False)
        Me.periodoGroupBox.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

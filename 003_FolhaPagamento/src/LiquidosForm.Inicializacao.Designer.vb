Partial Class LiquidosForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LiquidosForm))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.descricaoSecaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.secaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.secaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.vinculoTextBox = New System.Windows.Forms.TextBox()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.valorPagarTextBox = New System.Windows.Forms.TextBox()
        Me.pensaoJudicialCheckBox = New System.Windows.Forms.CheckBox()
        Me.localAssinaturaCheckBox = New System.Windows.Forms.CheckBox()
        Me.todosItensCheckBox = New System.Windows.Forms.CheckBox()
        Me.pensaoJudFuncCheckBox = New System.Windows.Forms.CheckBox()
        Me.mostrarCPFCheckBox = New System.Windows.Forms.CheckBox()
        Me.dataNascimentoCheckBox = New System.Windows.Forms.CheckBox()
        Me.tipoVinculoGroupBox = New System.Windows.Forms.GroupBox()
        Me.naoSepararRadioButton = New System.Windows.Forms.RadioButton()
        Me.convenioSecaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.convenioRadioButton = New System.Windows.Forms.RadioButton()
        Me.secaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.agenciaRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tipoCalculoCheckedListBoxControl = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.motivoAfastGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.percentualTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.agenciaInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.descricaoAgenciaFinalTextBox = New System.Windows.Forms.TextBox()
        Me.agenciaFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoAgenciaInicialTextBox = New System.Windows.Forms.TextBox()
        Me.vinculoGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.secaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.movimentoCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tipoVinculoGroupBox.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.tipoCalculoCheckedListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.motivoAfastGroupBox.SuspendLayout()
        Me.funcaoGroupBox.SuspendLayout()
        Me.vinculoGroupBox.SuspendLayout()
        Me.secaoGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Seção Inicial"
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.alfabeticaRadioButton)
        Me.GroupBox2.Controls.Add(Me.numericaRadioButton)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(97, 70)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ordem"
        '
        'descricaoSecaoFinalTextBox
        '
        Me.descricaoSecaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoFinalTextBox.Location = New System.Drawing.Point(72, 76)
        Me.descricaoSecaoFinalTextBox.MaxLength = 255
        Me.descricaoSecaoFinalTextBox.Name = "descricaoSecaoFinalTextBox"
        Me.descricaoSecaoFinalTextBox.ReadOnly = True
        Me.descricaoSecaoFinalTextBox.Size = New System.Drawing.Size(406, 21)
        Me.descricaoSecaoFinalTextBox.TabIndex = 5
        '
        'secaoFinalTextBox
        '
        Me.secaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoFinalTextBox.Location = New System.Drawing.Point(8, 76)
        Me.secaoFinalTextBox.MaxLength = 8
        Me.secaoFinalTextBox.Name = "secaoFinalTextBox"
        Me.secaoFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.secaoFinalTextBox.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Seção Final"
        '
        'secaoInicialTextBox
        '
        Me.secaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoInicialTextBox.Location = New System.Drawing.Point(8, 31)
        Me.secaoInicialTextBox.MaxLength = 8
        Me.secaoInicialTextBox.Name = "secaoInicialTextBox"
        Me.secaoInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.secaoInicialTextBox.TabIndex = 1
        '
        'descricaoSecaoInicialTextBox
        '
        Me.descricaoSecaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoInicialTextBox.Location = New System.Drawing.Point(72, 31)
        Me.descricaoSecaoInicialTextBox.MaxLength = 255
        Me.descricaoSecaoInicialTextBox.Name = "descricaoSecaoInicialTextBox"
        Me.descricaoSecaoInicialTextBox.ReadOnly = True
        Me.descricaoSecaoInicialTextBox.Size = New System.Drawing.Size(406, 21)
        Me.descricaoSecaoInicialTextBox.TabIndex = 2
        '
        'selecaoButton
        '
        Me.selecaoButton.Image = Global.FolhaPagamento.My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "&Seleção"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.toolStripSeparator1, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(532, 25)
        Me.botoesToolStrip.TabIndex = 6
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'funcionarioInicialTextBox
        '
        Me.funcionarioInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioInicialTextBox.Location = New System.Drawing.Point(8, 31)
        Me.funcionarioInicialTextBox.MaxLength = 8
        Me.funcionarioInicialTextBox.Name = "funcionarioInicialTextBox"
        Me.funcionarioInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioInicialTextBox.TabIndex = 7
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(5, 13)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(92, 13)
        Me.label1.TabIndex = 6
        Me.label1.Text = "Funcionário Inicial"
        '
        'descricaoInicialTextBox
        '
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(72, 31)
        Me.descricaoInicialTextBox.MaxLength = 255
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(406, 21)
        Me.descricaoInicialTextBox.TabIndex = 8
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(5, 58)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(87, 13)
        Me.label2.TabIndex = 3
        Me.label2.Text = "Funcionário Final"
        '
        'descricaoFinalTextBox
        '
        Me.descricaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFinalTextBox.Location = New System.Drawing.Point(72, 76)
        Me.descricaoFinalTextBox.MaxLength = 255
        Me.descricaoFinalTextBox.Name = "descricaoFinalTextBox"
        Me.descricaoFinalTextBox.ReadOnly = True
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(406, 21)
        Me.descricaoFinalTextBox.TabIndex = 5
        '
        'funcionarioFinalTextBox
        '
        Me.funcionarioFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioFinalTextBox.Location = New System.Drawing.Point(8, 76)
        Me.funcionarioFinalTextBox.MaxLength = 8
        Me.funcionarioFinalTextBox.Name = "funcionarioFinalTextBox"
        Me.funcionarioFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioFinalTextBox.TabIndex = 4
        '
        'funcionarioGroupBox
        '
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.label1)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.label2)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioFinalTextBox)
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(8, 212)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(486, 104)
        Me.funcionarioGroupBox.TabIndex = 8
        Me.funcionarioGroupBox.TabStop = False
        '
        'vinculoTextBox
        '
        Me.vinculoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculoTextBox.Location = New System.Drawing.Point(9, 32)
        Me.vinculoTextBox.MaxLength = 2
        Me.vinculoTextBox.Name = "vinculoTextBox"
        Me.vinculoTextBox.Size = New System.Drawing.Size(44, 21)
        Me.vinculoTextBox.TabIndex = 2
        Me.vinculoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.movimentoCheckBox)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.pensaoJudicialCheckBox)
        Me.principalPanel.Controls.Add(Me.localAssinaturaCheckBox)
        Me.principalPanel.Controls.Add(Me.todosItensCheckBox)
        Me.principalPanel.Controls.Add(Me.pensaoJudFuncCheckBox)
        Me.principalPanel.Controls.Add(Me.mostrarCPFCheckBox)
        Me.principalPanel.Controls.Add(Me.dataNascimentoCheckBox)
        Me.principalPanel.Controls.Add(Me.tipoVinculoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox5)
        Me.principalPanel.Controls.Add(Me.motivoAfastGroupBox)
        Me.principalPanel.Controls.Add(Me.funcaoGroupBox)
        Me.principalPanel.Controls.Add(Me.vinculoGroupBox)
        Me.principalPanel.Controls.Add(Me.secaoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(506, 538)
        Me.principalPanel.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.valorPagarTextBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 142)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(97, 68)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Valor a Pagar"
        '
        'valorPagarTextBox
        '
        Me.valorPagarTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.valorPagarTextBox.Location = New System.Drawing.Point(9, 32)
        Me.valorPagarTextBox.MaxLength = 10
        Me.valorPagarTextBox.Name = "valorPagarTextBox"
        Me.valorPagarTextBox.Size = New System.Drawing.Size(75, 21)
        Me.valorPagarTextBox.TabIndex = 6
        Me.valorPagarTextBox.Text = "0,00"
        Me.valorPagarTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pensaoJudicialCheckBox
        '
        Me.pensaoJudicialCheckBox.AutoSize = True
        Me.pensaoJudicialCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pensaoJudicialCheckBox.Location = New System.Drawing.Point(182, 147)
        Me.pensaoJudicialCheckBox.Name = "pensaoJudicialCheckBox"
        Me.pensaoJudicialCheckBox.Size = New System.Drawing.Size(98, 17)
        Me.pensaoJudicialCheckBox.TabIndex = 13
        Me.pensaoJudicialCheckBox.Text = "Pensão Judicial"
        Me.pensaoJudicialCheckBox.UseVisualStyleBackColor = True
        '
        'localAssinaturaCheckBox
        '
        Me.localAssinaturaCheckBox.AutoSize = True
        Me.localAssinaturaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.localAssinaturaCheckBox.Location = New System.Drawing.Point(360, 193)
        Me.localAssinaturaCheckBox.Name = "localAssinaturaCheckBox"
        Me.localAssinaturaCheckBox.Size = New System.Drawing.Size(129, 17)
        Me.localAssinaturaCheckBox.TabIndex = 2
        Me.localAssinaturaCheckBox.Text = "Local para Assinatura"
        Me.localAssinaturaCheckBox.UseVisualStyleBackColor = True
        '
        'todosItensCheckBox
        '
        Me.todosItensCheckBox.AutoSize = True
        Me.todosItensCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.todosItensCheckBox.Location = New System.Drawing.Point(511, 240)
        Me.todosItensCheckBox.Name = "todosItensCheckBox"
        Me.todosItensCheckBox.Size = New System.Drawing.Size(97, 17)
        Me.todosItensCheckBox.TabIndex = 10
        Me.todosItensCheckBox.Text = "Todos os Itens"
        Me.todosItensCheckBox.UseVisualStyleBackColor = True
        Me.todosItensCheckBox.Visible = False
        '
        'pensaoJudFuncCheckBox
        '
        Me.pensaoJudFuncCheckBox.AutoSize = True
        Me.pensaoJudFuncCheckBox.Checked = True
        Me.pensaoJudFuncCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.pensaoJudFuncCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pensaoJudFuncCheckBox.Location = New System.Drawing.Point(182, 170)
        Me.pensaoJudFuncCheckBox.Name = "pensaoJudFuncCheckBox"
        Me.pensaoJudFuncCheckBox.Size = New System.Drawing.Size(172, 17)
        Me.pensaoJudFuncCheckBox.TabIndex = 11
        Me.pensaoJudFuncCheckBox.Text = "Pensão Judicial + Funcionários"
        Me.pensaoJudFuncCheckBox.UseVisualStyleBackColor = True
        '
        'mostrarCPFCheckBox
        '
        Me.mostrarCPFCheckBox.AutoSize = True
        Me.mostrarCPFCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mostrarCPFCheckBox.Location = New System.Drawing.Point(360, 147)
        Me.mostrarCPFCheckBox.Name = "mostrarCPFCheckBox"
        Me.mostrarCPFCheckBox.Size = New System.Drawing.Size(85, 17)
        Me.mostrarCPFCheckBox.TabIndex = 9
        Me.mostrarCPFCheckBox.Text = "Mostrar CPF"
        Me.mostrarCPFCheckBox.UseVisualStyleBackColor = True
        '
        'dataNascimentoCheckBox
        '
        Me.dataNascimentoCheckBox.AutoSize = True
        Me.dataNascimentoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataNascimentoCheckBox.Location = New System.Drawing.Point(360, 170)
        Me.dataNascimentoCheckBox.Name = "dataNascimentoCheckBox"
        Me.dataNascimentoCheckBox.Size = New System.Drawing.Size(107, 17)
        Me.dataNascimentoCheckBox.TabIndex = 8
        Me.dataNascimentoCheckBox.Text = "Data Nascimento"
        Me.dataNascimentoCheckBox.UseVisualStyleBackColor = True
        '
        'tipoVinculoGroupBox
        '
        Me.tipoVinculoGroupBox.Controls.Add(Me.naoSepararRadioButton)
        Me.tipoVinculoGroupBox.Controls.Add(Me.convenioSecaoRadioButton)
        Me.tipoVinculoGroupBox.Controls.Add(Me.convenioRadioButton)
        Me.tipoVinculoGroupBox.Controls.Add(Me.secaoRadioButton)
        Me.tipoVinculoGroupBox.Controls.Add(Me.agenciaRadioButton)
        Me.tipoVinculoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoVinculoGroupBox.Location = New System.Drawing.Point(111, 3)
        Me.tipoVinculoGroupBox.Name = "tipoVinculoGroupBox"
        Me.tipoVinculoGroupBox.Size = New System.Drawing.Size(125, 138)
        Me.tipoVinculoGroupBox.TabIndex = 5
        Me.tipoVinculoGroupBox.TabStop = False
        Me.tipoVinculoGroupBox.Text = "Separar por"
        '
        'naoSepararRadioButton
        '
        Me.naoSepararRadioButton.AutoSize = True
        Me.naoSepararRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.naoSepararRadioButton.Location = New System.Drawing.Point(11, 110)
        Me.naoSepararRadioButton.Name = "naoSepararRadioButton"
        Me.naoSepararRadioButton.Size = New System.Drawing.Size(85, 17)
        Me.naoSepararRadioButton.TabIndex = 4
        Me.naoSepararRadioButton.Text = "Não Separar"
        Me.naoSepararRadioButton.UseVisualStyleBackColor = True
        Me.naoSepararRadioButton.Visible = False
        '
        'convenioSecaoRadioButton
        '
        Me.convenioSecaoRadioButton.AutoSize = True
        Me.convenioSecaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.convenioSecaoRadioButton.Location = New System.Drawing.Point(11, 87)
        Me.convenioSecaoRadioButton.Name = "convenioSecaoRadioButton"
        Me.convenioSecaoRadioButton.Size = New System.Drawing.Size(103, 17)
        Me.convenioSecaoRadioButton.TabIndex = 3
        Me.convenioSecaoRadioButton.Text = "Convênio-Seção"
        Me.convenioSecaoRadioButton.UseVisualStyleBackColor = True
        '
        'convenioRadioButton
        '
        Me.convenioRadioButton.AutoSize = True
        Me.convenioRadioButton.Checked = True
        Me.convenioRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.convenioRadioButton.Location = New System.Drawing.Point(11, 64)
        Me.convenioRadioButton.Name = "convenioRadioButton"
        Me.convenioRadioButton.Size = New System.Drawing.Size(70, 17)
        Me.convenioRadioButton.TabIndex = 2
        Me.convenioRadioButton.TabStop = True
        Me.convenioRadioButton.Text = "Convênio"
        Me.convenioRadioButton.UseVisualStyleBackColor = True
        '
        'secaoRadioButton
        '
        Me.secaoRadioButton.AutoSize = True
        Me.secaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoRadioButton.Location = New System.Drawing.Point(11, 41)
        Me.secaoRadioButton.Name = "secaoRadioButton"
        Me.secaoRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.secaoRadioButton.TabIndex = 1
        Me.secaoRadioButton.Text = "Seção"
        Me.secaoRadioButton.UseVisualStyleBackColor = True
        '
        'agenciaRadioButton
        '
        Me.agenciaRadioButton.AutoSize = True
        Me.agenciaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.agenciaRadioButton.Location = New System.Drawing.Point(11, 18)
        Me.agenciaRadioButton.Name = "agenciaRadioButton"
        Me.agenciaRadioButton.Size = New System.Drawing.Size(63, 17)
        Me.agenciaRadioButton.TabIndex = 0
        Me.agenciaRadioButton.Text = "Agência"
        Me.agenciaRadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.tipoCalculoCheckedListBoxControl)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(242, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(252, 138)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tipo de Cálculo"
        '
        'tipoCalculoCheckedListBoxControl
        '
        Me.tipoCalculoCheckedListBoxControl.Appearance.BackColor = System.Drawing.Color.White
        Me.tipoCalculoCheckedListBoxControl.Appearance.ForeColor = System.Drawing.Color.Black
        Me.tipoCalculoCheckedListBoxControl.Appearance.Options.UseBackColor = True
        Me.tipoCalculoCheckedListBoxControl.Appearance.Options.UseForeColor = True
        Me.tipoCalculoCheckedListBoxControl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.tipoCalculoCheckedListBoxControl.CheckOnClick = True
        Me.tipoCalculoCheckedListBoxControl.Cursor = System.Windows.Forms.Cursors.Default
        Me.tipoCalculoCheckedListBoxControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tipoCalculoCheckedListBoxControl.Location = New System.Drawing.Point(3, 17)
        Me.tipoCalculoCheckedListBoxControl.Name = "tipoCalculoCheckedListBoxControl"
        Me.tipoCalculoCheckedListBoxControl.Size = New System.Drawing.Size(246, 118)
        Me.tipoCalculoCheckedListBoxControl.TabIndex = 0
        '
        'motivoAfastGroupBox
        '
        Me.motivoAfastGroupBox.Controls.Add(Me.Label7)
        Me.motivoAfastGroupBox.Controls.Add(Me.percentualTextBox)
        Me.motivoAfastGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.motivoAfastGroupBox.Location = New System.Drawing.Point(8, 75)
        Me.motivoAfastGroupBox.Name = "motivoAfastGroupBox"
        Me.motivoAfastGroupBox.Size = New System.Drawing.Size(97, 63)
        Me.motivoAfastGroupBox.TabIndex = 6
        Me.motivoAfastGroupBox.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Percentual"
        '
        'percentualTextBox
        '
        Me.percentualTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percentualTextBox.Location = New System.Drawing.Point(9, 32)
        Me.percentualTextBox.MaxLength = 10
        Me.percentualTextBox.Name = "percentualTextBox"
        Me.percentualTextBox.Size = New System.Drawing.Size(73, 21)
        Me.percentualTextBox.TabIndex = 6
        Me.percentualTextBox.Text = "100,00"
        Me.percentualTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'funcaoGroupBox
        '
        Me.funcaoGroupBox.Controls.Add(Me.agenciaInicialTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.Label10)
        Me.funcaoGroupBox.Controls.Add(Me.Label12)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoAgenciaFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.agenciaFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoAgenciaInicialTextBox)
        Me.funcaoGroupBox.Location = New System.Drawing.Point(8, 424)
        Me.funcaoGroupBox.Name = "funcaoGroupBox"
        Me.funcaoGroupBox.Size = New System.Drawing.Size(486, 104)
        Me.funcaoGroupBox.TabIndex = 9
        Me.funcaoGroupBox.TabStop = False
        '
        'agenciaInicialTextBox
        '
        Me.agenciaInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.agenciaInicialTextBox.Location = New System.Drawing.Point(8, 31)
        Me.agenciaInicialTextBox.MaxLength = 8
        Me.agenciaInicialTextBox.Name = "agenciaInicialTextBox"
        Me.agenciaInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.agenciaInicialTextBox.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Agência Inicial"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Agência Final"
        '
        'descricaoAgenciaFinalTextBox
        '
        Me.descricaoAgenciaFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoAgenciaFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoAgenciaFinalTextBox.Location = New System.Drawing.Point(72, 76)
        Me.descricaoAgenciaFinalTextBox.MaxLength = 255
        Me.descricaoAgenciaFinalTextBox.Name = "descricaoAgenciaFinalTextBox"
        Me.descricaoAgenciaFinalTextBox.ReadOnly = True
        Me.descricaoAgenciaFinalTextBox.Size = New System.Drawing.Size(406, 21)
        Me.descricaoAgenciaFinalTextBox.TabIndex = 5
        '
        'agenciaFinalTextBox
        '
        Me.agenciaFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.agenciaFinalTextBox.Location = New System.Drawing.Point(8, 76)
        Me.agenciaFinalTextBox.MaxLength = 8
        Me.agenciaFinalTextBox.Name = "agenciaFinalTextBox"
        Me.agenciaFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.agenciaFinalTextBox.TabIndex = 4
        '
        'descricaoAgenciaInicialTextBox
        '
        Me.descricaoAgenciaInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoAgenciaInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoAgenciaInicialTextBox.Location = New System.Drawing.Point(72, 31)
        Me.descricaoAgenciaInicialTextBox.MaxLength = 255
        Me.descricaoAgenciaInicialTextBox.Name = "descricaoAgenciaInicialTextBox"
        Me.descricaoAgenciaInicialTextBox.ReadOnly = True
        Me.descricaoAgenciaInicialTextBox.Size = New System.Drawing.Size(406, 21)
        Me.descricaoAgenciaInicialTextBox.TabIndex = 2
        '
        'vinculoGroupBox
        '
        Me.vinculoGroupBox.Controls.Add(Me.Label6)
        Me.vinculoGroupBox.Controls.Add(Me.vinculoTextBox)
        Me.vinculoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculoGroupBox.Location = New System.Drawing.Point(111, 142)
        Me.vinculoGroupBox.Name = "vinculoGroupBox"
        Me.vinculoGroupBox.Size = New System.Drawing.Size(65, 68)
        Me.vinculoGroupBox.TabIndex = 1
        Me.vinculoGroupBox.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Vínculo"
        '
        'secaoGroupBox
        '
        Me.secaoGroupBox.Controls.Add(Me.secaoInicialTextBox)
        Me.secaoGroupBox.Controls.Add(Me.Label4)
        Me.secaoGroupBox.Controls.Add(Me.Label5)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.secaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoInicialTextBox)
        Me.secaoGroupBox.Location = New System.Drawing.Point(8, 318)
        Me.secaoGroupBox.Name = "secaoGroupBox"
        Me.secaoGroupBox.Size = New System.Drawing.Size(486, 104)
        Me.secaoGroupBox.TabIndex = 7
        Me.secaoGroupBox.TabStop = False
        '
        'movimentoCheckBox
        '
        Me.movimentoCheckBox.AutoSize = True
        Me.movimentoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.movimentoCheckBox.Location = New System.Drawing.Point(182, 193)
        Me.movimentoCheckBox.Name = "movimentoCheckBox"
        Me.movimentoCheckBox.Size = New System.Drawing.Size(78, 17)
        Me.movimentoCheckBox.TabIndex = 14
        Me.movimentoCheckBox.Text = "Movimento"
        Me.movimentoCheckBox.UseVisualStyleBackColor = True
        '
        'LiquidosForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(532, 578)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "LiquidosForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de Líquidos  [LiquidosForm]"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tipoVinculoGroupBox.ResumeLayout(False)
        Me.tipoVinculoGroupBox.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.tipoCalculoCheckedListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.motivoAfastGroupBox.ResumeLayout(False)
        Me.motivoAfastGroupBox.PerformLayout()
        Me.funcaoGroupBox.ResumeLayout(False)
        Me.funcaoGroupBox.PerformLayout()
        Me.vinculoGroupBox.ResumeLayout(False)
        Me.vinculoGroupBox.PerformLayout()
        Me.secaoGroupBox.ResumeLayout(False)
        Me.secaoGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

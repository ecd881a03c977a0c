Partial Class ReciboPagamentoForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReciboPagamentoForm))
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.funcaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.descricaoFuncaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFuncaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.departamentoCheckBox = New System.Windows.Forms.CheckBox()
        Me.estagiarioCheckBox = New System.Windows.Forms.CheckBox()
        Me.pensaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.mensgemCheckBox = New System.Windows.Forms.CheckBox()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.principalFlyoutPanel = New DevExpress.Utils.FlyoutPanelControl()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dataPagamentoTextBox = New System.Windows.Forms.TextBox()
        Me.mensagemAniversarioTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.impressoraComboBox = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.periodoGroupBox = New System.Windows.Forms.GroupBox()
        Me.periodoFinalComboBox = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.periodoInicialComboBox = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.arquivoTXTRadioButton = New System.Windows.Forms.RadioButton()
        Me.reciboRadioButton = New System.Windows.Forms.RadioButton()
        Me.holerithRadioButton = New System.Windows.Forms.RadioButton()
        Me.secaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.secaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.descricaoSecaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.secaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SeparatorControl2 = New DevExpress.XtraEditors.SeparatorControl()
        Me.secaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.alfabeticaOrdemRadioButton = New System.Windows.Forms.RadioButton()
        Me.numericaOrdemRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dataAssinaturaTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tipoCalculoComboBox = New System.Windows.Forms.ComboBox()
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.funcaoGroupBox.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalFlyoutPanel.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.periodoGroupBox.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.secaoGroupBox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SeparatorControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.toolStripSeparator1, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.botoesToolStrip.Size = New System.Drawing.Size(542, 25)
        Me.botoesToolStrip.TabIndex = 0
        '
        'selecaoButton
        '
        Me.selecaoButton.Image = My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "&Seleção"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.funcaoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox6)
        Me.principalPanel.Controls.Add(Me.FlyoutPanel1)
        Me.principalPanel.Controls.Add(Me.GroupBox9)
        Me.principalPanel.Controls.Add(Me.periodoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox4)
        Me.principalPanel.Controls.Add(Me.secaoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.GroupBox5)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 29)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(517, 567)
        Me.principalPanel.TabIndex = 1
        '
        'funcaoGroupBox
        '
        Me.funcaoGroupBox.Controls.Add(Me.funcaoInicialTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.Label10)
        Me.funcaoGroupBox.Controls.Add(Me.Label12)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoFuncaoFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.funcaoFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoFuncaoInicialTextBox)
        Me.funcaoGroupBox.Location = New System.Drawing.Point(7, 450)
        Me.funcaoGroupBox.Name = "funcaoGroupBox"
        Me.funcaoGroupBox.Size = New System.Drawing.Size(499, 111)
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
        Me.descricaoFuncaoFinalTextBox.Size = New System.Drawing.Size(419, 21)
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
        Me.descricaoFuncaoInicialTextBox.Size = New System.Drawing.Size(419, 21)
        Me.descricaoFuncaoInicialTextBox.TabIndex = 2
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.departamentoCheckBox)
        Me.GroupBox6.Controls.Add(Me.estagiarioCheckBox)
        Me.GroupBox6.Controls.Add(Me.pensaoCheckBox)
        Me.GroupBox6.Controls.Add(Me.mensgemCheckBox)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 121)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(499, 42)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        '
        'departamentoCheckBox
        '
        Me.departamentoCheckBox.AutoSize = True
        Me.departamentoCheckBox.Location = New System.Drawing.Point(8, 17)
        Me.departamentoCheckBox.Name = "departamentoCheckBox"
        Me.departamentoCheckBox.Size = New System.Drawing.Size(95, 17)
        Me.departamentoCheckBox.TabIndex = 0
        Me.departamentoCheckBox.Text = "Departamento"
        Me.departamentoCheckBox.UseVisualStyleBackColor = True
        '
        'estagiarioCheckBox
        '
        Me.estagiarioCheckBox.AutoSize = True
        Me.estagiarioCheckBox.Location = New System.Drawing.Point(109, 17)
        Me.estagiarioCheckBox.Name = "estagiarioCheckBox"
        Me.estagiarioCheckBox.Size = New System.Drawing.Size(73, 17)
        Me.estagiarioCheckBox.TabIndex = 1
        Me.estagiarioCheckBox.Text = "Estagiário"
        Me.estagiarioCheckBox.UseVisualStyleBackColor = True
        '
        'pensaoCheckBox
        '
        Me.pensaoCheckBox.AutoSize = True
        Me.pensaoCheckBox.Location = New System.Drawing.Point(188, 17)
        Me.pensaoCheckBox.Name = "pensaoCheckBox"
        Me.pensaoCheckBox.Size = New System.Drawing.Size(114, 17)
        Me.pensaoCheckBox.TabIndex = 2
        Me.pensaoCheckBox.Text = "Pensão Alimentícia"
        Me.pensaoCheckBox.UseVisualStyleBackColor = True
        '
        'mensgemCheckBox
        '
        Me.mensgemCheckBox.AutoSize = True
        Me.mensgemCheckBox.Location = New System.Drawing.Point(308, 17)
        Me.mensgemCheckBox.Name = "mensgemCheckBox"
        Me.mensgemCheckBox.Size = New System.Drawing.Size(126, 17)
        Me.mensgemCheckBox.TabIndex = 3
        Me.mensgemCheckBox.Text = "Mensagem Individual"
        Me.mensgemCheckBox.UseVisualStyleBackColor = True
        Me.mensgemCheckBox.Visible = False
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Controls.Add(Me.principalFlyoutPanel)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(537, 207)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.OwnerControl = Me.GroupBox6
        Me.FlyoutPanel1.Size = New System.Drawing.Size(499, 57)
        Me.FlyoutPanel1.TabIndex = 46
        '
        'principalFlyoutPanel
        '
        Me.principalFlyoutPanel.Controls.Add(Me.Label7)
        Me.principalFlyoutPanel.Controls.Add(Me.dataPagamentoTextBox)
        Me.principalFlyoutPanel.Controls.Add(Me.mensagemAniversarioTextBox)
        Me.principalFlyoutPanel.Controls.Add(Me.Label6)
        Me.principalFlyoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.principalFlyoutPanel.FlyoutPanel = Me.FlyoutPanel1
        Me.principalFlyoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.principalFlyoutPanel.Name = "principalFlyoutPanel"
        Me.principalFlyoutPanel.Size = New System.Drawing.Size(499, 57)
        Me.principalFlyoutPanel.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 13)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Data Pagamento"
        '
        'dataPagamentoTextBox
        '
        Me.dataPagamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataPagamentoTextBox.Location = New System.Drawing.Point(9, 23)
        Me.dataPagamentoTextBox.MaxLength = 10
        Me.dataPagamentoTextBox.Name = "dataPagamentoTextBox"
        Me.dataPagamentoTextBox.Size = New System.Drawing.Size(88, 21)
        Me.dataPagamentoTextBox.TabIndex = 18
        '
        'mensagemAniversarioTextBox
        '
        Me.mensagemAniversarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mensagemAniversarioTextBox.Location = New System.Drawing.Point(103, 23)
        Me.mensagemAniversarioTextBox.MaxLength = 32767
        Me.mensagemAniversarioTextBox.Name = "mensagemAniversarioTextBox"
        Me.mensagemAniversarioTextBox.Size = New System.Drawing.Size(385, 21)
        Me.mensagemAniversarioTextBox.TabIndex = 36
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(100, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(238, 13)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Mensagem para aniversariantes do próximo mês"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.impressoraComboBox)
        Me.GroupBox9.Controls.Add(Me.Label11)
        Me.GroupBox9.Location = New System.Drawing.Point(229, 165)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(277, 68)
        Me.GroupBox9.TabIndex = 6
        Me.GroupBox9.TabStop = False
        '
        'impressoraComboBox
        '
        Me.impressoraComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.impressoraComboBox.FormattingEnabled = True
        Me.impressoraComboBox.Location = New System.Drawing.Point(8, 34)
        Me.impressoraComboBox.Name = "impressoraComboBox"
        Me.impressoraComboBox.Size = New System.Drawing.Size(261, 21)
        Me.impressoraComboBox.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(98, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Impressora Padrão"
        '
        'periodoGroupBox
        '
        Me.periodoGroupBox.Controls.Add(Me.periodoFinalComboBox)
        Me.periodoGroupBox.Controls.Add(Me.Label9)
        Me.periodoGroupBox.Controls.Add(Me.periodoInicialComboBox)
        Me.periodoGroupBox.Controls.Add(Me.Label8)
        Me.periodoGroupBox.Location = New System.Drawing.Point(7, 165)
        Me.periodoGroupBox.Name = "periodoGroupBox"
        Me.periodoGroupBox.Size = New System.Drawing.Size(215, 68)
        Me.periodoGroupBox.TabIndex = 5
        Me.periodoGroupBox.TabStop = False
        Me.periodoGroupBox.Text = "Período"
        '
        'periodoFinalComboBox
        '
        Me.periodoFinalComboBox.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.periodoFinalComboBox.DropDownHeight = 90
        Me.periodoFinalComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.periodoFinalComboBox.FormattingEnabled = True
        Me.periodoFinalComboBox.IntegralHeight = False
        Me.periodoFinalComboBox.Location = New System.Drawing.Point(108, 34)
        Me.periodoFinalComboBox.Name = "periodoFinalComboBox"
        Me.periodoFinalComboBox.Size = New System.Drawing.Size(94, 21)
        Me.periodoFinalComboBox.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(106, 17)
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
        Me.periodoInicialComboBox.FormattingEnabled = True
        Me.periodoInicialComboBox.IntegralHeight = False
        Me.periodoInicialComboBox.Location = New System.Drawing.Point(8, 34)
        Me.periodoInicialComboBox.Name = "periodoInicialComboBox"
        Me.periodoInicialComboBox.Size = New System.Drawing.Size(94, 21)
        Me.periodoInicialComboBox.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Inicial"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.arquivoTXTRadioButton)
        Me.GroupBox4.Controls.Add(Me.reciboRadioButton)
        Me.GroupBox4.Controls.Add(Me.holerithRadioButton)
        Me.GroupBox4.Location = New System.Drawing.Point(163, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(94, 119)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tipo"
        '
        'arquivoTXTRadioButton
        '
        Me.arquivoTXTRadioButton.AutoSize = True
        Me.arquivoTXTRadioButton.Enabled = False
        Me.arquivoTXTRadioButton.Location = New System.Drawing.Point(6, 63)
        Me.arquivoTXTRadioButton.Name = "arquivoTXTRadioButton"
        Me.arquivoTXTRadioButton.Size = New System.Drawing.Size(83, 17)
        Me.arquivoTXTRadioButton.TabIndex = 2
        Me.arquivoTXTRadioButton.Text = "Arquivo TXT"
        Me.arquivoTXTRadioButton.UseVisualStyleBackColor = True
        '
        'reciboRadioButton
        '
        Me.reciboRadioButton.AutoSize = True
        Me.reciboRadioButton.Checked = True
        Me.reciboRadioButton.Location = New System.Drawing.Point(6, 40)
        Me.reciboRadioButton.Name = "reciboRadioButton"
        Me.reciboRadioButton.Size = New System.Drawing.Size(57, 17)
        Me.reciboRadioButton.TabIndex = 1
        Me.reciboRadioButton.TabStop = True
        Me.reciboRadioButton.Text = "Recibo"
        Me.reciboRadioButton.UseVisualStyleBackColor = True
        '
        'holerithRadioButton
        '
        Me.holerithRadioButton.AutoSize = True
        Me.holerithRadioButton.Location = New System.Drawing.Point(6, 17)
        Me.holerithRadioButton.Name = "holerithRadioButton"
        Me.holerithRadioButton.Size = New System.Drawing.Size(62, 17)
        Me.holerithRadioButton.TabIndex = 0
        Me.holerithRadioButton.Text = "Holerith"
        Me.holerithRadioButton.UseVisualStyleBackColor = True
        '
        'secaoGroupBox
        '
        Me.secaoGroupBox.Controls.Add(Me.secaoInicialTextBox)
        Me.secaoGroupBox.Controls.Add(Me.Label4)
        Me.secaoGroupBox.Controls.Add(Me.Label5)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.secaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoInicialTextBox)
        Me.secaoGroupBox.Location = New System.Drawing.Point(7, 340)
        Me.secaoGroupBox.Name = "secaoGroupBox"
        Me.secaoGroupBox.Size = New System.Drawing.Size(499, 111)
        Me.secaoGroupBox.TabIndex = 7
        Me.secaoGroupBox.TabStop = False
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
        Me.descricaoSecaoFinalTextBox.Size = New System.Drawing.Size(419, 21)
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
        Me.descricaoSecaoInicialTextBox.Size = New System.Drawing.Size(419, 21)
        Me.descricaoSecaoInicialTextBox.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SeparatorControl2)
        Me.GroupBox2.Controls.Add(Me.secaoRadioButton)
        Me.GroupBox2.Controls.Add(Me.GroupBox10)
        Me.GroupBox2.Controls.Add(Me.alfabeticaOrdemRadioButton)
        Me.GroupBox2.Controls.Add(Me.numericaOrdemRadioButton)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(150, 119)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ordem"
        '
        'SeparatorControl2
        '
        Me.SeparatorControl2.BackColor = System.Drawing.Color.Transparent
        Me.SeparatorControl2.LineAlignment = DevExpress.XtraEditors.Alignment.Center
        Me.SeparatorControl2.Location = New System.Drawing.Point(0, 63)
        Me.SeparatorControl2.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.SeparatorControl2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D
        Me.SeparatorControl2.Name = "SeparatorControl2"
        Me.SeparatorControl2.Padding = New System.Windows.Forms.Padding(0)
        Me.SeparatorControl2.Size = New System.Drawing.Size(152, 5)
        Me.SeparatorControl2.TabIndex = 2
        '
        'secaoRadioButton
        '
        Me.secaoRadioButton.AutoSize = True
        Me.secaoRadioButton.Location = New System.Drawing.Point(7, 77)
        Me.secaoRadioButton.Name = "secaoRadioButton"
        Me.secaoRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.secaoRadioButton.TabIndex = 3
        Me.secaoRadioButton.Text = "Seção"
        Me.secaoRadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.numericaRadioButton)
        Me.GroupBox10.Controls.Add(Me.alfabeticaRadioButton)
        Me.GroupBox10.Location = New System.Drawing.Point(65, 60)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(85, 59)
        Me.GroupBox10.TabIndex = 4
        Me.GroupBox10.TabStop = False
        '
        'numericaRadioButton
        '
        Me.numericaRadioButton.AutoSize = True
        Me.numericaRadioButton.Location = New System.Drawing.Point(6, 12)
        Me.numericaRadioButton.Name = "numericaRadioButton"
        Me.numericaRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.numericaRadioButton.TabIndex = 2
        Me.numericaRadioButton.Text = "Numérica"
        Me.numericaRadioButton.UseVisualStyleBackColor = True
        '
        'alfabeticaRadioButton
        '
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.Checked = True
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(7, 36)
        Me.alfabeticaRadioButton.Name = "alfabeticaRadioButton"
        Me.alfabeticaRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.alfabeticaRadioButton.TabIndex = 2
        Me.alfabeticaRadioButton.TabStop = True
        Me.alfabeticaRadioButton.Text = "Alfabética"
        Me.alfabeticaRadioButton.UseVisualStyleBackColor = True
        '
        'alfabeticaOrdemRadioButton
        '
        Me.alfabeticaOrdemRadioButton.AutoSize = True
        Me.alfabeticaOrdemRadioButton.Location = New System.Drawing.Point(7, 44)
        Me.alfabeticaOrdemRadioButton.Name = "alfabeticaOrdemRadioButton"
        Me.alfabeticaOrdemRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.alfabeticaOrdemRadioButton.TabIndex = 1
        Me.alfabeticaOrdemRadioButton.Text = "Alfabética"
        Me.alfabeticaOrdemRadioButton.UseVisualStyleBackColor = True
        '
        'numericaOrdemRadioButton
        '
        Me.numericaOrdemRadioButton.AutoSize = True
        Me.numericaOrdemRadioButton.Location = New System.Drawing.Point(7, 20)
        Me.numericaOrdemRadioButton.Name = "numericaOrdemRadioButton"
        Me.numericaOrdemRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.numericaOrdemRadioButton.TabIndex = 0
        Me.numericaOrdemRadioButton.Text = "Numérica"
        Me.numericaOrdemRadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dataAssinaturaTextBox)
        Me.GroupBox1.Location = New System.Drawing.Point(263, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(243, 65)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Data Assinatura"
        '
        'dataAssinaturaTextBox
        '
        Me.dataAssinaturaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataAssinaturaTextBox.Location = New System.Drawing.Point(9, 31)
        Me.dataAssinaturaTextBox.MaxLength = 10
        Me.dataAssinaturaTextBox.Name = "dataAssinaturaTextBox"
        Me.dataAssinaturaTextBox.Size = New System.Drawing.Size(81, 21)
        Me.dataAssinaturaTextBox.TabIndex = 1
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.tipoCalculoComboBox)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(263, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(243, 53)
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
        Me.tipoCalculoComboBox.Size = New System.Drawing.Size(226, 21)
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
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(7, 230)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(499, 111)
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
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(419, 21)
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
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(419, 21)
        Me.descricaoInicialTextBox.TabIndex = 2
        '
        'ReciboPagamentoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(542, 609)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReciboPagamentoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Holerith/Recibo de Pagamento  [ReciboPagamentoForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.funcaoGroupBox.ResumeLayout(False)
        Me.funcaoGroupBox.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalFlyoutPanel.ResumeLayout(False)
        Me.principalFlyoutPanel.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.periodoGroupBox.ResumeLayout(False)
        Me.periodoGroupBox.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.secaoGroupBox.ResumeLayout(False)
        Me.secaoGroupBox.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.SeparatorControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

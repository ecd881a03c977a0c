Partial Class SituacaoFeriasForm
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado no Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SituacaoFeriasForm))
        Me.secaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.secaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.descricaoSecaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.secaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.minimoTextBox = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ultimoPeriodoTextBox = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.anoTextBox = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.mesTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.mostrarPensionistaCheckBox = New System.Windows.Forms.CheckBox()
        Me.saltarPaginaCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.agruparSecaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.naoMostrarFeriasCheckBox = New System.Windows.Forms.CheckBox()
        Me.RHCheckBox = New System.Windows.Forms.CheckBox()
        Me.apenasAtivosCheckBox = New System.Windows.Forms.CheckBox()
        Me.situacaoComboBox = New System.Windows.Forms.ComboBox()
        Me.periodoTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.limitePagamentoGroupBox = New System.Windows.Forms.GroupBox()
        Me.anterioPeriodoDigitadoCheckBox = New System.Windows.Forms.CheckBox()
        Me.noPeriodoDigitadoCheckBox = New System.Windows.Forms.CheckBox()
        Me.vinculoGroupBox = New System.Windows.Forms.GroupBox()
        Me.vinculoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoVinculoTextBox = New System.Windows.Forms.TextBox()
        Me.localTrabalhoGroupBox = New System.Windows.Forms.GroupBox()
        Me.localTrabalhoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoLocalTrabalhoTextBox = New System.Windows.Forms.TextBox()
        Me.periodoGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dataFinalTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicialTextBox = New System.Windows.Forms.TextBox()
        Me.RHControleGroupBox = New System.Windows.Forms.GroupBox()
        Me.rhControleTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoRHControleTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcaoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFuncaoTextBox = New System.Windows.Forms.TextBox()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.principalFlyoutPanel = New DevExpress.Utils.FlyoutPanelControl()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dataPagamentoTextBox = New System.Windows.Forms.TextBox()
        Me.mensagemAniversarioTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.secaoGroupBox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.limitePagamentoGroupBox.SuspendLayout()
        Me.vinculoGroupBox.SuspendLayout()
        Me.localTrabalhoGroupBox.SuspendLayout()
        Me.periodoGroupBox.SuspendLayout()
        Me.RHControleGroupBox.SuspendLayout()
        Me.funcaoGroupBox.SuspendLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalFlyoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'secaoGroupBox
        '
        Me.secaoGroupBox.Controls.Add(Me.secaoInicialTextBox)
        Me.secaoGroupBox.Controls.Add(Me.Label4)
        Me.secaoGroupBox.Controls.Add(Me.Label5)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.secaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoInicialTextBox)
        Me.secaoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoGroupBox.Location = New System.Drawing.Point(7, 301)
        Me.secaoGroupBox.Name = "secaoGroupBox"
        Me.secaoGroupBox.Size = New System.Drawing.Size(577, 107)
        Me.secaoGroupBox.TabIndex = 7
        Me.secaoGroupBox.TabStop = False
        Me.secaoGroupBox.Text = "Selecionar Seção(s)"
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
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Seção Inicial"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Seção Final"
        '
        'descricaoSecaoFinalTextBox
        '
        Me.descricaoSecaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoFinalTextBox.Location = New System.Drawing.Point(72, 79)
        Me.descricaoSecaoFinalTextBox.MaxLength = 255
        Me.descricaoSecaoFinalTextBox.Name = "descricaoSecaoFinalTextBox"
        Me.descricaoSecaoFinalTextBox.ReadOnly = True
        Me.descricaoSecaoFinalTextBox.Size = New System.Drawing.Size(495, 21)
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
        Me.descricaoSecaoInicialTextBox.Size = New System.Drawing.Size(495, 21)
        Me.descricaoSecaoInicialTextBox.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.alfabeticaRadioButton)
        Me.GroupBox2.Controls.Add(Me.numericaRadioButton)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(90, 131)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ordem"
        '
        'alfabeticaRadioButton
        '
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(7, 44)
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
        Me.numericaRadioButton.Location = New System.Drawing.Point(7, 20)
        Me.numericaRadioButton.Name = "numericaRadioButton"
        Me.numericaRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.numericaRadioButton.TabIndex = 0
        Me.numericaRadioButton.TabStop = True
        Me.numericaRadioButton.Text = "Numérica"
        Me.numericaRadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.minimoTextBox)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.ultimoPeriodoTextBox)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.anoTextBox)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.mesTextBox)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.mostrarPensionistaCheckBox)
        Me.GroupBox5.Controls.Add(Me.saltarPaginaCheckBox)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.agruparSecaoCheckBox)
        Me.GroupBox5.Controls.Add(Me.naoMostrarFeriasCheckBox)
        Me.GroupBox5.Controls.Add(Me.RHCheckBox)
        Me.GroupBox5.Controls.Add(Me.apenasAtivosCheckBox)
        Me.GroupBox5.Controls.Add(Me.situacaoComboBox)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(103, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(481, 131)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Opções"
        '
        'minimoTextBox
        '
        Me.minimoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.minimoTextBox.Location = New System.Drawing.Point(182, 89)
        Me.minimoTextBox.MaxLength = 2
        Me.minimoTextBox.Name = "minimoTextBox"
        Me.minimoTextBox.Size = New System.Drawing.Size(23, 21)
        Me.minimoTextBox.TabIndex = 18
        Me.minimoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(211, 92)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 13)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "períodos"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(82, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Mostrar no mínimo"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(211, 67)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "períodos"
        '
        'ultimoPeriodoTextBox
        '
        Me.ultimoPeriodoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultimoPeriodoTextBox.Location = New System.Drawing.Point(182, 62)
        Me.ultimoPeriodoTextBox.MaxLength = 2
        Me.ultimoPeriodoTextBox.Name = "ultimoPeriodoTextBox"
        Me.ultimoPeriodoTextBox.Size = New System.Drawing.Size(23, 21)
        Me.ultimoPeriodoTextBox.TabIndex = 14
        Me.ultimoPeriodoTextBox.Text = "0"
        Me.ultimoPeriodoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(44, 67)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(132, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Mostrar apenas os últimos"
        '
        'anoTextBox
        '
        Me.anoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoTextBox.Location = New System.Drawing.Point(211, 36)
        Me.anoTextBox.MaxLength = 4
        Me.anoTextBox.Name = "anoTextBox"
        Me.anoTextBox.Size = New System.Drawing.Size(35, 21)
        Me.anoTextBox.TabIndex = 10
        Me.anoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(208, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(26, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Ano"
        '
        'mesTextBox
        '
        Me.mesTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesTextBox.Location = New System.Drawing.Point(182, 37)
        Me.mesTextBox.MaxLength = 2
        Me.mesTextBox.Name = "mesTextBox"
        Me.mesTextBox.Size = New System.Drawing.Size(23, 21)
        Me.mesTextBox.TabIndex = 8
        Me.mesTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(179, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(26, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Mês"
        '
        'mostrarPensionistaCheckBox
        '
        Me.mostrarPensionistaCheckBox.AutoSize = True
        Me.mostrarPensionistaCheckBox.Enabled = False
        Me.mostrarPensionistaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mostrarPensionistaCheckBox.Location = New System.Drawing.Point(265, 108)
        Me.mostrarPensionistaCheckBox.Name = "mostrarPensionistaCheckBox"
        Me.mostrarPensionistaCheckBox.Size = New System.Drawing.Size(125, 17)
        Me.mostrarPensionistaCheckBox.TabIndex = 6
        Me.mostrarPensionistaCheckBox.Text = "Mostrar Pensionistas"
        Me.mostrarPensionistaCheckBox.UseVisualStyleBackColor = True
        '
        'saltarPaginaCheckBox
        '
        Me.saltarPaginaCheckBox.AutoSize = True
        Me.saltarPaginaCheckBox.Enabled = False
        Me.saltarPaginaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saltarPaginaCheckBox.Location = New System.Drawing.Point(386, 85)
        Me.saltarPaginaCheckBox.Name = "saltarPaginaCheckBox"
        Me.saltarPaginaCheckBox.Size = New System.Drawing.Size(89, 17)
        Me.saltarPaginaCheckBox.TabIndex = 5
        Me.saltarPaginaCheckBox.Text = "Saltar página"
        Me.saltarPaginaCheckBox.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Situação"
        '
        'agruparSecaoCheckBox
        '
        Me.agruparSecaoCheckBox.AutoSize = True
        Me.agruparSecaoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.agruparSecaoCheckBox.Location = New System.Drawing.Point(265, 85)
        Me.agruparSecaoCheckBox.Name = "agruparSecaoCheckBox"
        Me.agruparSecaoCheckBox.Size = New System.Drawing.Size(115, 17)
        Me.agruparSecaoCheckBox.TabIndex = 3
        Me.agruparSecaoCheckBox.Text = "Agrupar por seção"
        Me.agruparSecaoCheckBox.UseVisualStyleBackColor = True
        '
        'naoMostrarFeriasCheckBox
        '
        Me.naoMostrarFeriasCheckBox.AutoSize = True
        Me.naoMostrarFeriasCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.naoMostrarFeriasCheckBox.Location = New System.Drawing.Point(265, 62)
        Me.naoMostrarFeriasCheckBox.Name = "naoMostrarFeriasCheckBox"
        Me.naoMostrarFeriasCheckBox.Size = New System.Drawing.Size(201, 17)
        Me.naoMostrarFeriasCheckBox.TabIndex = 2
        Me.naoMostrarFeriasCheckBox.Text = "Não mostrar férias com saldo zerado"
        Me.naoMostrarFeriasCheckBox.UseVisualStyleBackColor = True
        '
        'RHCheckBox
        '
        Me.RHCheckBox.AutoSize = True
        Me.RHCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RHCheckBox.Location = New System.Drawing.Point(265, 39)
        Me.RHCheckBox.Name = "RHCheckBox"
        Me.RHCheckBox.Size = New System.Drawing.Size(40, 17)
        Me.RHCheckBox.TabIndex = 1
        Me.RHCheckBox.Text = "RH"
        Me.RHCheckBox.UseVisualStyleBackColor = True
        '
        'apenasAtivosCheckBox
        '
        Me.apenasAtivosCheckBox.AutoSize = True
        Me.apenasAtivosCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apenasAtivosCheckBox.Location = New System.Drawing.Point(265, 17)
        Me.apenasAtivosCheckBox.Name = "apenasAtivosCheckBox"
        Me.apenasAtivosCheckBox.Size = New System.Drawing.Size(95, 17)
        Me.apenasAtivosCheckBox.TabIndex = 0
        Me.apenasAtivosCheckBox.Text = "Apenas Ativos"
        Me.apenasAtivosCheckBox.UseVisualStyleBackColor = True
        '
        'situacaoComboBox
        '
        Me.situacaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.situacaoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.situacaoComboBox.FormattingEnabled = True
        Me.situacaoComboBox.Items.AddRange(New Object() {"Todas", "Vencidas", "Normais", "Pagas Parcialmente", "Pagas Integralmente", "A Vencer", "Limite Pagamento"})
        Me.situacaoComboBox.Location = New System.Drawing.Point(12, 37)
        Me.situacaoComboBox.Name = "situacaoComboBox"
        Me.situacaoComboBox.Size = New System.Drawing.Size(164, 21)
        Me.situacaoComboBox.TabIndex = 0
        '
        'periodoTextBox
        '
        Me.periodoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoTextBox.Location = New System.Drawing.Point(815, 113)
        Me.periodoTextBox.MaxLength = 2
        Me.periodoTextBox.Name = "periodoTextBox"
        Me.periodoTextBox.Size = New System.Drawing.Size(23, 21)
        Me.periodoTextBox.TabIndex = 13
        Me.periodoTextBox.Text = "1"
        Me.periodoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.periodoTextBox.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(645, 117)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(164, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Qtd mínima de períodos vencidos"
        Me.Label15.Visible = False
        '
        'funcionarioGroupBox
        '
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.label1)
        Me.funcionarioGroupBox.Controls.Add(Me.label2)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoInicialTextBox)
        Me.funcionarioGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(7, 194)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(577, 107)
        Me.funcionarioGroupBox.TabIndex = 8
        Me.funcionarioGroupBox.TabStop = False
        Me.funcionarioGroupBox.Text = "Seleção de Funcionário(s)"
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
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(495, 21)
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
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(495, 21)
        Me.descricaoInicialTextBox.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(83, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "até"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.toolStripSeparator1, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.botoesToolStrip.Size = New System.Drawing.Size(619, 25)
        Me.botoesToolStrip.TabIndex = 2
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
        Me.principalPanel.Controls.Add(Me.limitePagamentoGroupBox)
        Me.principalPanel.Controls.Add(Me.vinculoGroupBox)
        Me.principalPanel.Controls.Add(Me.localTrabalhoGroupBox)
        Me.principalPanel.Controls.Add(Me.periodoGroupBox)
        Me.principalPanel.Controls.Add(Me.RHControleGroupBox)
        Me.principalPanel.Controls.Add(Me.funcaoGroupBox)
        Me.principalPanel.Controls.Add(Me.FlyoutPanel1)
        Me.principalPanel.Controls.Add(Me.secaoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.GroupBox5)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(593, 609)
        Me.principalPanel.TabIndex = 3
        '
        'limitePagamentoGroupBox
        '
        Me.limitePagamentoGroupBox.Controls.Add(Me.anterioPeriodoDigitadoCheckBox)
        Me.limitePagamentoGroupBox.Controls.Add(Me.noPeriodoDigitadoCheckBox)
        Me.limitePagamentoGroupBox.Enabled = False
        Me.limitePagamentoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.limitePagamentoGroupBox.Location = New System.Drawing.Point(205, 133)
        Me.limitePagamentoGroupBox.Name = "limitePagamentoGroupBox"
        Me.limitePagamentoGroupBox.Size = New System.Drawing.Size(192, 61)
        Me.limitePagamentoGroupBox.TabIndex = 22
        Me.limitePagamentoGroupBox.TabStop = False
        Me.limitePagamentoGroupBox.Text = "Limite Pagamento"
        '
        'anterioPeriodoDigitadoCheckBox
        '
        Me.anterioPeriodoDigitadoCheckBox.AutoSize = True
        Me.anterioPeriodoDigitadoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anterioPeriodoDigitadoCheckBox.Location = New System.Drawing.Point(9, 38)
        Me.anterioPeriodoDigitadoCheckBox.Name = "anterioPeriodoDigitadoCheckBox"
        Me.anterioPeriodoDigitadoCheckBox.Size = New System.Drawing.Size(157, 17)
        Me.anterioPeriodoDigitadoCheckBox.TabIndex = 3
        Me.anterioPeriodoDigitadoCheckBox.Text = "Anterio ao Período Digitado"
        Me.anterioPeriodoDigitadoCheckBox.UseVisualStyleBackColor = True
        '
        'noPeriodoDigitadoCheckBox
        '
        Me.noPeriodoDigitadoCheckBox.AutoSize = True
        Me.noPeriodoDigitadoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.noPeriodoDigitadoCheckBox.Location = New System.Drawing.Point(9, 16)
        Me.noPeriodoDigitadoCheckBox.Name = "noPeriodoDigitadoCheckBox"
        Me.noPeriodoDigitadoCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.noPeriodoDigitadoCheckBox.TabIndex = 2
        Me.noPeriodoDigitadoCheckBox.Text = "No Período Digitado"
        Me.noPeriodoDigitadoCheckBox.UseVisualStyleBackColor = True
        '
        'vinculoGroupBox
        '
        Me.vinculoGroupBox.Controls.Add(Me.vinculoTextBox)
        Me.vinculoGroupBox.Controls.Add(Me.descricaoVinculoTextBox)
        Me.vinculoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculoGroupBox.Location = New System.Drawing.Point(7, 552)
        Me.vinculoGroupBox.Name = "vinculoGroupBox"
        Me.vinculoGroupBox.Size = New System.Drawing.Size(577, 48)
        Me.vinculoGroupBox.TabIndex = 12
        Me.vinculoGroupBox.TabStop = False
        Me.vinculoGroupBox.Text = "Vinculo"
        '
        'vinculoTextBox
        '
        Me.vinculoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculoTextBox.Location = New System.Drawing.Point(8, 20)
        Me.vinculoTextBox.MaxLength = 8
        Me.vinculoTextBox.Name = "vinculoTextBox"
        Me.vinculoTextBox.Size = New System.Drawing.Size(61, 21)
        Me.vinculoTextBox.TabIndex = 1
        '
        'descricaoVinculoTextBox
        '
        Me.descricaoVinculoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoVinculoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoVinculoTextBox.Location = New System.Drawing.Point(72, 20)
        Me.descricaoVinculoTextBox.MaxLength = 255
        Me.descricaoVinculoTextBox.Name = "descricaoVinculoTextBox"
        Me.descricaoVinculoTextBox.ReadOnly = True
        Me.descricaoVinculoTextBox.Size = New System.Drawing.Size(495, 21)
        Me.descricaoVinculoTextBox.TabIndex = 2
        '
        'localTrabalhoGroupBox
        '
        Me.localTrabalhoGroupBox.Controls.Add(Me.localTrabalhoTextBox)
        Me.localTrabalhoGroupBox.Controls.Add(Me.descricaoLocalTrabalhoTextBox)
        Me.localTrabalhoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.localTrabalhoGroupBox.Location = New System.Drawing.Point(7, 456)
        Me.localTrabalhoGroupBox.Name = "localTrabalhoGroupBox"
        Me.localTrabalhoGroupBox.Size = New System.Drawing.Size(577, 48)
        Me.localTrabalhoGroupBox.TabIndex = 10
        Me.localTrabalhoGroupBox.TabStop = False
        Me.localTrabalhoGroupBox.Text = "Local de Trabalho"
        '
        'localTrabalhoTextBox
        '
        Me.localTrabalhoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.localTrabalhoTextBox.Location = New System.Drawing.Point(8, 20)
        Me.localTrabalhoTextBox.MaxLength = 8
        Me.localTrabalhoTextBox.Name = "localTrabalhoTextBox"
        Me.localTrabalhoTextBox.Size = New System.Drawing.Size(61, 21)
        Me.localTrabalhoTextBox.TabIndex = 1
        '
        'descricaoLocalTrabalhoTextBox
        '
        Me.descricaoLocalTrabalhoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoLocalTrabalhoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoLocalTrabalhoTextBox.Location = New System.Drawing.Point(72, 20)
        Me.descricaoLocalTrabalhoTextBox.MaxLength = 255
        Me.descricaoLocalTrabalhoTextBox.Name = "descricaoLocalTrabalhoTextBox"
        Me.descricaoLocalTrabalhoTextBox.ReadOnly = True
        Me.descricaoLocalTrabalhoTextBox.Size = New System.Drawing.Size(495, 21)
        Me.descricaoLocalTrabalhoTextBox.TabIndex = 2
        '
        'periodoGroupBox
        '
        Me.periodoGroupBox.Controls.Add(Me.Label10)
        Me.periodoGroupBox.Controls.Add(Me.Label9)
        Me.periodoGroupBox.Controls.Add(Me.dataFinalTextBox)
        Me.periodoGroupBox.Controls.Add(Me.dataInicialTextBox)
        Me.periodoGroupBox.Controls.Add(Me.Label8)
        Me.periodoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoGroupBox.Location = New System.Drawing.Point(7, 133)
        Me.periodoGroupBox.Name = "periodoGroupBox"
        Me.periodoGroupBox.Size = New System.Drawing.Size(192, 61)
        Me.periodoGroupBox.TabIndex = 5
        Me.periodoGroupBox.TabStop = False
        Me.periodoGroupBox.Text = "Período de Gozo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(106, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Final"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Inicial"
        '
        'dataFinalTextBox
        '
        Me.dataFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFinalTextBox.Location = New System.Drawing.Point(109, 34)
        Me.dataFinalTextBox.MaxLength = 10
        Me.dataFinalTextBox.Name = "dataFinalTextBox"
        Me.dataFinalTextBox.Size = New System.Drawing.Size(71, 21)
        Me.dataFinalTextBox.TabIndex = 20
        Me.dataFinalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataInicialTextBox
        '
        Me.dataInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicialTextBox.Location = New System.Drawing.Point(9, 34)
        Me.dataInicialTextBox.MaxLength = 10
        Me.dataInicialTextBox.Name = "dataInicialTextBox"
        Me.dataInicialTextBox.Size = New System.Drawing.Size(71, 21)
        Me.dataInicialTextBox.TabIndex = 19
        Me.dataInicialTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RHControleGroupBox
        '
        Me.RHControleGroupBox.Controls.Add(Me.rhControleTextBox)
        Me.RHControleGroupBox.Controls.Add(Me.descricaoRHControleTextBox)
        Me.RHControleGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RHControleGroupBox.Location = New System.Drawing.Point(7, 504)
        Me.RHControleGroupBox.Name = "RHControleGroupBox"
        Me.RHControleGroupBox.Size = New System.Drawing.Size(577, 48)
        Me.RHControleGroupBox.TabIndex = 11
        Me.RHControleGroupBox.TabStop = False
        Me.RHControleGroupBox.Text = "RH Controle"
        '
        'rhControleTextBox
        '
        Me.rhControleTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rhControleTextBox.Location = New System.Drawing.Point(8, 20)
        Me.rhControleTextBox.MaxLength = 8
        Me.rhControleTextBox.Name = "rhControleTextBox"
        Me.rhControleTextBox.Size = New System.Drawing.Size(61, 21)
        Me.rhControleTextBox.TabIndex = 1
        '
        'descricaoRHControleTextBox
        '
        Me.descricaoRHControleTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoRHControleTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoRHControleTextBox.Location = New System.Drawing.Point(72, 20)
        Me.descricaoRHControleTextBox.MaxLength = 255
        Me.descricaoRHControleTextBox.Name = "descricaoRHControleTextBox"
        Me.descricaoRHControleTextBox.ReadOnly = True
        Me.descricaoRHControleTextBox.Size = New System.Drawing.Size(495, 21)
        Me.descricaoRHControleTextBox.TabIndex = 2
        '
        'funcaoGroupBox
        '
        Me.funcaoGroupBox.Controls.Add(Me.funcaoTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoFuncaoTextBox)
        Me.funcaoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoGroupBox.Location = New System.Drawing.Point(7, 408)
        Me.funcaoGroupBox.Name = "funcaoGroupBox"
        Me.funcaoGroupBox.Size = New System.Drawing.Size(577, 48)
        Me.funcaoGroupBox.TabIndex = 9
        Me.funcaoGroupBox.TabStop = False
        Me.funcaoGroupBox.Text = "Função"
        '
        'funcaoTextBox
        '
        Me.funcaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoTextBox.Location = New System.Drawing.Point(8, 20)
        Me.funcaoTextBox.MaxLength = 8
        Me.funcaoTextBox.Name = "funcaoTextBox"
        Me.funcaoTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcaoTextBox.TabIndex = 1
        '
        'descricaoFuncaoTextBox
        '
        Me.descricaoFuncaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoTextBox.Location = New System.Drawing.Point(72, 20)
        Me.descricaoFuncaoTextBox.MaxLength = 255
        Me.descricaoFuncaoTextBox.Name = "descricaoFuncaoTextBox"
        Me.descricaoFuncaoTextBox.ReadOnly = True
        Me.descricaoFuncaoTextBox.Size = New System.Drawing.Size(495, 21)
        Me.descricaoFuncaoTextBox.TabIndex = 2
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Controls.Add(Me.principalFlyoutPanel)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(648, 207)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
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
        'SituacaoFeriasForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 649)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.periodoTextBox)
        Me.Controls.Add(Me.Label15)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "SituacaoFeriasForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Situação das Férias  [SituacaoFeriasForm]"
        Me.secaoGroupBox.ResumeLayout(False)
        Me.secaoGroupBox.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.limitePagamentoGroupBox.ResumeLayout(False)
        Me.limitePagamentoGroupBox.PerformLayout()
        Me.vinculoGroupBox.ResumeLayout(False)
        Me.vinculoGroupBox.PerformLayout()
        Me.localTrabalhoGroupBox.ResumeLayout(False)
        Me.localTrabalhoGroupBox.PerformLayout()
        Me.periodoGroupBox.ResumeLayout(False)
        Me.periodoGroupBox.PerformLayout()
        Me.RHControleGroupBox.ResumeLayout(False)
        Me.RHControleGroupBox.PerformLayout()
        Me.funcaoGroupBox.ResumeLayout(False)
        Me.funcaoGroupBox.PerformLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalFlyoutPanel.ResumeLayout(False)
        Me.principalFlyoutPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

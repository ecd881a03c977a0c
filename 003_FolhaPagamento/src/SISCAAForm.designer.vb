Partial Class SISCAAForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SISCAAForm))
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.gerarButton = New System.Windows.Forms.ToolStripButton()
        Me.abrirButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.arquivoProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.nomeResponsavelTextBox = New System.Windows.Forms.TextBox()
        Me.nomeEleboradorTextBox = New System.Windows.Forms.TextBox()
        Me.codigoElaboradorTextBox = New System.Windows.Forms.TextBox()
        Me.codigoResponsavelTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.caminhoTextBox = New System.Windows.Forms.TextBox()
        Me.xmlEnvioButton = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.anoTextBox = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ajudaLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.baixarConcursoPublicoCheckBox10 = New System.Windows.Forms.CheckBox()
        Me.baixaTempoDeterminadoCheckBox09 = New System.Windows.Forms.CheckBox()
        Me.complementacaoCheckBox08 = New System.Windows.Forms.CheckBox()
        Me.reformaTransferenciaCheckBox07 = New System.Windows.Forms.CheckBox()
        Me.aposentadoriaEmendaCheckBox06 = New System.Windows.Forms.CheckBox()
        Me.aposentadoriaCheckBox05 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pensaoEmendaCheckBox04 = New System.Windows.Forms.CheckBox()
        Me.pensaoCheckBox03 = New System.Windows.Forms.CheckBox()
        Me.tempoDeterminadoCheckBox02 = New System.Windows.Forms.CheckBox()
        Me.concursoPublicoCheckBox01 = New System.Windows.Forms.CheckBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.arquivoProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.gerarButton, Me.abrirButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.ToolStripSeparator1, Me.pesquisarButton, Me.imprimirButton, Me.ultimoButton, Me.anteriorButton, Me.proximoButton, Me.primeiroButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(773, 25)
        Me.botoesToolStrip.TabIndex = 8
        Me.botoesToolStrip.Text = "ToolStrip1"
        '
        'gerarButton
        '
        Me.gerarButton.Image = My.Resources.Resources.add
        Me.gerarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.gerarButton.Name = "gerarButton"
        Me.gerarButton.Size = New System.Drawing.Size(54, 22)
        Me.gerarButton.Text = "&Gerar"
        '
        'abrirButton
        '
        Me.abrirButton.Image = CType(resources.GetObject("abrirButton.Image"), System.Drawing.Image)
        Me.abrirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.abrirButton.Name = "abrirButton"
        Me.abrirButton.Size = New System.Drawing.Size(90, 22)
        Me.abrirButton.Text = "&Abrir SISCAA"
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        Me.salvarButton.Visible = False
        '
        'excluirButton
        '
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        Me.excluirButton.Visible = False
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        Me.cancelarButton.Visible = False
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
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.imprimirButton.Visible = False
        '
        'ultimoButton
        '
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.ToolTipText = "Último Registro"
        Me.ultimoButton.Visible = False
        '
        'anteriorButton
        '
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.ToolTipText = "Registro Anterior"
        Me.anteriorButton.Visible = False
        '
        'proximoButton
        '
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.ToolTipText = "Próximo Registro"
        Me.proximoButton.Visible = False
        '
        'primeiroButton
        '
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.ToolTipText = "Primeiro Registro"
        Me.primeiroButton.Visible = False
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.GroupBox6)
        Me.principalPanel.Controls.Add(Me.arquivoProgressBar)
        Me.principalPanel.Controls.Add(Me.GroupBox5)
        Me.principalPanel.Controls.Add(Me.GroupBox4)
        Me.principalPanel.Controls.Add(Me.GroupBox3)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Location = New System.Drawing.Point(12, 30)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(749, 334)
        Me.principalPanel.TabIndex = 7
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.PictureBox3)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.PictureBox2)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.PictureBox1)
        Me.GroupBox6.Location = New System.Drawing.Point(285, 255)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(454, 54)
        Me.GroupBox6.TabIndex = 31
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Status"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(259, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(170, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Não possui Registro para Geração"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.pendencia
        Me.PictureBox3.Location = New System.Drawing.Point(238, 24)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 15
        Me.PictureBox3.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(141, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Registro Invalidos"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.cancelarButton
        Me.PictureBox2.Location = New System.Drawing.Point(120, 24)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 13
        Me.PictureBox2.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(30, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Registro Gerado"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.ok
        Me.PictureBox1.Location = New System.Drawing.Point(9, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'arquivoProgressBar
        '
        Me.arquivoProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.arquivoProgressBar.Location = New System.Drawing.Point(-1, 316)
        Me.arquivoProgressBar.Name = "arquivoProgressBar"
        Me.arquivoProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
        Me.arquivoProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.arquivoProgressBar.Size = New System.Drawing.Size(749, 17)
        Me.arquivoProgressBar.TabIndex = 30
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.nomeResponsavelTextBox)
        Me.GroupBox5.Controls.Add(Me.nomeEleboradorTextBox)
        Me.GroupBox5.Controls.Add(Me.codigoElaboradorTextBox)
        Me.GroupBox5.Controls.Add(Me.codigoResponsavelTextBox)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Location = New System.Drawing.Point(285, 65)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(454, 106)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        '
        'nomeResponsavelTextBox
        '
        Me.nomeResponsavelTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeResponsavelTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeResponsavelTextBox.Location = New System.Drawing.Point(62, 31)
        Me.nomeResponsavelTextBox.Name = "nomeResponsavelTextBox"
        Me.nomeResponsavelTextBox.ReadOnly = True
        Me.nomeResponsavelTextBox.Size = New System.Drawing.Size(384, 21)
        Me.nomeResponsavelTextBox.TabIndex = 5
        '
        'nomeEleboradorTextBox
        '
        Me.nomeEleboradorTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeEleboradorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeEleboradorTextBox.Location = New System.Drawing.Point(62, 74)
        Me.nomeEleboradorTextBox.Name = "nomeEleboradorTextBox"
        Me.nomeEleboradorTextBox.ReadOnly = True
        Me.nomeEleboradorTextBox.Size = New System.Drawing.Size(384, 21)
        Me.nomeEleboradorTextBox.TabIndex = 4
        '
        'codigoElaboradorTextBox
        '
        Me.codigoElaboradorTextBox.Location = New System.Drawing.Point(9, 75)
        Me.codigoElaboradorTextBox.Name = "codigoElaboradorTextBox"
        Me.codigoElaboradorTextBox.Size = New System.Drawing.Size(50, 21)
        Me.codigoElaboradorTextBox.TabIndex = 3
        '
        'codigoResponsavelTextBox
        '
        Me.codigoResponsavelTextBox.Location = New System.Drawing.Point(9, 31)
        Me.codigoResponsavelTextBox.Name = "codigoResponsavelTextBox"
        Me.codigoResponsavelTextBox.Size = New System.Drawing.Size(50, 21)
        Me.codigoResponsavelTextBox.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Elaborador*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Responsável*"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.caminhoTextBox)
        Me.GroupBox4.Controls.Add(Me.xmlEnvioButton)
        Me.GroupBox4.Location = New System.Drawing.Point(285, 177)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(454, 72)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Salvar em*"
        '
        'caminhoTextBox
        '
        Me.caminhoTextBox.Location = New System.Drawing.Point(9, 31)
        Me.caminhoTextBox.Name = "caminhoTextBox"
        Me.caminhoTextBox.ReadOnly = True
        Me.caminhoTextBox.Size = New System.Drawing.Size(391, 21)
        Me.caminhoTextBox.TabIndex = 0
        '
        'xmlEnvioButton
        '
        Me.xmlEnvioButton.Image = My.Resources.Resources.yellowFolder
        Me.xmlEnvioButton.Location = New System.Drawing.Point(403, 30)
        Me.xmlEnvioButton.Name = "xmlEnvioButton"
        Me.xmlEnvioButton.Size = New System.Drawing.Size(43, 23)
        Me.xmlEnvioButton.TabIndex = 10
        Me.xmlEnvioButton.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.anoTextBox)
        Me.GroupBox3.Location = New System.Drawing.Point(285, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(97, 52)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Exercício*"
        '
        'anoTextBox
        '
        Me.anoTextBox.CustomFormat = "yyyy"
        Me.anoTextBox.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.anoTextBox.Location = New System.Drawing.Point(7, 17)
        Me.anoTextBox.Name = "anoTextBox"
        Me.anoTextBox.ShowUpDown = True
        Me.anoTextBox.Size = New System.Drawing.Size(82, 21)
        Me.anoTextBox.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ajudaLinkLabel)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(388, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(351, 52)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informações"
        '
        'ajudaLinkLabel
        '
        Me.ajudaLinkLabel.AutoSize = True
        Me.ajudaLinkLabel.Location = New System.Drawing.Point(6, 24)
        Me.ajudaLinkLabel.Name = "ajudaLinkLabel"
        Me.ajudaLinkLabel.Size = New System.Drawing.Size(165, 13)
        Me.ajudaLinkLabel.TabIndex = 6
        Me.ajudaLinkLabel.TabStop = True
        Me.ajudaLinkLabel.Text = "Clique aqui para manual, dúvidas"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(175, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(174, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Prazo para o envio:  31 de janeiro."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.baixarConcursoPublicoCheckBox10)
        Me.GroupBox1.Controls.Add(Me.baixaTempoDeterminadoCheckBox09)
        Me.GroupBox1.Controls.Add(Me.complementacaoCheckBox08)
        Me.GroupBox1.Controls.Add(Me.reformaTransferenciaCheckBox07)
        Me.GroupBox1.Controls.Add(Me.aposentadoriaEmendaCheckBox06)
        Me.GroupBox1.Controls.Add(Me.aposentadoriaCheckBox05)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.pensaoEmendaCheckBox04)
        Me.GroupBox1.Controls.Add(Me.pensaoCheckBox03)
        Me.GroupBox1.Controls.Add(Me.tempoDeterminadoCheckBox02)
        Me.GroupBox1.Controls.Add(Me.concursoPublicoCheckBox01)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(270, 302)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selecione o Arquivo"
        '
        'baixarConcursoPublicoCheckBox10
        '
        Me.baixarConcursoPublicoCheckBox10.AutoSize = True
        Me.baixarConcursoPublicoCheckBox10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.baixarConcursoPublicoCheckBox10.Location = New System.Drawing.Point(19, 274)
        Me.baixarConcursoPublicoCheckBox10.Name = "baixarConcursoPublicoCheckBox10"
        Me.baixarConcursoPublicoCheckBox10.Size = New System.Drawing.Size(171, 17)
        Me.baixarConcursoPublicoCheckBox10.TabIndex = 11
        Me.baixarConcursoPublicoCheckBox10.Text = "10. Baixa por Concurso Público"
        Me.baixarConcursoPublicoCheckBox10.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.baixarConcursoPublicoCheckBox10.UseVisualStyleBackColor = True
        '
        'baixaTempoDeterminadoCheckBox09
        '
        Me.baixaTempoDeterminadoCheckBox09.AutoSize = True
        Me.baixaTempoDeterminadoCheckBox09.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.baixaTempoDeterminadoCheckBox09.Location = New System.Drawing.Point(19, 251)
        Me.baixaTempoDeterminadoCheckBox09.Name = "baixaTempoDeterminadoCheckBox09"
        Me.baixaTempoDeterminadoCheckBox09.Size = New System.Drawing.Size(180, 17)
        Me.baixaTempoDeterminadoCheckBox09.TabIndex = 10
        Me.baixaTempoDeterminadoCheckBox09.Text = "9. Baixa por Tempo Determinado"
        Me.baixaTempoDeterminadoCheckBox09.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.baixaTempoDeterminadoCheckBox09.UseVisualStyleBackColor = True
        '
        'complementacaoCheckBox08
        '
        Me.complementacaoCheckBox08.AutoSize = True
        Me.complementacaoCheckBox08.Enabled = False
        Me.complementacaoCheckBox08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.complementacaoCheckBox08.Location = New System.Drawing.Point(19, 228)
        Me.complementacaoCheckBox08.Name = "complementacaoCheckBox08"
        Me.complementacaoCheckBox08.Size = New System.Drawing.Size(245, 17)
        Me.complementacaoCheckBox08.TabIndex = 9
        Me.complementacaoCheckBox08.Text = "8. Complementação de Aposentadoria/Pensão"
        Me.complementacaoCheckBox08.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.complementacaoCheckBox08.UseVisualStyleBackColor = True
        '
        'reformaTransferenciaCheckBox07
        '
        Me.reformaTransferenciaCheckBox07.AutoSize = True
        Me.reformaTransferenciaCheckBox07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.reformaTransferenciaCheckBox07.Location = New System.Drawing.Point(19, 205)
        Me.reformaTransferenciaCheckBox07.Name = "reformaTransferenciaCheckBox07"
        Me.reformaTransferenciaCheckBox07.Size = New System.Drawing.Size(147, 17)
        Me.reformaTransferenciaCheckBox07.TabIndex = 8
        Me.reformaTransferenciaCheckBox07.Text = "7. Reforma/Transferência"
        Me.reformaTransferenciaCheckBox07.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.reformaTransferenciaCheckBox07.UseVisualStyleBackColor = True
        '
        'aposentadoriaEmendaCheckBox06
        '
        Me.aposentadoriaEmendaCheckBox06.AutoSize = True
        Me.aposentadoriaEmendaCheckBox06.Enabled = False
        Me.aposentadoriaEmendaCheckBox06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.aposentadoriaEmendaCheckBox06.Location = New System.Drawing.Point(19, 182)
        Me.aposentadoriaEmendaCheckBox06.Name = "aposentadoriaEmendaCheckBox06"
        Me.aposentadoriaEmendaCheckBox06.Size = New System.Drawing.Size(169, 17)
        Me.aposentadoriaEmendaCheckBox06.TabIndex = 7
        Me.aposentadoriaEmendaCheckBox06.Text = "6. Aposentadoria - Emenda 70"
        Me.aposentadoriaEmendaCheckBox06.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.aposentadoriaEmendaCheckBox06.UseVisualStyleBackColor = True
        '
        'aposentadoriaCheckBox05
        '
        Me.aposentadoriaCheckBox05.AutoSize = True
        Me.aposentadoriaCheckBox05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.aposentadoriaCheckBox05.Location = New System.Drawing.Point(19, 159)
        Me.aposentadoriaCheckBox05.Name = "aposentadoriaCheckBox05"
        Me.aposentadoriaCheckBox05.Size = New System.Drawing.Size(106, 17)
        Me.aposentadoriaCheckBox05.TabIndex = 6
        Me.aposentadoriaCheckBox05.Text = "5. Aposentadoria"
        Me.aposentadoriaCheckBox05.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.aposentadoriaCheckBox05.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Desligamento:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Admissão:"
        '
        'pensaoEmendaCheckBox04
        '
        Me.pensaoEmendaCheckBox04.AutoSize = True
        Me.pensaoEmendaCheckBox04.Enabled = False
        Me.pensaoEmendaCheckBox04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pensaoEmendaCheckBox04.Location = New System.Drawing.Point(19, 114)
        Me.pensaoEmendaCheckBox04.Name = "pensaoEmendaCheckBox04"
        Me.pensaoEmendaCheckBox04.Size = New System.Drawing.Size(134, 17)
        Me.pensaoEmendaCheckBox04.TabIndex = 3
        Me.pensaoEmendaCheckBox04.Text = "4. Pensão - Emenda 70"
        Me.pensaoEmendaCheckBox04.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.pensaoEmendaCheckBox04.UseVisualStyleBackColor = True
        '
        'pensaoCheckBox03
        '
        Me.pensaoCheckBox03.AutoSize = True
        Me.pensaoCheckBox03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pensaoCheckBox03.Location = New System.Drawing.Point(19, 91)
        Me.pensaoCheckBox03.Name = "pensaoCheckBox03"
        Me.pensaoCheckBox03.Size = New System.Drawing.Size(71, 17)
        Me.pensaoCheckBox03.TabIndex = 2
        Me.pensaoCheckBox03.Text = "3. Pensão"
        Me.pensaoCheckBox03.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.pensaoCheckBox03.UseVisualStyleBackColor = True
        '
        'tempoDeterminadoCheckBox02
        '
        Me.tempoDeterminadoCheckBox02.AutoSize = True
        Me.tempoDeterminadoCheckBox02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tempoDeterminadoCheckBox02.Location = New System.Drawing.Point(19, 66)
        Me.tempoDeterminadoCheckBox02.Name = "tempoDeterminadoCheckBox02"
        Me.tempoDeterminadoCheckBox02.Size = New System.Drawing.Size(132, 17)
        Me.tempoDeterminadoCheckBox02.TabIndex = 1
        Me.tempoDeterminadoCheckBox02.Text = "2. Tempo Determinado"
        Me.tempoDeterminadoCheckBox02.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tempoDeterminadoCheckBox02.UseVisualStyleBackColor = True
        '
        'concursoPublicoCheckBox01
        '
        Me.concursoPublicoCheckBox01.AutoSize = True
        Me.concursoPublicoCheckBox01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.concursoPublicoCheckBox01.Location = New System.Drawing.Point(19, 45)
        Me.concursoPublicoCheckBox01.Name = "concursoPublicoCheckBox01"
        Me.concursoPublicoCheckBox01.Size = New System.Drawing.Size(117, 17)
        Me.concursoPublicoCheckBox01.TabIndex = 0
        Me.concursoPublicoCheckBox01.Text = "1. Concurso Público"
        Me.concursoPublicoCheckBox01.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.concursoPublicoCheckBox01.UseVisualStyleBackColor = True
        '
        'SISCAAForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(773, 377)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "SISCAAForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SisCAA - Sistema de Controle de Admissão e Aposentadoria/Pensão  [SISCAAForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.arquivoProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

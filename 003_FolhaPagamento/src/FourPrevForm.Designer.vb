<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FourPrevForm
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FourPrevForm))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip
        Me.gerarButton = New System.Windows.Forms.ToolStripButton
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton
        Me.proximoButton = New System.Windows.Forms.ToolStripButton
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.destinoTextBox = New System.Windows.Forms.TextBox
        Me.caminhoEnvioButton = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ComposicaoContribuicoesCheckBox = New System.Windows.Forms.CheckBox
        Me.contribuicoesCheckBox = New System.Windows.Forms.CheckBox
        Me.pessoasCheckBox = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.anoFinalTextBox = New System.Windows.Forms.TextBox
        Me.mesFinalTextBox = New System.Windows.Forms.TextBox
        Me.anoInicioTextBox = New System.Windows.Forms.TextBox
        Me.mesInicioTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.arquivoProgressBar = New DevExpress.XtraEditors.ProgressBarControl
        Me.principalPanel = New System.Windows.Forms.Panel
        Me.TextoLabel = New System.Windows.Forms.Label
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.botoesToolStrip.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.arquivoProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalPanel.SuspendLayout()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.gerarButton, Me.ToolStripSeparator1, Me.imprimirButton, Me.ultimoButton, Me.anteriorButton, Me.proximoButton, Me.primeiroButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(741, 25)
        Me.botoesToolStrip.TabIndex = 0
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
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.PictureBox3)
        Me.GroupBox6.Controls.Add(Me.PictureBox2)
        Me.GroupBox6.Controls.Add(Me.PictureBox1)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(11, 157)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(690, 47)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Status"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.pendencia
        Me.PictureBox3.Location = New System.Drawing.Point(238, 21)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 15
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.cancelarButton
        Me.PictureBox2.Location = New System.Drawing.Point(120, 21)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 13
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.ok
        Me.PictureBox1.Location = New System.Drawing.Point(9, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(259, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(170, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Não possui Registro para Geração"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(30, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Registro Gerado"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(141, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Registro Invalido"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.destinoTextBox)
        Me.GroupBox4.Controls.Add(Me.caminhoEnvioButton)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Location = New System.Drawing.Point(11, 97)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(690, 60)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'destinoTextBox
        '
        Me.destinoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.destinoTextBox.Location = New System.Drawing.Point(9, 31)
        Me.destinoTextBox.Name = "destinoTextBox"
        Me.destinoTextBox.ReadOnly = True
        Me.destinoTextBox.Size = New System.Drawing.Size(623, 21)
        Me.destinoTextBox.TabIndex = 1
        '
        'caminhoEnvioButton
        '
        Me.caminhoEnvioButton.Image = My.Resources.Resources.yellowFolder
        Me.caminhoEnvioButton.Location = New System.Drawing.Point(635, 30)
        Me.caminhoEnvioButton.Name = "caminhoEnvioButton"
        Me.caminhoEnvioButton.Size = New System.Drawing.Size(43, 22)
        Me.caminhoEnvioButton.TabIndex = 2
        Me.caminhoEnvioButton.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Destino*"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComposicaoContribuicoesCheckBox)
        Me.GroupBox1.Controls.Add(Me.contribuicoesCheckBox)
        Me.GroupBox1.Controls.Add(Me.pessoasCheckBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(195, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(506, 92)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Leiautes*"
        '
        'ComposicaoContribuicoesCheckBox
        '
        Me.ComposicaoContribuicoesCheckBox.AutoSize = True
        Me.ComposicaoContribuicoesCheckBox.Checked = True
        Me.ComposicaoContribuicoesCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ComposicaoContribuicoesCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComposicaoContribuicoesCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComposicaoContribuicoesCheckBox.Location = New System.Drawing.Point(17, 62)
        Me.ComposicaoContribuicoesCheckBox.Name = "ComposicaoContribuicoesCheckBox"
        Me.ComposicaoContribuicoesCheckBox.Size = New System.Drawing.Size(168, 17)
        Me.ComposicaoContribuicoesCheckBox.TabIndex = 9
        Me.ComposicaoContribuicoesCheckBox.Text = "Composição das Contribuições"
        Me.ComposicaoContribuicoesCheckBox.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ComposicaoContribuicoesCheckBox.UseVisualStyleBackColor = True
        '
        'contribuicoesCheckBox
        '
        Me.contribuicoesCheckBox.AutoSize = True
        Me.contribuicoesCheckBox.Checked = True
        Me.contribuicoesCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.contribuicoesCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.contribuicoesCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contribuicoesCheckBox.Location = New System.Drawing.Point(17, 43)
        Me.contribuicoesCheckBox.Name = "contribuicoesCheckBox"
        Me.contribuicoesCheckBox.Size = New System.Drawing.Size(88, 17)
        Me.contribuicoesCheckBox.TabIndex = 8
        Me.contribuicoesCheckBox.Text = "Contribuições"
        Me.contribuicoesCheckBox.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.contribuicoesCheckBox.UseVisualStyleBackColor = True
        '
        'pessoasCheckBox
        '
        Me.pessoasCheckBox.AutoSize = True
        Me.pessoasCheckBox.Checked = True
        Me.pessoasCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.pessoasCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pessoasCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pessoasCheckBox.Location = New System.Drawing.Point(17, 24)
        Me.pessoasCheckBox.Name = "pessoasCheckBox"
        Me.pessoasCheckBox.Size = New System.Drawing.Size(62, 17)
        Me.pessoasCheckBox.TabIndex = 5
        Me.pessoasCheckBox.Text = "Pessoas"
        Me.pessoasCheckBox.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.pessoasCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.anoFinalTextBox)
        Me.GroupBox3.Controls.Add(Me.mesFinalTextBox)
        Me.GroupBox3.Controls.Add(Me.anoInicioTextBox)
        Me.GroupBox3.Controls.Add(Me.mesInicioTextBox)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(11, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(178, 92)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Competência"
        '
        'anoFinalTextBox
        '
        Me.anoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoFinalTextBox.Location = New System.Drawing.Point(132, 61)
        Me.anoFinalTextBox.MaxLength = 4
        Me.anoFinalTextBox.Name = "anoFinalTextBox"
        Me.anoFinalTextBox.Size = New System.Drawing.Size(35, 21)
        Me.anoFinalTextBox.TabIndex = 9
        '
        'mesFinalTextBox
        '
        Me.mesFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesFinalTextBox.Location = New System.Drawing.Point(101, 61)
        Me.mesFinalTextBox.MaxLength = 2
        Me.mesFinalTextBox.Name = "mesFinalTextBox"
        Me.mesFinalTextBox.Size = New System.Drawing.Size(25, 21)
        Me.mesFinalTextBox.TabIndex = 7
        '
        'anoInicioTextBox
        '
        Me.anoInicioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoInicioTextBox.Location = New System.Drawing.Point(44, 61)
        Me.anoInicioTextBox.MaxLength = 4
        Me.anoInicioTextBox.Name = "anoInicioTextBox"
        Me.anoInicioTextBox.Size = New System.Drawing.Size(35, 21)
        Me.anoInicioTextBox.TabIndex = 4
        '
        'mesInicioTextBox
        '
        Me.mesInicioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesInicioTextBox.Location = New System.Drawing.Point(13, 61)
        Me.mesInicioTextBox.MaxLength = 2
        Me.mesInicioTextBox.Name = "mesInicioTextBox"
        Me.mesInicioTextBox.Size = New System.Drawing.Size(25, 21)
        Me.mesInicioTextBox.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(115, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Final"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Inicial"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(129, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Ano"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(41, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Ano"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(98, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Mês"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Mês"
        '
        'arquivoProgressBar
        '
        Me.arquivoProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.arquivoProgressBar.Location = New System.Drawing.Point(-1, 246)
        Me.arquivoProgressBar.Name = "arquivoProgressBar"
        Me.arquivoProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
        Me.arquivoProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.arquivoProgressBar.Properties.ShowTitle = True
        Me.arquivoProgressBar.Size = New System.Drawing.Size(715, 18)
        Me.arquivoProgressBar.TabIndex = 5
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.TextoLabel)
        Me.principalPanel.Controls.Add(Me.ProgressBarControl1)
        Me.principalPanel.Controls.Add(Me.arquivoProgressBar)
        Me.principalPanel.Controls.Add(Me.GroupBox4)
        Me.principalPanel.Controls.Add(Me.GroupBox6)
        Me.principalPanel.Controls.Add(Me.GroupBox3)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(715, 265)
        Me.principalPanel.TabIndex = 9
        '
        'TextoLabel
        '
        Me.TextoLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextoLabel.BackColor = System.Drawing.Color.Transparent
        Me.TextoLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextoLabel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TextoLabel.Location = New System.Drawing.Point(6, 207)
        Me.TextoLabel.Name = "TextoLabel"
        Me.TextoLabel.Size = New System.Drawing.Size(701, 20)
        Me.TextoLabel.TabIndex = 12
        Me.TextoLabel.Text = "Favor selecione os leiautes para geração"
        Me.TextoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl1.Location = New System.Drawing.Point(-1, 230)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.LookAndFeel.SkinName = "VS2010"
        Me.ProgressBarControl1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl1.Size = New System.Drawing.Size(715, 13)
        Me.ProgressBarControl1.TabIndex = 7
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(713, 263)
        Me.ShapeContainer1.TabIndex = 8
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 8)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(708, 258)
        '
        'FourPrevForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(741, 305)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FourPrevForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Arquivo de importação de segurados para o FOURPREV  [FourPrevForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.arquivoProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalPanel.ResumeLayout(False)
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents gerarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents destinoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents caminhoEnvioButton As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents contribuicoesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents pessoasCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents anoFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents mesFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents anoInicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents mesInicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents arquivoProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ComposicaoContribuicoesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents TextoLabel As System.Windows.Forms.Label
End Class

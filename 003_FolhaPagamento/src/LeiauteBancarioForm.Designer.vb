<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LeiauteBancarioForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LeiauteBancarioForm))
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.captionTextBox = New System.Windows.Forms.TextBox()
        Me.ajudaTextBox = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.bradescoTabPage = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.DCPSTabPage = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.trabalhadoresComboBox = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.entidadeComboBox = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CNABTabPage = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.layoutLoteTextBox = New System.Windows.Forms.TextBox()
        Me.layoutArquivoTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.caixaEconomicaTabPage = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tipoInscricaoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tipoRegistroComboBox = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tipoComboBox = New System.Windows.Forms.ComboBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.leiauteBradescoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.leiauteCaixaComboBox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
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
        Me.principalPanel.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.bradescoTabPage.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.DCPSTabPage.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.CNABTabPage.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.caixaEconomicaTabPage.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.captionTextBox)
        Me.principalPanel.Controls.Add(Me.ajudaTextBox)
        Me.principalPanel.Controls.Add(Me.TabControl1)
        Me.principalPanel.Controls.Add(Me.Button1)
        Me.principalPanel.Controls.Add(Me.PictureBox1)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(701, 335)
        Me.principalPanel.TabIndex = 0
        '
        'captionTextBox
        '
        Me.captionTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.captionTextBox.Location = New System.Drawing.Point(6, 31)
        Me.captionTextBox.MaxLength = 3
        Me.captionTextBox.Name = "captionTextBox"
        Me.captionTextBox.ReadOnly = True
        Me.captionTextBox.Size = New System.Drawing.Size(210, 14)
        Me.captionTextBox.TabIndex = 6
        '
        'ajudaTextBox
        '
        Me.ajudaTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ajudaTextBox.Location = New System.Drawing.Point(6, 59)
        Me.ajudaTextBox.MaxLength = 3
        Me.ajudaTextBox.Multiline = True
        Me.ajudaTextBox.Name = "ajudaTextBox"
        Me.ajudaTextBox.ReadOnly = True
        Me.ajudaTextBox.Size = New System.Drawing.Size(210, 255)
        Me.ajudaTextBox.TabIndex = 5
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.bradescoTabPage)
        Me.TabControl1.Controls.Add(Me.caixaEconomicaTabPage)
        Me.TabControl1.Location = New System.Drawing.Point(228, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(467, 325)
        Me.TabControl1.TabIndex = 2
        '
        'bradescoTabPage
        '
        Me.bradescoTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.bradescoTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bradescoTabPage.Controls.Add(Me.TabControl2)
        Me.bradescoTabPage.Location = New System.Drawing.Point(4, 22)
        Me.bradescoTabPage.Name = "bradescoTabPage"
        Me.bradescoTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.bradescoTabPage.Size = New System.Drawing.Size(459, 299)
        Me.bradescoTabPage.TabIndex = 1
        Me.bradescoTabPage.Text = "01. Bradesco"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.DCPSTabPage)
        Me.TabControl2.Controls.Add(Me.CNABTabPage)
        Me.TabControl2.Location = New System.Drawing.Point(6, 6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(447, 283)
        Me.TabControl2.TabIndex = 0
        '
        'DCPSTabPage
        '
        Me.DCPSTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.DCPSTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DCPSTabPage.Controls.Add(Me.GroupBox4)
        Me.DCPSTabPage.Controls.Add(Me.GroupBox3)
        Me.DCPSTabPage.Location = New System.Drawing.Point(4, 22)
        Me.DCPSTabPage.Name = "DCPSTabPage"
        Me.DCPSTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.DCPSTabPage.Size = New System.Drawing.Size(439, 257)
        Me.DCPSTabPage.TabIndex = 1
        Me.DCPSTabPage.Text = "DCPS "
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.trabalhadoresComboBox)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(183, 72)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Transação"
        '
        'trabalhadoresComboBox
        '
        Me.trabalhadoresComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.trabalhadoresComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trabalhadoresComboBox.FormattingEnabled = True
        Me.trabalhadoresComboBox.Items.AddRange(New Object() {"07050", "07150", "07180", "07260", "07380"})
        Me.trabalhadoresComboBox.Location = New System.Drawing.Point(9, 36)
        Me.trabalhadoresComboBox.Name = "trabalhadoresComboBox"
        Me.trabalhadoresComboBox.Size = New System.Drawing.Size(165, 21)
        Me.trabalhadoresComboBox.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(169, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Código razão c/c {Trabalhadores}"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.entidadeComboBox)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(9, 107)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(183, 72)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Header"
        Me.GroupBox3.Visible = False
        '
        'entidadeComboBox
        '
        Me.entidadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.entidadeComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.entidadeComboBox.FormattingEnabled = True
        Me.entidadeComboBox.Items.AddRange(New Object() {"07180", "07260"})
        Me.entidadeComboBox.Location = New System.Drawing.Point(9, 36)
        Me.entidadeComboBox.Name = "entidadeComboBox"
        Me.entidadeComboBox.Size = New System.Drawing.Size(165, 21)
        Me.entidadeComboBox.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(142, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Código razão c/c {Entidade}"
        '
        'CNABTabPage
        '
        Me.CNABTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.CNABTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CNABTabPage.Controls.Add(Me.GroupBox1)
        Me.CNABTabPage.Location = New System.Drawing.Point(4, 22)
        Me.CNABTabPage.Name = "CNABTabPage"
        Me.CNABTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.CNABTabPage.Size = New System.Drawing.Size(439, 257)
        Me.CNABTabPage.TabIndex = 0
        Me.CNABTabPage.Text = "CNAB 240 Posições"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.layoutLoteTextBox)
        Me.GroupBox1.Controls.Add(Me.layoutArquivoTextBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(227, 72)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'layoutLoteTextBox
        '
        Me.layoutLoteTextBox.Location = New System.Drawing.Point(115, 32)
        Me.layoutLoteTextBox.MaxLength = 3
        Me.layoutLoteTextBox.Name = "layoutLoteTextBox"
        Me.layoutLoteTextBox.Size = New System.Drawing.Size(100, 21)
        Me.layoutLoteTextBox.TabIndex = 1
        '
        'layoutArquivoTextBox
        '
        Me.layoutArquivoTextBox.Location = New System.Drawing.Point(9, 32)
        Me.layoutArquivoTextBox.MaxLength = 3
        Me.layoutArquivoTextBox.Name = "layoutArquivoTextBox"
        Me.layoutArquivoTextBox.Size = New System.Drawing.Size(100, 21)
        Me.layoutArquivoTextBox.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(112, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Layout do Lote"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Layout do Arquivo"
        '
        'caixaEconomicaTabPage
        '
        Me.caixaEconomicaTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.caixaEconomicaTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.caixaEconomicaTabPage.Controls.Add(Me.TabControl3)
        Me.caixaEconomicaTabPage.Location = New System.Drawing.Point(4, 22)
        Me.caixaEconomicaTabPage.Name = "caixaEconomicaTabPage"
        Me.caixaEconomicaTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.caixaEconomicaTabPage.Size = New System.Drawing.Size(459, 299)
        Me.caixaEconomicaTabPage.TabIndex = 2
        Me.caixaEconomicaTabPage.Text = "02. Caixa Econômica Federal"
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage2)
        Me.TabControl3.Location = New System.Drawing.Point(6, 6)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(447, 283)
        Me.TabControl3.TabIndex = 4
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(439, 257)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Febraban 240 - Siacc"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tipoInscricaoComboBox)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.tipoRegistroComboBox)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.tipoComboBox)
        Me.GroupBox2.Controls.Add(Me.codigoTextBox)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(425, 118)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Header de Lote"
        '
        'tipoInscricaoComboBox
        '
        Me.tipoInscricaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoInscricaoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoInscricaoComboBox.FormattingEnabled = True
        Me.tipoInscricaoComboBox.Items.AddRange(New Object() {"01 - CPF", "02 - CNPJ"})
        Me.tipoInscricaoComboBox.Location = New System.Drawing.Point(191, 81)
        Me.tipoInscricaoComboBox.Name = "tipoInscricaoComboBox"
        Me.tipoInscricaoComboBox.Size = New System.Drawing.Size(176, 21)
        Me.tipoInscricaoComboBox.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(188, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(151, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Tipo de Inscrição do Convênio"
        '
        'tipoRegistroComboBox
        '
        Me.tipoRegistroComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoRegistroComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRegistroComboBox.FormattingEnabled = True
        Me.tipoRegistroComboBox.Items.AddRange(New Object() {"00 - Header Geral", "01 - Header Parcial/Lote", "02 - Registro Detalhe", "98 - Trailer Parcial/Lote", "99 - Trailer Geral"})
        Me.tipoRegistroComboBox.Location = New System.Drawing.Point(9, 81)
        Me.tipoRegistroComboBox.Name = "tipoRegistroComboBox"
        Me.tipoRegistroComboBox.Size = New System.Drawing.Size(176, 21)
        Me.tipoRegistroComboBox.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Tipo de Registro CNAB"
        '
        'tipoComboBox
        '
        Me.tipoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoComboBox.FormattingEnabled = True
        Me.tipoComboBox.Items.AddRange(New Object() {"01 - Pagamento a Fornecedor", "02 - Pagamento de Salários", "03 - Autopagamento", "06 - Salário Ampliação de Base", "11 - Débito em conta"})
        Me.tipoComboBox.Location = New System.Drawing.Point(9, 37)
        Me.tipoComboBox.Name = "tipoComboBox"
        Me.tipoComboBox.Size = New System.Drawing.Size(176, 21)
        Me.tipoComboBox.TabIndex = 4
        '
        'codigoTextBox
        '
        Me.codigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.Location = New System.Drawing.Point(191, 37)
        Me.codigoTextBox.MaxLength = 4
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(176, 21)
        Me.codigoTextBox.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(188, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Código do Compromisso"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Tipo de Compromisso"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.info
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(-2, -1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(209, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Explicação sobre o campo:"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(223, 310)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'leiauteBradescoComboBox
        '
        Me.leiauteBradescoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.leiauteBradescoComboBox.FormattingEnabled = True
        Me.leiauteBradescoComboBox.Items.AddRange(New Object() {"01 - DCPS ", "02 - CNAB 240 Posições"})
        Me.leiauteBradescoComboBox.Location = New System.Drawing.Point(245, 403)
        Me.leiauteBradescoComboBox.Name = "leiauteBradescoComboBox"
        Me.leiauteBradescoComboBox.Size = New System.Drawing.Size(161, 21)
        Me.leiauteBradescoComboBox.TabIndex = 4
        Me.leiauteBradescoComboBox.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(242, 387)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Leiaute"
        Me.Label6.Visible = False
        '
        'leiauteCaixaComboBox
        '
        Me.leiauteCaixaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.leiauteCaixaComboBox.FormattingEnabled = True
        Me.leiauteCaixaComboBox.Items.AddRange(New Object() {"01 - Febraban  240 - Siacc"})
        Me.leiauteCaixaComboBox.Location = New System.Drawing.Point(518, 403)
        Me.leiauteCaixaComboBox.Name = "leiauteCaixaComboBox"
        Me.leiauteCaixaComboBox.Size = New System.Drawing.Size(161, 21)
        Me.leiauteCaixaComboBox.TabIndex = 0
        Me.leiauteCaixaComboBox.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(515, 387)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Leiaute"
        Me.Label3.Visible = False
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(727, 25)
        Me.botoesToolStrip.TabIndex = 16
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        Me.novoButton.Visible = False
        '
        'alterarButton
        '
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        Me.alterarButton.Visible = False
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
        Me.ultimoButton.Visible = False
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
        'LeiauteBancarioForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(727, 376)
        Me.Controls.Add(Me.leiauteBradescoComboBox)
        Me.Controls.Add(Me.leiauteCaixaComboBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "LeiauteBancarioForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Leiautes Bancários [LeiauteBancarioForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.bradescoTabPage.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.DCPSTabPage.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.CNABTabPage.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.caixaEconomicaTabPage.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents bradescoTabPage As System.Windows.Forms.TabPage
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents CNABTabPage As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents layoutLoteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents layoutArquivoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Private WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Private WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents captionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ajudaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents caixaEconomicaTabPage As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents leiauteBradescoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DCPSTabPage As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents trabalhadoresComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents entidadeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tipoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents leiauteCaixaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents tipoRegistroComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tipoInscricaoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class

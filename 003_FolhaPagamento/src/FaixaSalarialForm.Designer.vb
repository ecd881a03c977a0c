<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FaixaSalarialForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FaixaSalarialForm))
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
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripSeparator()
        Me.importarExcelButton = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ano2TextBox = New System.Windows.Forms.TextBox()
        Me.ano1TextBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.porcentagemTextBox = New System.Windows.Forms.TextBox()
        Me.anosTextBox = New System.Windows.Forms.TextBox()
        Me.mesesTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.faixaTextBox = New System.Windows.Forms.TextBox()
        Me.leiDeReferenciaTextBox = New System.Windows.Forms.TextBox()
        Me.valorTextBox = New System.Windows.Forms.TextBox()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.faixaSalarialComboBox = New System.Windows.Forms.ComboBox()
        Me.numeroTextBox = New System.Windows.Forms.TextBox()
        Me.nivelTextBox = New System.Windows.Forms.TextBox()
        Me.estagioTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.salarioMinimoCheckBox = New System.Windows.Forms.CheckBox()
        Me.referenciaTextBox = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.principalFlyoutPanel = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.simCheckBox = New System.Windows.Forms.CheckBox()
        Me.naoCheckBox = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.imprimirDetalhadoButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.detalhadoButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarRelatorioButton = New System.Windows.Forms.ToolStripButton()
        Me.botoesToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalFlyoutPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton, Me.ToolStripButton1, Me.importarExcelButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(858, 25)
        Me.botoesToolStrip.TabIndex = 0
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        '
        'alterarButton
        '
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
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
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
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
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(75, 22)
        Me.imprimirButton.Text = "&Relátorios"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(6, 25)
        '
        'importarExcelButton
        '
        Me.importarExcelButton.Image = My.Resources.Resources.excel1
        Me.importarExcelButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.importarExcelButton.Name = "importarExcelButton"
        Me.importarExcelButton.Size = New System.Drawing.Size(97, 22)
        Me.importarExcelButton.Text = "&Importar Excel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ano2TextBox)
        Me.GroupBox1.Controls.Add(Me.ano1TextBox)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(169, 62)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Progressão da Faixa Salarial"
        '
        'ano2TextBox
        '
        Me.ano2TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano2TextBox.Location = New System.Drawing.Point(74, 34)
        Me.ano2TextBox.MaxLength = 2
        Me.ano2TextBox.Name = "ano2TextBox"
        Me.ano2TextBox.Size = New System.Drawing.Size(45, 21)
        Me.ano2TextBox.TabIndex = 3
        '
        'ano1TextBox
        '
        Me.ano1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ano1TextBox.Location = New System.Drawing.Point(8, 34)
        Me.ano1TextBox.MaxLength = 2
        Me.ano1TextBox.Name = "ano1TextBox"
        Me.ano1TextBox.Size = New System.Drawing.Size(45, 21)
        Me.ano1TextBox.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(71, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Até"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(121, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 13)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "anos"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(57, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "a"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "De"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.porcentagemTextBox)
        Me.GroupBox2.Controls.Add(Me.anosTextBox)
        Me.GroupBox2.Controls.Add(Me.mesesTextBox)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(185, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(169, 62)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Adicional Tempo de Serviço"
        '
        'porcentagemTextBox
        '
        Me.porcentagemTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porcentagemTextBox.Location = New System.Drawing.Point(89, 34)
        Me.porcentagemTextBox.MaxLength = 5
        Me.porcentagemTextBox.Name = "porcentagemTextBox"
        Me.porcentagemTextBox.Size = New System.Drawing.Size(43, 21)
        Me.porcentagemTextBox.TabIndex = 5
        '
        'anosTextBox
        '
        Me.anosTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anosTextBox.Location = New System.Drawing.Point(7, 34)
        Me.anosTextBox.MaxLength = 2
        Me.anosTextBox.Name = "anosTextBox"
        Me.anosTextBox.Size = New System.Drawing.Size(29, 21)
        Me.anosTextBox.TabIndex = 1
        '
        'mesesTextBox
        '
        Me.mesesTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesesTextBox.Location = New System.Drawing.Point(42, 34)
        Me.mesesTextBox.MaxLength = 2
        Me.mesesTextBox.Name = "mesesTextBox"
        Me.mesesTextBox.Size = New System.Drawing.Size(41, 21)
        Me.mesesTextBox.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(133, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(26, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "(%)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Anos"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(86, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Porcentagem"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(39, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Mês(es)"
        '
        'faixaTextBox
        '
        Me.faixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faixaTextBox.Location = New System.Drawing.Point(10, 24)
        Me.faixaTextBox.MaxLength = 15
        Me.faixaTextBox.Name = "faixaTextBox"
        Me.faixaTextBox.Size = New System.Drawing.Size(73, 21)
        Me.faixaTextBox.TabIndex = 2
        '
        'leiDeReferenciaTextBox
        '
        Me.leiDeReferenciaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.leiDeReferenciaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.leiDeReferenciaTextBox.Location = New System.Drawing.Point(300, 24)
        Me.leiDeReferenciaTextBox.MaxLength = 50
        Me.leiDeReferenciaTextBox.Name = "leiDeReferenciaTextBox"
        Me.leiDeReferenciaTextBox.Size = New System.Drawing.Size(282, 21)
        Me.leiDeReferenciaTextBox.TabIndex = 8
        '
        'valorTextBox
        '
        Me.valorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.valorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.valorTextBox.Location = New System.Drawing.Point(89, 24)
        Me.valorTextBox.MaxLength = 15
        Me.valorTextBox.Name = "valorTextBox"
        Me.valorTextBox.Size = New System.Drawing.Size(76, 21)
        Me.valorTextBox.TabIndex = 4
        '
        'observacaoTextBox
        '
        Me.observacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.observacaoTextBox.Location = New System.Drawing.Point(363, 72)
        Me.observacaoTextBox.MaxLength = 250
        Me.observacaoTextBox.Multiline = True
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.Size = New System.Drawing.Size(456, 44)
        Me.observacaoTextBox.TabIndex = 20
        '
        'faixaSalarialComboBox
        '
        Me.faixaSalarialComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.faixaSalarialComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faixaSalarialComboBox.FormattingEnabled = True
        Me.faixaSalarialComboBox.Items.AddRange(New Object() {"Não", "Sim"})
        Me.faixaSalarialComboBox.Location = New System.Drawing.Point(716, 24)
        Me.faixaSalarialComboBox.Name = "faixaSalarialComboBox"
        Me.faixaSalarialComboBox.Size = New System.Drawing.Size(103, 21)
        Me.faixaSalarialComboBox.TabIndex = 16
        '
        'numeroTextBox
        '
        Me.numeroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroTextBox.Location = New System.Drawing.Point(627, 24)
        Me.numeroTextBox.MaxLength = 3
        Me.numeroTextBox.Name = "numeroTextBox"
        Me.numeroTextBox.Size = New System.Drawing.Size(38, 21)
        Me.numeroTextBox.TabIndex = 12
        '
        'nivelTextBox
        '
        Me.nivelTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nivelTextBox.Location = New System.Drawing.Point(588, 24)
        Me.nivelTextBox.MaxLength = 2
        Me.nivelTextBox.Name = "nivelTextBox"
        Me.nivelTextBox.Size = New System.Drawing.Size(33, 21)
        Me.nivelTextBox.TabIndex = 10
        '
        'estagioTextBox
        '
        Me.estagioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.estagioTextBox.Location = New System.Drawing.Point(671, 24)
        Me.estagioTextBox.MaxLength = 3
        Me.estagioTextBox.Name = "estagioTextBox"
        Me.estagioTextBox.Size = New System.Drawing.Size(39, 21)
        Me.estagioTextBox.TabIndex = 14
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(297, 7)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(90, 13)
        Me.label3.TabIndex = 7
        Me.label3.Text = "Lei de Referência"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(7, 7)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(39, 13)
        Me.label1.TabIndex = 1
        Me.label1.Text = "Faixa*"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(712, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Faixa Salarial Ativa*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(86, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Valor*"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(585, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Nível"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(624, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Número"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(668, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 13)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Estágio"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(360, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 13)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Observações"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(705, 124)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "* Campos obrigatórios"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.salarioMinimoCheckBox)
        Me.principalPanel.Controls.Add(Me.referenciaTextBox)
        Me.principalPanel.Controls.Add(Me.observacaoTextBox)
        Me.principalPanel.Controls.Add(Me.estagioTextBox)
        Me.principalPanel.Controls.Add(Me.nivelTextBox)
        Me.principalPanel.Controls.Add(Me.numeroTextBox)
        Me.principalPanel.Controls.Add(Me.faixaSalarialComboBox)
        Me.principalPanel.Controls.Add(Me.valorTextBox)
        Me.principalPanel.Controls.Add(Me.leiDeReferenciaTextBox)
        Me.principalPanel.Controls.Add(Me.faixaTextBox)
        Me.principalPanel.Controls.Add(Me.Label18)
        Me.principalPanel.Controls.Add(Me.Label10)
        Me.principalPanel.Controls.Add(Me.Label14)
        Me.principalPanel.Controls.Add(Me.Label13)
        Me.principalPanel.Controls.Add(Me.Label12)
        Me.principalPanel.Controls.Add(Me.Label11)
        Me.principalPanel.Controls.Add(Me.Label2)
        Me.principalPanel.Controls.Add(Me.Label5)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(831, 150)
        Me.principalPanel.TabIndex = 36
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(829, 148)
        Me.ShapeContainer1.TabIndex = 23
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(824, 143)
        '
        'salarioMinimoCheckBox
        '
        Me.salarioMinimoCheckBox.AutoSize = True
        Me.salarioMinimoCheckBox.Location = New System.Drawing.Point(10, 123)
        Me.salarioMinimoCheckBox.Name = "salarioMinimoCheckBox"
        Me.salarioMinimoCheckBox.Size = New System.Drawing.Size(237, 17)
        Me.salarioMinimoCheckBox.TabIndex = 22
        Me.salarioMinimoCheckBox.Text = "Atualizar valor de acordo com salário mínimo"
        Me.salarioMinimoCheckBox.UseVisualStyleBackColor = True
        '
        'referenciaTextBox
        '
        Me.referenciaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.referenciaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.referenciaTextBox.Location = New System.Drawing.Point(171, 24)
        Me.referenciaTextBox.MaxLength = 50
        Me.referenciaTextBox.Name = "referenciaTextBox"
        Me.referenciaTextBox.Size = New System.Drawing.Size(123, 21)
        Me.referenciaTextBox.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(168, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 13)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Referência Salárial"
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel1.Appearance.Options.UseBackColor = True
        Me.FlyoutPanel1.Controls.Add(Me.principalFlyoutPanel)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(13, 209)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.OptionsBeakPanel.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel1.OwnerControl = Me.principalPanel
        Me.FlyoutPanel1.Size = New System.Drawing.Size(815, 102)
        Me.FlyoutPanel1.TabIndex = 37
        '
        'principalFlyoutPanel
        '
        Me.principalFlyoutPanel.Controls.Add(Me.Panel1)
        Me.principalFlyoutPanel.Controls.Add(Me.ToolStrip1)
        Me.principalFlyoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.principalFlyoutPanel.FlyoutPanel = Me.FlyoutPanel1
        Me.principalFlyoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.principalFlyoutPanel.Name = "principalFlyoutPanel"
        Me.principalFlyoutPanel.Size = New System.Drawing.Size(815, 102)
        Me.principalFlyoutPanel.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Location = New System.Drawing.Point(10, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(796, 57)
        Me.Panel1.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.simCheckBox)
        Me.GroupBox3.Controls.Add(Me.naoCheckBox)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(183, 44)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Faixa Salárial Ativa"
        '
        'simCheckBox
        '
        Me.simCheckBox.AutoSize = True
        Me.simCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.simCheckBox.Location = New System.Drawing.Point(9, 20)
        Me.simCheckBox.Name = "simCheckBox"
        Me.simCheckBox.Size = New System.Drawing.Size(42, 17)
        Me.simCheckBox.TabIndex = 8
        Me.simCheckBox.Text = "Sim"
        Me.simCheckBox.UseVisualStyleBackColor = True
        '
        'naoCheckBox
        '
        Me.naoCheckBox.AutoSize = True
        Me.naoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.naoCheckBox.Location = New System.Drawing.Point(57, 20)
        Me.naoCheckBox.Name = "naoCheckBox"
        Me.naoCheckBox.Size = New System.Drawing.Size(45, 17)
        Me.naoCheckBox.TabIndex = 9
        Me.naoCheckBox.Text = "Não"
        Me.naoCheckBox.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.imprimirDetalhadoButton, Me.ToolStripSeparator3, Me.detalhadoButton, Me.ToolStripSeparator2, Me.cancelarRelatorioButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(811, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'imprimirDetalhadoButton
        '
        Me.imprimirDetalhadoButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirDetalhadoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirDetalhadoButton.Name = "imprimirDetalhadoButton"
        Me.imprimirDetalhadoButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirDetalhadoButton.Text = "&Imprimir"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'detalhadoButton
        '
        Me.detalhadoButton.Image = My.Resources.Resources.imprimirButton
        Me.detalhadoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.detalhadoButton.Name = "detalhadoButton"
        Me.detalhadoButton.Size = New System.Drawing.Size(76, 22)
        Me.detalhadoButton.Text = "&Detalhado"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cancelarRelatorioButton
        '
        Me.cancelarRelatorioButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarRelatorioButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarRelatorioButton.Name = "cancelarRelatorioButton"
        Me.cancelarRelatorioButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarRelatorioButton.Text = "&Cancelar"
        '
        'FaixaSalarialForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(858, 188)
        Me.Controls.Add(Me.FlyoutPanel1)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FaixaSalarialForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Faixas Salariais [FaixaSalarialForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalFlyoutPanel.ResumeLayout(False)
        Me.principalFlyoutPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Private WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents ano2TextBox As System.Windows.Forms.TextBox
    Private WithEvents ano1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents porcentagemTextBox As System.Windows.Forms.TextBox
    Private WithEvents anosTextBox As System.Windows.Forms.TextBox
    Private WithEvents mesesTextBox As System.Windows.Forms.TextBox
    Private WithEvents faixaTextBox As System.Windows.Forms.TextBox
    Private WithEvents leiDeReferenciaTextBox As System.Windows.Forms.TextBox
    Private WithEvents valorTextBox As System.Windows.Forms.TextBox
    Private WithEvents observacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents faixaSalarialComboBox As System.Windows.Forms.ComboBox
    Private WithEvents numeroTextBox As System.Windows.Forms.TextBox
    Private WithEvents nivelTextBox As System.Windows.Forms.TextBox
    Private WithEvents estagioTextBox As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents referenciaTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents salarioMinimoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FlyoutPanel1 As DevExpress.Utils.FlyoutPanel
    Friend WithEvents principalFlyoutPanel As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Private WithEvents detalhadoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cancelarRelatorioButton As System.Windows.Forms.ToolStripButton
    Private WithEvents imprimirDetalhadoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents simCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents naoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents importarExcelButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class

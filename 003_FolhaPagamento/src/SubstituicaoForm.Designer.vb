<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubstituicaoForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SubstituicaoForm))
        Me.nomeSubstitutoTextBox = New System.Windows.Forms.TextBox()
        Me.cargoSubstituidoTextBox = New System.Windows.Forms.TextBox()
        Me.salarioSubstituidoTextBox = New System.Windows.Forms.TextBox()
        Me.codigoSubstitutoTextBox = New System.Windows.Forms.TextBox()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.nomeSubstituidoTextBox = New System.Windows.Forms.TextBox()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.codigoSubstituidoTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.faixaSalarialSubstituidoTextBox = New System.Windows.Forms.TextBox()
        Me.cargoDescricaoSubstituidoTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dataFinalTextBox = New System.Windows.Forms.TextBox()
        Me.cargoSubstituirTextBox = New System.Windows.Forms.TextBox()
        Me.cargoSubstituirDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.SalarioSubstitutoTextBox = New System.Windows.Forms.TextBox()
        Me.faixaSalarialSubstitutoTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'nomeSubstitutoTextBox
        '
        Me.nomeSubstitutoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeSubstitutoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeSubstitutoTextBox.Location = New System.Drawing.Point(89, 35)
        Me.nomeSubstitutoTextBox.MaxLength = 255
        Me.nomeSubstitutoTextBox.Name = "nomeSubstitutoTextBox"
        Me.nomeSubstitutoTextBox.ReadOnly = True
        Me.nomeSubstitutoTextBox.Size = New System.Drawing.Size(478, 21)
        Me.nomeSubstitutoTextBox.TabIndex = 2
        '
        'cargoSubstituidoTextBox
        '
        Me.cargoSubstituidoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cargoSubstituidoTextBox.Location = New System.Drawing.Point(9, 78)
        Me.cargoSubstituidoTextBox.MaxLength = 8
        Me.cargoSubstituidoTextBox.Name = "cargoSubstituidoTextBox"
        Me.cargoSubstituidoTextBox.Size = New System.Drawing.Size(79, 21)
        Me.cargoSubstituidoTextBox.TabIndex = 4
        '
        'salarioSubstituidoTextBox
        '
        Me.salarioSubstituidoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.salarioSubstituidoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salarioSubstituidoTextBox.Location = New System.Drawing.Point(495, 78)
        Me.salarioSubstituidoTextBox.MaxLength = 12
        Me.salarioSubstituidoTextBox.Name = "salarioSubstituidoTextBox"
        Me.salarioSubstituidoTextBox.Size = New System.Drawing.Size(74, 21)
        Me.salarioSubstituidoTextBox.TabIndex = 8
        '
        'codigoSubstitutoTextBox
        '
        Me.codigoSubstitutoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoSubstitutoTextBox.Location = New System.Drawing.Point(7, 35)
        Me.codigoSubstitutoTextBox.MaxLength = 8
        Me.codigoSubstitutoTextBox.Name = "codigoSubstitutoTextBox"
        Me.codigoSubstitutoTextBox.Size = New System.Drawing.Size(79, 21)
        Me.codigoSubstitutoTextBox.TabIndex = 1
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'nomeSubstituidoTextBox
        '
        Me.nomeSubstituidoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeSubstituidoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeSubstituidoTextBox.Location = New System.Drawing.Point(91, 35)
        Me.nomeSubstituidoTextBox.Name = "nomeSubstituidoTextBox"
        Me.nomeSubstituidoTextBox.ReadOnly = True
        Me.nomeSubstituidoTextBox.Size = New System.Drawing.Size(478, 21)
        Me.nomeSubstituidoTextBox.TabIndex = 2
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(607, 25)
        Me.botoesToolStrip.TabIndex = 12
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
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'codigoSubstituidoTextBox
        '
        Me.codigoSubstituidoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoSubstituidoTextBox.Location = New System.Drawing.Point(9, 35)
        Me.codigoSubstituidoTextBox.MaxLength = 8
        Me.codigoSubstituidoTextBox.Name = "codigoSubstituidoTextBox"
        Me.codigoSubstituidoTextBox.Size = New System.Drawing.Size(79, 21)
        Me.codigoSubstituidoTextBox.TabIndex = 1
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(6, 62)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(36, 13)
        Me.label1.TabIndex = 3
        Me.label1.Text = "Cargo"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(474, 236)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "* Campos obrigatórios"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Código*"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.Label7)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Location = New System.Drawing.Point(7, 31)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(593, 256)
        Me.principalPanel.TabIndex = 13
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(591, 254)
        Me.ShapeContainer1.TabIndex = 39
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(-1, 0)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(592, 255)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.codigoSubstituidoTextBox)
        Me.GroupBox1.Controls.Add(Me.nomeSubstituidoTextBox)
        Me.GroupBox1.Controls.Add(Me.salarioSubstituidoTextBox)
        Me.GroupBox1.Controls.Add(Me.cargoSubstituidoTextBox)
        Me.GroupBox1.Controls.Add(Me.faixaSalarialSubstituidoTextBox)
        Me.GroupBox1.Controls.Add(Me.cargoDescricaoSubstituidoTextBox)
        Me.GroupBox1.Controls.Add(Me.label3)
        Me.GroupBox1.Controls.Add(Me.label1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(577, 112)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Substituído"
        '
        'faixaSalarialSubstituidoTextBox
        '
        Me.faixaSalarialSubstituidoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixaSalarialSubstituidoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faixaSalarialSubstituidoTextBox.Location = New System.Drawing.Point(438, 78)
        Me.faixaSalarialSubstituidoTextBox.MaxLength = 8
        Me.faixaSalarialSubstituidoTextBox.Name = "faixaSalarialSubstituidoTextBox"
        Me.faixaSalarialSubstituidoTextBox.Size = New System.Drawing.Size(54, 21)
        Me.faixaSalarialSubstituidoTextBox.TabIndex = 7
        '
        'cargoDescricaoSubstituidoTextBox
        '
        Me.cargoDescricaoSubstituidoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cargoDescricaoSubstituidoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cargoDescricaoSubstituidoTextBox.Location = New System.Drawing.Point(91, 78)
        Me.cargoDescricaoSubstituidoTextBox.Name = "cargoDescricaoSubstituidoTextBox"
        Me.cargoDescricaoSubstituidoTextBox.ReadOnly = True
        Me.cargoDescricaoSubstituidoTextBox.Size = New System.Drawing.Size(341, 21)
        Me.cargoDescricaoSubstituidoTextBox.TabIndex = 5
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(6, 19)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(46, 13)
        Me.label3.TabIndex = 0
        Me.label3.Text = "Código*"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(435, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Faixa Salarial"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.codigoSubstitutoTextBox)
        Me.GroupBox2.Controls.Add(Me.nomeSubstitutoTextBox)
        Me.GroupBox2.Controls.Add(Me.dataFinalTextBox)
        Me.GroupBox2.Controls.Add(Me.cargoSubstituirTextBox)
        Me.GroupBox2.Controls.Add(Me.cargoSubstituirDescricaoTextBox)
        Me.GroupBox2.Controls.Add(Me.SalarioSubstitutoTextBox)
        Me.GroupBox2.Controls.Add(Me.faixaSalarialSubstitutoTextBox)
        Me.GroupBox2.Controls.Add(Me.dataInicialTextBox)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 121)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(577, 112)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Substituto"
        '
        'dataFinalTextBox
        '
        Me.dataFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFinalTextBox.Location = New System.Drawing.Point(94, 80)
        Me.dataFinalTextBox.MaxLength = 10
        Me.dataFinalTextBox.Name = "dataFinalTextBox"
        Me.dataFinalTextBox.Size = New System.Drawing.Size(79, 21)
        Me.dataFinalTextBox.TabIndex = 6
        '
        'cargoSubstituirTextBox
        '
        Me.cargoSubstituirTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.cargoSubstituirTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cargoSubstituirTextBox.Location = New System.Drawing.Point(179, 80)
        Me.cargoSubstituirTextBox.MaxLength = 8
        Me.cargoSubstituirTextBox.Name = "cargoSubstituirTextBox"
        Me.cargoSubstituirTextBox.Size = New System.Drawing.Size(54, 21)
        Me.cargoSubstituirTextBox.TabIndex = 8
        '
        'cargoSubstituirDescricaoTextBox
        '
        Me.cargoSubstituirDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cargoSubstituirDescricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cargoSubstituirDescricaoTextBox.Location = New System.Drawing.Point(236, 80)
        Me.cargoSubstituirDescricaoTextBox.Name = "cargoSubstituirDescricaoTextBox"
        Me.cargoSubstituirDescricaoTextBox.ReadOnly = True
        Me.cargoSubstituirDescricaoTextBox.Size = New System.Drawing.Size(196, 21)
        Me.cargoSubstituirDescricaoTextBox.TabIndex = 9
        '
        'SalarioSubstitutoTextBox
        '
        Me.SalarioSubstitutoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.SalarioSubstitutoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalarioSubstitutoTextBox.Location = New System.Drawing.Point(495, 80)
        Me.SalarioSubstitutoTextBox.MaxLength = 12
        Me.SalarioSubstitutoTextBox.Name = "SalarioSubstitutoTextBox"
        Me.SalarioSubstitutoTextBox.Size = New System.Drawing.Size(74, 21)
        Me.SalarioSubstitutoTextBox.TabIndex = 12
        '
        'faixaSalarialSubstitutoTextBox
        '
        Me.faixaSalarialSubstitutoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixaSalarialSubstitutoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faixaSalarialSubstitutoTextBox.Location = New System.Drawing.Point(438, 80)
        Me.faixaSalarialSubstitutoTextBox.MaxLength = 8
        Me.faixaSalarialSubstitutoTextBox.Name = "faixaSalarialSubstitutoTextBox"
        Me.faixaSalarialSubstitutoTextBox.Size = New System.Drawing.Size(54, 21)
        Me.faixaSalarialSubstitutoTextBox.TabIndex = 11
        '
        'dataInicialTextBox
        '
        Me.dataInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicialTextBox.Location = New System.Drawing.Point(9, 80)
        Me.dataInicialTextBox.MaxLength = 10
        Me.dataInicialTextBox.Name = "dataInicialTextBox"
        Me.dataInicialTextBox.Size = New System.Drawing.Size(79, 21)
        Me.dataInicialTextBox.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(91, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Data Final*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Data Inicial*"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(176, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Cargo e Substituir*"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(435, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Faixa Salarial"
        '
        'SubstituicaoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 294)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "SubstituicaoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Substituição de Funcionário [SubstituicaoForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Private WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents nomeSubstitutoTextBox As System.Windows.Forms.TextBox
    Private WithEvents salarioSubstituidoTextBox As System.Windows.Forms.TextBox
    Private WithEvents codigoSubstitutoTextBox As System.Windows.Forms.TextBox
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents nomeSubstituidoTextBox As System.Windows.Forms.TextBox
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Private WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents codigoSubstituidoTextBox As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents faixaSalarialSubstituidoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents cargoSubstituirTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents cargoSubstituirDescricaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents SalarioSubstitutoTextBox As System.Windows.Forms.TextBox
    Private WithEvents faixaSalarialSubstitutoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents cargoDescricaoSubstituidoTextBox As System.Windows.Forms.TextBox
    Private WithEvents cargoSubstituidoTextBox As System.Windows.Forms.TextBox
    Private WithEvents dataFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents dataInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class

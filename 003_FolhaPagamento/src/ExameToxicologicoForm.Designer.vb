<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExameToxicologicoForm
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExameToxicologicoForm))
        Me.laboratorioTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoLaboratorioTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.recusouComboBox = New System.Windows.Forms.ComboBox()
        Me.dataTextBox = New System.Windows.Forms.TextBox()
        Me.exameTextBox = New System.Windows.Forms.TextBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoTextBox = New System.Windows.Forms.TextBox()
        Me.medicoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoMedicoTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'laboratorioTextBox
        '
        Me.laboratorioTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.laboratorioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.laboratorioTextBox.Location = New System.Drawing.Point(12, 67)
        Me.laboratorioTextBox.MaxLength = 14
        Me.laboratorioTextBox.Name = "laboratorioTextBox"
        Me.laboratorioTextBox.Size = New System.Drawing.Size(93, 21)
        Me.laboratorioTextBox.TabIndex = 3
        '
        'descricaoLaboratorioTextBox
        '
        Me.descricaoLaboratorioTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoLaboratorioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoLaboratorioTextBox.Location = New System.Drawing.Point(108, 67)
        Me.descricaoLaboratorioTextBox.MaxLength = 255
        Me.descricaoLaboratorioTextBox.Name = "descricaoLaboratorioTextBox"
        Me.descricaoLaboratorioTextBox.ReadOnly = True
        Me.descricaoLaboratorioTextBox.Size = New System.Drawing.Size(276, 21)
        Me.descricaoLaboratorioTextBox.TabIndex = 5
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(9, 50)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(62, 13)
        Me.label1.TabIndex = 2
        Me.label1.Text = "Laboratório"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.recusouComboBox)
        Me.principalPanel.Controls.Add(Me.dataTextBox)
        Me.principalPanel.Controls.Add(Me.exameTextBox)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.descricaoTextBox)
        Me.principalPanel.Controls.Add(Me.medicoTextBox)
        Me.principalPanel.Controls.Add(Me.descricaoMedicoTextBox)
        Me.principalPanel.Controls.Add(Me.laboratorioTextBox)
        Me.principalPanel.Controls.Add(Me.descricaoLaboratorioTextBox)
        Me.principalPanel.Controls.Add(Me.Label6)
        Me.principalPanel.Controls.Add(Me.Label5)
        Me.principalPanel.Controls.Add(Me.Label3)
        Me.principalPanel.Controls.Add(Me.Label2)
        Me.principalPanel.Controls.Add(Me.Label4)
        Me.principalPanel.Controls.Add(Me.Label7)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Location = New System.Drawing.Point(12, 34)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(746, 111)
        Me.principalPanel.TabIndex = 9
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(744, 109)
        Me.ShapeContainer1.TabIndex = 23
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(739, 104)
        '
        'recusouComboBox
        '
        Me.recusouComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.recusouComboBox.FormattingEnabled = True
        Me.recusouComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.recusouComboBox.Location = New System.Drawing.Point(576, 23)
        Me.recusouComboBox.Name = "recusouComboBox"
        Me.recusouComboBox.Size = New System.Drawing.Size(157, 21)
        Me.recusouComboBox.TabIndex = 21
        '
        'dataTextBox
        '
        Me.dataTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataTextBox.Location = New System.Drawing.Point(483, 23)
        Me.dataTextBox.MaxLength = 14
        Me.dataTextBox.Name = "dataTextBox"
        Me.dataTextBox.Size = New System.Drawing.Size(87, 21)
        Me.dataTextBox.TabIndex = 19
        Me.dataTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'exameTextBox
        '
        Me.exameTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.exameTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exameTextBox.Location = New System.Drawing.Point(390, 23)
        Me.exameTextBox.MaxLength = 11
        Me.exameTextBox.Name = "exameTextBox"
        Me.exameTextBox.Size = New System.Drawing.Size(87, 21)
        Me.exameTextBox.TabIndex = 18
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.Location = New System.Drawing.Point(12, 23)
        Me.codigoTextBox.MaxLength = 14
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(65, 21)
        Me.codigoTextBox.TabIndex = 12
        '
        'descricaoTextBox
        '
        Me.descricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoTextBox.Location = New System.Drawing.Point(80, 23)
        Me.descricaoTextBox.MaxLength = 255
        Me.descricaoTextBox.Name = "descricaoTextBox"
        Me.descricaoTextBox.ReadOnly = True
        Me.descricaoTextBox.Size = New System.Drawing.Size(304, 21)
        Me.descricaoTextBox.TabIndex = 13
        '
        'medicoTextBox
        '
        Me.medicoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.medicoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medicoTextBox.Location = New System.Drawing.Point(390, 67)
        Me.medicoTextBox.MaxLength = 14
        Me.medicoTextBox.Name = "medicoTextBox"
        Me.medicoTextBox.Size = New System.Drawing.Size(65, 21)
        Me.medicoTextBox.TabIndex = 8
        '
        'descricaoMedicoTextBox
        '
        Me.descricaoMedicoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoMedicoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoMedicoTextBox.Location = New System.Drawing.Point(458, 67)
        Me.descricaoMedicoTextBox.MaxLength = 255
        Me.descricaoMedicoTextBox.Name = "descricaoMedicoTextBox"
        Me.descricaoMedicoTextBox.ReadOnly = True
        Me.descricaoMedicoTextBox.Size = New System.Drawing.Size(275, 21)
        Me.descricaoMedicoTextBox.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(573, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(166, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Recusou - se a realizar o exame*"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(480, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Data do Exame*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(387, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Código do Exame"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Trabalhador*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(387, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Médico"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(625, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "* Campos obrigatórios"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.ToolStripSeparator1, Me.pesquisarButton, Me.imprimirButton, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(769, 25)
        Me.botoesToolStrip.TabIndex = 8
        Me.botoesToolStrip.Text = "ToolStrip1"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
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
        'ultimoButton
        '
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = My.Resources.Resources.ultimoButton
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.ToolTipText = "Último Registro"
        '
        'proximoButton
        '
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = My.Resources.Resources.proximoButton
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.ToolTipText = "Próximo Registro"
        '
        'anteriorButton
        '
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = My.Resources.Resources.anteriorButton
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.ToolTipText = "Registro Anterior"
        '
        'primeiroButton
        '
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = My.Resources.Resources.primeiroButton
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.ToolTipText = "Primeiro Registro"
        '
        'ExameToxicologicoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(769, 155)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ExameToxicologicoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exames Toxicológicos - Motorista Profissional  [ExameToxicologicoForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents laboratorioTextBox As System.Windows.Forms.TextBox
    Private WithEvents descricaoLaboratorioTextBox As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents dataTextBox As System.Windows.Forms.TextBox
    Private WithEvents exameTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Private WithEvents descricaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents medicoTextBox As System.Windows.Forms.TextBox
    Private WithEvents descricaoMedicoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents recusouComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class

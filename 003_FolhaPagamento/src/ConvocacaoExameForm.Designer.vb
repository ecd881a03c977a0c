<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConvocacaoExameForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConvocacaoExameForm))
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
        Me.label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nomeFuncionarioTextBox = New System.Windows.Forms.TextBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.dataTextBox = New System.Windows.Forms.TextBox()
        Me.dataDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.codigoFuncionarioTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoExameTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.codigoExameTextBox = New System.Windows.Forms.TextBox()
        Me.horaTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(661, 25)
        Me.botoesToolStrip.TabIndex = 9
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        Me.novoButton.ToolTipText = "Novo (Alt+N)"
        '
        'alterarButton
        '
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        Me.alterarButton.ToolTipText = "Alterar (Alt+A)"
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        Me.salvarButton.ToolTipText = "Salvar (Alt+S)"
        '
        'excluirButton
        '
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        Me.excluirButton.ToolTipText = "Excluir (Alt+E)"
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        Me.cancelarButton.ToolTipText = "Cancelar (Alt+C)"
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
        Me.pesquisarButton.ToolTipText = "Pesquisar (Alt+P)"
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.imprimirButton.ToolTipText = "Imprimir (Alt+I)"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(6, 6)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(46, 13)
        Me.label2.TabIndex = 8
        Me.label2.Text = "Codígo*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(508, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "* Campos obrigatórios"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(427, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Data *"
        '
        'nomeFuncionarioTextBox
        '
        Me.nomeFuncionarioTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeFuncionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeFuncionarioTextBox.Location = New System.Drawing.Point(137, 23)
        Me.nomeFuncionarioTextBox.MaxLength = 255
        Me.nomeFuncionarioTextBox.Name = "nomeFuncionarioTextBox"
        Me.nomeFuncionarioTextBox.ReadOnly = True
        Me.nomeFuncionarioTextBox.Size = New System.Drawing.Size(485, 21)
        Me.nomeFuncionarioTextBox.TabIndex = 6
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.Location = New System.Drawing.Point(9, 23)
        Me.codigoTextBox.MaxLength = 8
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.Size = New System.Drawing.Size(54, 21)
        Me.codigoTextBox.TabIndex = 5
        '
        'dataTextBox
        '
        Me.dataTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataTextBox.Location = New System.Drawing.Point(430, 66)
        Me.dataTextBox.MaxLength = 10
        Me.dataTextBox.Name = "dataTextBox"
        Me.dataTextBox.Size = New System.Drawing.Size(88, 21)
        Me.dataTextBox.TabIndex = 23
        '
        'dataDateTimePicker
        '
        Me.dataDateTimePicker.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataDateTimePicker.Location = New System.Drawing.Point(510, 66)
        Me.dataDateTimePicker.Name = "dataDateTimePicker"
        Me.dataDateTimePicker.Size = New System.Drawing.Size(18, 21)
        Me.dataDateTimePicker.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(66, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Funcionario*"
        '
        'codigoFuncionarioTextBox
        '
        Me.codigoFuncionarioTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoFuncionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoFuncionarioTextBox.Location = New System.Drawing.Point(69, 23)
        Me.codigoFuncionarioTextBox.MaxLength = 8
        Me.codigoFuncionarioTextBox.Name = "codigoFuncionarioTextBox"
        Me.codigoFuncionarioTextBox.Size = New System.Drawing.Size(65, 21)
        Me.codigoFuncionarioTextBox.TabIndex = 26
        '
        'descricaoExameTextBox
        '
        Me.descricaoExameTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoExameTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoExameTextBox.Location = New System.Drawing.Point(66, 67)
        Me.descricaoExameTextBox.MaxLength = 255
        Me.descricaoExameTextBox.Name = "descricaoExameTextBox"
        Me.descricaoExameTextBox.ReadOnly = True
        Me.descricaoExameTextBox.Size = New System.Drawing.Size(358, 21)
        Me.descricaoExameTextBox.TabIndex = 28
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Exame*"
        '
        'codigoExameTextBox
        '
        Me.codigoExameTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoExameTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoExameTextBox.Location = New System.Drawing.Point(9, 67)
        Me.codigoExameTextBox.MaxLength = 8
        Me.codigoExameTextBox.Name = "codigoExameTextBox"
        Me.codigoExameTextBox.Size = New System.Drawing.Size(54, 21)
        Me.codigoExameTextBox.TabIndex = 29
        '
        'horaTextBox
        '
        Me.horaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.horaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.horaTextBox.Location = New System.Drawing.Point(534, 66)
        Me.horaTextBox.MaxLength = 5
        Me.horaTextBox.Name = "horaTextBox"
        Me.horaTextBox.Size = New System.Drawing.Size(88, 21)
        Me.horaTextBox.TabIndex = 31
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(531, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Hora "
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.horaTextBox)
        Me.principalPanel.Controls.Add(Me.codigoExameTextBox)
        Me.principalPanel.Controls.Add(Me.descricaoExameTextBox)
        Me.principalPanel.Controls.Add(Me.codigoFuncionarioTextBox)
        Me.principalPanel.Controls.Add(Me.dataDateTimePicker)
        Me.principalPanel.Controls.Add(Me.dataTextBox)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.nomeFuncionarioTextBox)
        Me.principalPanel.Controls.Add(Me.Label5)
        Me.principalPanel.Controls.Add(Me.Label3)
        Me.principalPanel.Controls.Add(Me.Label1)
        Me.principalPanel.Controls.Add(Me.Label4)
        Me.principalPanel.Controls.Add(Me.Label7)
        Me.principalPanel.Controls.Add(Me.label2)
        Me.principalPanel.Location = New System.Drawing.Point(12, 30)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(634, 110)
        Me.principalPanel.TabIndex = 10
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(627, 103)
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(632, 108)
        Me.ShapeContainer1.TabIndex = 33
        Me.ShapeContainer1.TabStop = False
        '
        'ConvocacaoExameForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(661, 154)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ConvocacaoExameForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Convocação Exame [ConvocacaoExameForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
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
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents nomeFuncionarioTextBox As System.Windows.Forms.TextBox
    Private WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Private WithEvents dataTextBox As System.Windows.Forms.TextBox
    Friend WithEvents dataDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents codigoFuncionarioTextBox As System.Windows.Forms.TextBox
    Private WithEvents descricaoExameTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents codigoExameTextBox As System.Windows.Forms.TextBox
    Private WithEvents horaTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class

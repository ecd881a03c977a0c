<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProgressaoHorizontalForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProgressaoHorizontalForm))
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.valorTextBox = New System.Windows.Forms.TextBox()
        Me.leiDeReferenciaTextBox = New System.Windows.Forms.TextBox()
        Me.faixaTextBox = New System.Windows.Forms.TextBox()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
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
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(406, 115)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "* Campos obrigatórios"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 13)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Observações"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(71, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Valor*"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(6, 6)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(39, 13)
        Me.label1.TabIndex = 1
        Me.label1.Text = "Faixa*"
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(153, 6)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(90, 13)
        Me.label3.TabIndex = 5
        Me.label3.Text = "Lei de Referência"
        '
        'observacaoTextBox
        '
        Me.observacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.observacaoTextBox.Location = New System.Drawing.Point(9, 67)
        Me.observacaoTextBox.MaxLength = 250
        Me.observacaoTextBox.Multiline = True
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.Size = New System.Drawing.Size(511, 44)
        Me.observacaoTextBox.TabIndex = 8
        '
        'valorTextBox
        '
        Me.valorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.valorTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.valorTextBox.Location = New System.Drawing.Point(74, 23)
        Me.valorTextBox.MaxLength = 15
        Me.valorTextBox.Name = "valorTextBox"
        Me.valorTextBox.Size = New System.Drawing.Size(76, 21)
        Me.valorTextBox.TabIndex = 4
        Me.valorTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'leiDeReferenciaTextBox
        '
        Me.leiDeReferenciaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.leiDeReferenciaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.leiDeReferenciaTextBox.Location = New System.Drawing.Point(156, 23)
        Me.leiDeReferenciaTextBox.MaxLength = 50
        Me.leiDeReferenciaTextBox.Name = "leiDeReferenciaTextBox"
        Me.leiDeReferenciaTextBox.Size = New System.Drawing.Size(364, 21)
        Me.leiDeReferenciaTextBox.TabIndex = 6
        '
        'faixaTextBox
        '
        Me.faixaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.faixaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faixaTextBox.Location = New System.Drawing.Point(9, 23)
        Me.faixaTextBox.MaxLength = 15
        Me.faixaTextBox.Name = "faixaTextBox"
        Me.faixaTextBox.Size = New System.Drawing.Size(59, 21)
        Me.faixaTextBox.TabIndex = 2
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.observacaoTextBox)
        Me.principalPanel.Controls.Add(Me.valorTextBox)
        Me.principalPanel.Controls.Add(Me.leiDeReferenciaTextBox)
        Me.principalPanel.Controls.Add(Me.faixaTextBox)
        Me.principalPanel.Controls.Add(Me.Label10)
        Me.principalPanel.Controls.Add(Me.Label14)
        Me.principalPanel.Controls.Add(Me.Label2)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(532, 135)
        Me.principalPanel.TabIndex = 38
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(530, 133)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(525, 128)
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(556, 25)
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
        Me.excluirButton.Visible = False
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
        'ProgressaoHorizontalForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 175)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ProgressaoHorizontalForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Progressão Horizontal - Evolução do Funcionário  [ProgressaoHorizontalForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents observacaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents valorTextBox As System.Windows.Forms.TextBox
    Private WithEvents leiDeReferenciaTextBox As System.Windows.Forms.TextBox
    Private WithEvents faixaTextBox As System.Windows.Forms.TextBox
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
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
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClonarFuncionarioForm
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
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.clonarButton = New System.Windows.Forms.ToolStripButton()
        Me.sairButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.funcionarioLabel = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.firmaLabel = New System.Windows.Forms.Label()
        Me.firmaTextBox = New System.Windows.Forms.TextBox()
        Me.novoCodigoLabel = New System.Windows.Forms.Label()
        Me.novoCodigoTextBox = New System.Windows.Forms.TextBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        'clonarButton
        Me.clonarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cloneDocuments
        Me.clonarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.clonarButton.Name = "clonarButton"
        Me.clonarButton.Size = New System.Drawing.Size(60, 22)
        Me.clonarButton.Text = "&Clonar"
        'sairButton
        Me.sairButton.Image = Global.FolhaPagamento.My.Resources.Resources.Sair
        Me.sairButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.sairButton.Name = "sairButton"
        Me.sairButton.Size = New System.Drawing.Size(50, 22)
        Me.sairButton.Text = "Sai&r"
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.clonarButton, Me.sairButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(470, 25)
        Me.botoesToolStrip.TabIndex = 0
        'funcionarioLabel
        Me.funcionarioLabel.AutoSize = True
        Me.funcionarioLabel.Location = New System.Drawing.Point(4, 4)
        Me.funcionarioLabel.Name = "funcionarioLabel"
        Me.funcionarioLabel.Text = "Funcionário"
        'codigoTextBox
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 20)
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.TabStop = False
        Me.codigoTextBox.Size = New System.Drawing.Size(70, 21)
        Me.codigoTextBox.TabIndex = 2
        'nomeTextBox
        Me.nomeTextBox.Location = New System.Drawing.Point(83, 20)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.TabStop = False
        Me.nomeTextBox.Size = New System.Drawing.Size(362, 21)
        Me.nomeTextBox.TabIndex = 3
        'firmaLabel
        Me.firmaLabel.AutoSize = True
        Me.firmaLabel.Location = New System.Drawing.Point(4, 44)
        Me.firmaLabel.Name = "firmaLabel"
        Me.firmaLabel.Text = "Firma Destino*"
        'firmaTextBox
        Me.firmaTextBox.Location = New System.Drawing.Point(7, 60)
        Me.firmaTextBox.MaxLength = 4
        Me.firmaTextBox.Name = "firmaTextBox"
        Me.firmaTextBox.Size = New System.Drawing.Size(70, 21)
        Me.firmaTextBox.TabIndex = 5
        'novoCodigoLabel
        Me.novoCodigoLabel.AutoSize = True
        Me.novoCodigoLabel.Location = New System.Drawing.Point(80, 44)
        Me.novoCodigoLabel.Name = "novoCodigoLabel"
        Me.novoCodigoLabel.Text = "Novo Código*"
        'novoCodigoTextBox
        Me.novoCodigoTextBox.Location = New System.Drawing.Point(83, 60)
        Me.novoCodigoTextBox.MaxLength = 8
        Me.novoCodigoTextBox.Name = "novoCodigoTextBox"
        Me.novoCodigoTextBox.Size = New System.Drawing.Size(70, 21)
        Me.novoCodigoTextBox.TabIndex = 7
        'obrigatorioLabel
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(330, 84)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.funcionarioLabel)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.firmaLabel)
        Me.principalPanel.Controls.Add(Me.firmaTextBox)
        Me.principalPanel.Controls.Add(Me.novoCodigoLabel)
        Me.principalPanel.Controls.Add(Me.novoCodigoTextBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(456, 104)
        Me.principalPanel.TabIndex = 9
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(454, 102)
        Me.ShapeContainer1.TabIndex = 10
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(449, 97)
        'ClonarFuncionarioForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 140)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "ClonarFuncionarioForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clonar Funcionário [ClonarFuncionarioForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents clonarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents sairButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents funcionarioLabel As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents firmaLabel As System.Windows.Forms.Label
    Friend WithEvents firmaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents novoCodigoLabel As System.Windows.Forms.Label
    Friend WithEvents novoCodigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TempoCovidForm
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
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.funcionarioLabel = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.admissaoLabel = New System.Windows.Forms.Label()
        Me.admissaoTextBox = New System.Windows.Forms.TextBox()
        Me.leiCheckBox = New System.Windows.Forms.CheckBox()
        Me.dataIniLabel = New System.Windows.Forms.Label()
        Me.dataIniTextBox = New System.Windows.Forms.TextBox()
        Me.dataFimLabel = New System.Windows.Forms.Label()
        Me.dataFimTextBox = New System.Windows.Forms.TextBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        'alterarButton
        Me.alterarButton.Image = Global.FolhaPagamento.My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        'salvarButton
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        'cancelarButton
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.alterarButton, Me.salvarButton, Me.cancelarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(500, 25)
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
        Me.nomeTextBox.Size = New System.Drawing.Size(300, 21)
        Me.nomeTextBox.TabIndex = 3
        'admissaoLabel
        Me.admissaoLabel.AutoSize = True
        Me.admissaoLabel.Location = New System.Drawing.Point(386, 4)
        Me.admissaoLabel.Name = "admissaoLabel"
        Me.admissaoLabel.Text = "Admissão"
        'admissaoTextBox
        Me.admissaoTextBox.Location = New System.Drawing.Point(389, 20)
        Me.admissaoTextBox.Name = "admissaoTextBox"
        Me.admissaoTextBox.ReadOnly = True
        Me.admissaoTextBox.TabStop = False
        Me.admissaoTextBox.Size = New System.Drawing.Size(85, 21)
        Me.admissaoTextBox.TabIndex = 5
        'leiCheckBox
        Me.leiCheckBox.AutoSize = True
        Me.leiCheckBox.Location = New System.Drawing.Point(7, 62)
        Me.leiCheckBox.Name = "leiCheckBox"
        Me.leiCheckBox.TabIndex = 6
        Me.leiCheckBox.Text = "Suspende contagem (LC 173/2020)"
        Me.leiCheckBox.UseVisualStyleBackColor = True
        'dataIniLabel
        Me.dataIniLabel.AutoSize = True
        Me.dataIniLabel.Location = New System.Drawing.Point(212, 44)
        Me.dataIniLabel.Name = "dataIniLabel"
        Me.dataIniLabel.Text = "Início*"
        'dataIniTextBox
        Me.dataIniTextBox.Location = New System.Drawing.Point(215, 60)
        Me.dataIniTextBox.MaxLength = 10
        Me.dataIniTextBox.Name = "dataIniTextBox"
        Me.dataIniTextBox.Size = New System.Drawing.Size(85, 21)
        Me.dataIniTextBox.TabIndex = 8
        'dataFimLabel
        Me.dataFimLabel.AutoSize = True
        Me.dataFimLabel.Location = New System.Drawing.Point(303, 44)
        Me.dataFimLabel.Name = "dataFimLabel"
        Me.dataFimLabel.Text = "Fim*"
        'dataFimTextBox
        Me.dataFimTextBox.Location = New System.Drawing.Point(306, 60)
        Me.dataFimTextBox.MaxLength = 10
        Me.dataFimTextBox.Name = "dataFimTextBox"
        Me.dataFimTextBox.Size = New System.Drawing.Size(85, 21)
        Me.dataFimTextBox.TabIndex = 10
        'obrigatorioLabel
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(360, 82)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.funcionarioLabel)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.admissaoLabel)
        Me.principalPanel.Controls.Add(Me.admissaoTextBox)
        Me.principalPanel.Controls.Add(Me.leiCheckBox)
        Me.principalPanel.Controls.Add(Me.dataIniLabel)
        Me.principalPanel.Controls.Add(Me.dataIniTextBox)
        Me.principalPanel.Controls.Add(Me.dataFimLabel)
        Me.principalPanel.Controls.Add(Me.dataFimTextBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(486, 100)
        Me.principalPanel.TabIndex = 12
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(484, 98)
        Me.ShapeContainer1.TabIndex = 13
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(479, 93)
        'TempoCovidForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 136)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "TempoCovidForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tempo de Serviço - LC 173/2020 [TempoCovidForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents funcionarioLabel As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents admissaoLabel As System.Windows.Forms.Label
    Friend WithEvents admissaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents leiCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents dataIniLabel As System.Windows.Forms.Label
    Friend WithEvents dataIniTextBox As System.Windows.Forms.TextBox
    Friend WithEvents dataFimLabel As System.Windows.Forms.Label
    Friend WithEvents dataFimTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
End Class

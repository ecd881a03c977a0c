<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrabalhadorReintegracaoForm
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
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.funcionarioLabel = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.pesquisaFuncionarioButton = New System.Windows.Forms.Button()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.tipoLabel = New System.Windows.Forms.Label()
        Me.tipoComboBox = New System.Windows.Forms.ComboBox()
        Me.dataLabel = New System.Windows.Forms.Label()
        Me.dataTextBox = New System.Windows.Forms.TextBox()
        Me.pagtoJuizoLabel = New System.Windows.Forms.Label()
        Me.pagtoJuizoComboBox = New System.Windows.Forms.ComboBox()
        Me.processoLabel = New System.Windows.Forms.Label()
        Me.processoTextBox = New System.Windows.Forms.TextBox()
        Me.leiLabel = New System.Windows.Forms.Label()
        Me.leiTextBox = New System.Windows.Forms.TextBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        'novoButton
        Me.novoButton.Image = Global.FolhaPagamento.My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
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
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'pesquisarButton
        Me.pesquisarButton.Image = Global.FolhaPagamento.My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.cancelarButton, Me.toolStripSeparator1, Me.pesquisarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(640, 25)
        Me.botoesToolStrip.TabIndex = 0
        'funcionarioLabel
        Me.funcionarioLabel.AutoSize = True
        Me.funcionarioLabel.Location = New System.Drawing.Point(4, 4)
        Me.funcionarioLabel.Name = "funcionarioLabel"
        Me.funcionarioLabel.Text = "Funcionário*"
        'codigoTextBox
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 20)
        Me.codigoTextBox.MaxLength = 8
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(70, 21)
        Me.codigoTextBox.TabIndex = 2
        'pesquisaFuncionarioButton
        Me.pesquisaFuncionarioButton.Location = New System.Drawing.Point(80, 19)
        Me.pesquisaFuncionarioButton.Name = "pesquisaFuncionarioButton"
        Me.pesquisaFuncionarioButton.Size = New System.Drawing.Size(25, 23)
        Me.pesquisaFuncionarioButton.TabIndex = 3
        Me.pesquisaFuncionarioButton.Text = "..."
        Me.pesquisaFuncionarioButton.UseVisualStyleBackColor = True
        'nomeTextBox
        Me.nomeTextBox.Location = New System.Drawing.Point(110, 20)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.TabStop = False
        Me.nomeTextBox.Size = New System.Drawing.Size(505, 21)
        Me.nomeTextBox.TabIndex = 4
        'tipoLabel
        Me.tipoLabel.AutoSize = True
        Me.tipoLabel.Location = New System.Drawing.Point(4, 44)
        Me.tipoLabel.Name = "tipoLabel"
        Me.tipoLabel.Text = "Tipo de Reintegração*"
        'tipoComboBox
        Me.tipoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoComboBox.FormattingEnabled = True
        Me.tipoComboBox.Items.AddRange(New Object() {"1 - Decisão judicial", "2 - Anistia legal", "3 - Reversão de servidor público", "4 - Recondução de servidor público", "5 - Reinclusão de militar", "9 - Outros"})
        Me.tipoComboBox.Location = New System.Drawing.Point(7, 60)
        Me.tipoComboBox.Name = "tipoComboBox"
        Me.tipoComboBox.Size = New System.Drawing.Size(300, 21)
        Me.tipoComboBox.TabIndex = 6
        'dataLabel
        Me.dataLabel.AutoSize = True
        Me.dataLabel.Location = New System.Drawing.Point(310, 44)
        Me.dataLabel.Name = "dataLabel"
        Me.dataLabel.Text = "Data Reintegração*"
        'dataTextBox
        Me.dataTextBox.Location = New System.Drawing.Point(313, 60)
        Me.dataTextBox.MaxLength = 10
        Me.dataTextBox.Name = "dataTextBox"
        Me.dataTextBox.Size = New System.Drawing.Size(90, 21)
        Me.dataTextBox.TabIndex = 8
        'pagtoJuizoLabel
        Me.pagtoJuizoLabel.AutoSize = True
        Me.pagtoJuizoLabel.Location = New System.Drawing.Point(406, 44)
        Me.pagtoJuizoLabel.Name = "pagtoJuizoLabel"
        Me.pagtoJuizoLabel.Text = "Pagamento em Juízo"
        'pagtoJuizoComboBox
        Me.pagtoJuizoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pagtoJuizoComboBox.FormattingEnabled = True
        Me.pagtoJuizoComboBox.Items.AddRange(New Object() {"S - Sim", "N - Não"})
        Me.pagtoJuizoComboBox.Location = New System.Drawing.Point(409, 60)
        Me.pagtoJuizoComboBox.Name = "pagtoJuizoComboBox"
        Me.pagtoJuizoComboBox.Size = New System.Drawing.Size(100, 21)
        Me.pagtoJuizoComboBox.TabIndex = 10
        'processoLabel
        Me.processoLabel.AutoSize = True
        Me.processoLabel.Location = New System.Drawing.Point(4, 84)
        Me.processoLabel.Name = "processoLabel"
        Me.processoLabel.Text = "Nº Processo Judicial"
        'processoTextBox
        Me.processoTextBox.Location = New System.Drawing.Point(7, 100)
        Me.processoTextBox.MaxLength = 20
        Me.processoTextBox.Name = "processoTextBox"
        Me.processoTextBox.Size = New System.Drawing.Size(200, 21)
        Me.processoTextBox.TabIndex = 12
        'leiLabel
        Me.leiLabel.AutoSize = True
        Me.leiLabel.Location = New System.Drawing.Point(210, 84)
        Me.leiLabel.Name = "leiLabel"
        Me.leiLabel.Text = "Nº Lei de Anistia"
        'leiTextBox
        Me.leiTextBox.Location = New System.Drawing.Point(213, 100)
        Me.leiTextBox.MaxLength = 13
        Me.leiTextBox.Name = "leiTextBox"
        Me.leiTextBox.Size = New System.Drawing.Size(150, 21)
        Me.leiTextBox.TabIndex = 14
        'obrigatorioLabel
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(500, 120)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.funcionarioLabel)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.pesquisaFuncionarioButton)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.tipoLabel)
        Me.principalPanel.Controls.Add(Me.tipoComboBox)
        Me.principalPanel.Controls.Add(Me.dataLabel)
        Me.principalPanel.Controls.Add(Me.dataTextBox)
        Me.principalPanel.Controls.Add(Me.pagtoJuizoLabel)
        Me.principalPanel.Controls.Add(Me.pagtoJuizoComboBox)
        Me.principalPanel.Controls.Add(Me.processoLabel)
        Me.principalPanel.Controls.Add(Me.processoTextBox)
        Me.principalPanel.Controls.Add(Me.leiLabel)
        Me.principalPanel.Controls.Add(Me.leiTextBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(626, 140)
        Me.principalPanel.TabIndex = 16
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(624, 138)
        Me.ShapeContainer1.TabIndex = 17
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(619, 133)
        'TrabalhadorReintegracaoForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 176)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "TrabalhadorReintegracaoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reintegração do Trabalhador [TrabalhadorReintegracaoForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents novoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents funcionarioLabel As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents pesquisaFuncionarioButton As System.Windows.Forms.Button
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents tipoLabel As System.Windows.Forms.Label
    Friend WithEvents tipoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents dataLabel As System.Windows.Forms.Label
    Friend WithEvents dataTextBox As System.Windows.Forms.TextBox
    Friend WithEvents pagtoJuizoLabel As System.Windows.Forms.Label
    Friend WithEvents pagtoJuizoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents processoLabel As System.Windows.Forms.Label
    Friend WithEvents processoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents leiLabel As System.Windows.Forms.Label
    Friend WithEvents leiTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
End Class

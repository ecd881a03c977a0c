<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProfissionalSaudeForm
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
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.label1 = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.tipoComboBox = New System.Windows.Forms.ComboBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.cpfTextBox = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.nisTextBox = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.orgaoClasseComboBox = New System.Windows.Forms.ComboBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.ufComboBox = New System.Windows.Forms.ComboBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.numeroInscricaoTextBox = New System.Windows.Forms.TextBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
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
        Me.botoesToolStrip.Size = New System.Drawing.Size(608, 25)
        Me.botoesToolStrip.TabIndex = 19
        Me.novoButton.Image = Global.FolhaPagamento.My.Resources.Resources.novoButton
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        Me.alterarButton.Image = Global.FolhaPagamento.My.Resources.Resources.alterarButton
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        Me.excluirButton.Image = Global.FolhaPagamento.My.Resources.Resources.excluirButton
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = Global.FolhaPagamento.My.Resources.Resources.ultimoButton
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = Global.FolhaPagamento.My.Resources.Resources.proximoButton
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = Global.FolhaPagamento.My.Resources.Resources.anteriorButton
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = Global.FolhaPagamento.My.Resources.Resources.primeiroButton
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        Me.pesquisarButton.Image = Global.FolhaPagamento.My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(4, 4)
        Me.label1.Name = "label1"
        Me.label1.TabIndex = 0
        Me.label1.Text = "Código"
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 20)
        Me.codigoTextBox.MaxLength = 10
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.codigoTextBox.TabIndex = 1
        Me.codigoTextBox.TabStop = False
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(70, 4)
        Me.label2.Name = "label2"
        Me.label2.TabIndex = 2
        Me.label2.Text = "Tipo*"
        '
        'tipoComboBox
        '
        Me.tipoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoComboBox.FormattingEnabled = True
        Me.tipoComboBox.Items.AddRange(New Object() {"Médico", "Engenheiro de Segurança do Trabalho", "Técnico de Segurança do Trabalho", "Outros"})
        Me.tipoComboBox.Location = New System.Drawing.Point(73, 20)
        Me.tipoComboBox.Name = "tipoComboBox"
        Me.tipoComboBox.Size = New System.Drawing.Size(200, 21)
        Me.tipoComboBox.TabIndex = 3
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(276, 4)
        Me.label3.Name = "label3"
        Me.label3.TabIndex = 4
        Me.label3.Text = "Nome*"
        '
        'nomeTextBox
        '
        Me.nomeTextBox.Location = New System.Drawing.Point(279, 20)
        Me.nomeTextBox.MaxLength = 100
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.Size = New System.Drawing.Size(300, 21)
        Me.nomeTextBox.TabIndex = 5
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(4, 44)
        Me.label4.Name = "label4"
        Me.label4.TabIndex = 6
        Me.label4.Text = "CPF*"
        '
        'cpfTextBox
        '
        Me.cpfTextBox.Location = New System.Drawing.Point(7, 60)
        Me.cpfTextBox.MaxLength = 11
        Me.cpfTextBox.Name = "cpfTextBox"
        Me.cpfTextBox.Size = New System.Drawing.Size(100, 21)
        Me.cpfTextBox.TabIndex = 7
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(110, 44)
        Me.label5.Name = "label5"
        Me.label5.TabIndex = 8
        Me.label5.Text = "NIS"
        '
        'nisTextBox
        '
        Me.nisTextBox.Location = New System.Drawing.Point(113, 60)
        Me.nisTextBox.MaxLength = 11
        Me.nisTextBox.Name = "nisTextBox"
        Me.nisTextBox.Size = New System.Drawing.Size(100, 21)
        Me.nisTextBox.TabIndex = 9
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(216, 44)
        Me.label6.Name = "label6"
        Me.label6.TabIndex = 10
        Me.label6.Text = "Órgão de Classe*"
        '
        'orgaoClasseComboBox
        '
        Me.orgaoClasseComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.orgaoClasseComboBox.FormattingEnabled = True
        Me.orgaoClasseComboBox.Items.AddRange(New Object() {"1 - CRM", "4 - CREA", "9 - Outros"})
        Me.orgaoClasseComboBox.Location = New System.Drawing.Point(219, 60)
        Me.orgaoClasseComboBox.Name = "orgaoClasseComboBox"
        Me.orgaoClasseComboBox.Size = New System.Drawing.Size(130, 21)
        Me.orgaoClasseComboBox.TabIndex = 11
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(352, 44)
        Me.label7.Name = "label7"
        Me.label7.TabIndex = 12
        Me.label7.Text = "UF*"
        '
        'ufComboBox
        '
        Me.ufComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ufComboBox.FormattingEnabled = True
        Me.ufComboBox.Items.AddRange(New Object() {"AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"})
        Me.ufComboBox.Location = New System.Drawing.Point(355, 60)
        Me.ufComboBox.Name = "ufComboBox"
        Me.ufComboBox.Size = New System.Drawing.Size(50, 21)
        Me.ufComboBox.TabIndex = 13
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(408, 44)
        Me.label8.Name = "label8"
        Me.label8.TabIndex = 14
        Me.label8.Text = "Nº Inscrição*"
        '
        'numeroInscricaoTextBox
        '
        Me.numeroInscricaoTextBox.Location = New System.Drawing.Point(411, 60)
        Me.numeroInscricaoTextBox.MaxLength = 14
        Me.numeroInscricaoTextBox.Name = "numeroInscricaoTextBox"
        Me.numeroInscricaoTextBox.Size = New System.Drawing.Size(120, 21)
        Me.numeroInscricaoTextBox.TabIndex = 15
        '
        'obrigatorioLabel
        '
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(470, 82)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Size = New System.Drawing.Size(114, 13)
        Me.obrigatorioLabel.TabIndex = 17
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.label2)
        Me.principalPanel.Controls.Add(Me.tipoComboBox)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.label4)
        Me.principalPanel.Controls.Add(Me.cpfTextBox)
        Me.principalPanel.Controls.Add(Me.label5)
        Me.principalPanel.Controls.Add(Me.nisTextBox)
        Me.principalPanel.Controls.Add(Me.label6)
        Me.principalPanel.Controls.Add(Me.orgaoClasseComboBox)
        Me.principalPanel.Controls.Add(Me.label7)
        Me.principalPanel.Controls.Add(Me.ufComboBox)
        Me.principalPanel.Controls.Add(Me.label8)
        Me.principalPanel.Controls.Add(Me.numeroInscricaoTextBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(593, 102)
        Me.principalPanel.TabIndex = 20
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(591, 100)
        Me.ShapeContainer1.TabIndex = 18
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(586, 95)
        '
        'ProfissionalSaudeForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 138)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ProfissionalSaudeForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Profissional de Saúde [ProfissionalSaudeForm]"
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
    Friend WithEvents excluirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents tipoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents cpfTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents nisTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents orgaoClasseComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents ufComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents numeroInscricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SESMTForm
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
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.label1 = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.chapaTextBox = New System.Windows.Forms.TextBox()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.funcaoTextBox = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.cpfTextBox = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.pisTextBox = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.especialidadeTextBox = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.registroClasseTextBox = New System.Windows.Forms.TextBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.orgaoEmissorTextBox = New System.Windows.Forms.TextBox()
        Me.label9 = New System.Windows.Forms.Label()
        Me.vigenciaInicioTextBox = New System.Windows.Forms.TextBox()
        Me.label10 = New System.Windows.Forms.Label()
        Me.vigenciaFimTextBox = New System.Windows.Forms.TextBox()
        Me.ativoCheckBox = New System.Windows.Forms.CheckBox()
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
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(564, 25)
        Me.botoesToolStrip.TabIndex = 19
        Me.novoButton.Image = Global.FolhaPagamento.My.Resources.Resources.novoButton
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Text = "&Novo"
        Me.alterarButton.Image = Global.FolhaPagamento.My.Resources.Resources.alterarButton
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Text = "&Alterar"
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Text = "&Salvar"
        Me.excluirButton.Image = Global.FolhaPagamento.My.Resources.Resources.excluirButton
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Text = "&Excluir"
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Text = "&Cancelar"
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = Global.FolhaPagamento.My.Resources.Resources.ultimoButton
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Text = "Último Registro"
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = Global.FolhaPagamento.My.Resources.Resources.proximoButton
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Text = "Próximo Registro"
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = Global.FolhaPagamento.My.Resources.Resources.anteriorButton
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Text = "Registro Anterior"
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = Global.FolhaPagamento.My.Resources.Resources.primeiroButton
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Text = "Primeiro Registro"
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Text = "&Imprimir"
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        '
        'campos
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(4, 4)
        Me.label1.Name = "label1"
        Me.label1.Text = "Código"
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.TabStop = False
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 20)
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(50, 21)
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(60, 4)
        Me.label2.Name = "label2"
        Me.label2.Text = "Funcionário*"
        Me.chapaTextBox.MaxLength = 10
        Me.chapaTextBox.Location = New System.Drawing.Point(63, 20)
        Me.chapaTextBox.Name = "chapaTextBox"
        Me.chapaTextBox.Size = New System.Drawing.Size(60, 21)
        Me.chapaTextBox.TabIndex = 1
        Me.nomeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.TabStop = False
        Me.nomeTextBox.Location = New System.Drawing.Point(129, 20)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.Size = New System.Drawing.Size(410, 21)
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(4, 44)
        Me.label3.Name = "label3"
        Me.label3.Text = "Função"
        Me.funcaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.funcaoTextBox.ReadOnly = True
        Me.funcaoTextBox.TabStop = False
        Me.funcaoTextBox.Location = New System.Drawing.Point(7, 60)
        Me.funcaoTextBox.Name = "funcaoTextBox"
        Me.funcaoTextBox.Size = New System.Drawing.Size(320, 21)
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(330, 44)
        Me.label4.Name = "label4"
        Me.label4.Text = "CPF"
        Me.cpfTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cpfTextBox.ReadOnly = True
        Me.cpfTextBox.TabStop = False
        Me.cpfTextBox.Location = New System.Drawing.Point(333, 60)
        Me.cpfTextBox.Name = "cpfTextBox"
        Me.cpfTextBox.Size = New System.Drawing.Size(100, 21)
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(436, 44)
        Me.label5.Name = "label5"
        Me.label5.Text = "PIS"
        Me.pisTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pisTextBox.ReadOnly = True
        Me.pisTextBox.TabStop = False
        Me.pisTextBox.Location = New System.Drawing.Point(439, 60)
        Me.pisTextBox.Name = "pisTextBox"
        Me.pisTextBox.Size = New System.Drawing.Size(100, 21)
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(4, 84)
        Me.label6.Name = "label6"
        Me.label6.Text = "Especialidade*"
        Me.especialidadeTextBox.MaxLength = 255
        Me.especialidadeTextBox.Location = New System.Drawing.Point(7, 100)
        Me.especialidadeTextBox.Name = "especialidadeTextBox"
        Me.especialidadeTextBox.Size = New System.Drawing.Size(320, 21)
        Me.especialidadeTextBox.TabIndex = 2
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(330, 84)
        Me.label7.Name = "label7"
        Me.label7.Text = "Reg. Órgão de Classe"
        Me.registroClasseTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.registroClasseTextBox.ReadOnly = True
        Me.registroClasseTextBox.TabStop = False
        Me.registroClasseTextBox.Location = New System.Drawing.Point(333, 100)
        Me.registroClasseTextBox.Name = "registroClasseTextBox"
        Me.registroClasseTextBox.Size = New System.Drawing.Size(100, 21)
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(436, 84)
        Me.label8.Name = "label8"
        Me.label8.Text = "Órgão Emissor"
        Me.orgaoEmissorTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.orgaoEmissorTextBox.ReadOnly = True
        Me.orgaoEmissorTextBox.TabStop = False
        Me.orgaoEmissorTextBox.Location = New System.Drawing.Point(439, 100)
        Me.orgaoEmissorTextBox.Name = "orgaoEmissorTextBox"
        Me.orgaoEmissorTextBox.Size = New System.Drawing.Size(100, 21)
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(4, 124)
        Me.label9.Name = "label9"
        Me.label9.Text = "Vigência Início*"
        Me.vigenciaInicioTextBox.MaxLength = 10
        Me.vigenciaInicioTextBox.Location = New System.Drawing.Point(7, 140)
        Me.vigenciaInicioTextBox.Name = "vigenciaInicioTextBox"
        Me.vigenciaInicioTextBox.Size = New System.Drawing.Size(80, 21)
        Me.vigenciaInicioTextBox.TabIndex = 3
        Me.label10.AutoSize = True
        Me.label10.Location = New System.Drawing.Point(90, 124)
        Me.label10.Name = "label10"
        Me.label10.Text = "Vigência Fim"
        Me.vigenciaFimTextBox.MaxLength = 10
        Me.vigenciaFimTextBox.Location = New System.Drawing.Point(93, 140)
        Me.vigenciaFimTextBox.Name = "vigenciaFimTextBox"
        Me.vigenciaFimTextBox.Size = New System.Drawing.Size(80, 21)
        Me.vigenciaFimTextBox.TabIndex = 4
        Me.ativoCheckBox.AutoSize = True
        Me.ativoCheckBox.Text = "Ativo"
        Me.ativoCheckBox.Location = New System.Drawing.Point(185, 142)
        Me.ativoCheckBox.Name = "ativoCheckBox"
        Me.ativoCheckBox.TabIndex = 5
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(419, 150)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.label2)
        Me.principalPanel.Controls.Add(Me.chapaTextBox)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Controls.Add(Me.funcaoTextBox)
        Me.principalPanel.Controls.Add(Me.label4)
        Me.principalPanel.Controls.Add(Me.cpfTextBox)
        Me.principalPanel.Controls.Add(Me.label5)
        Me.principalPanel.Controls.Add(Me.pisTextBox)
        Me.principalPanel.Controls.Add(Me.label6)
        Me.principalPanel.Controls.Add(Me.especialidadeTextBox)
        Me.principalPanel.Controls.Add(Me.label7)
        Me.principalPanel.Controls.Add(Me.registroClasseTextBox)
        Me.principalPanel.Controls.Add(Me.label8)
        Me.principalPanel.Controls.Add(Me.orgaoEmissorTextBox)
        Me.principalPanel.Controls.Add(Me.label9)
        Me.principalPanel.Controls.Add(Me.vigenciaInicioTextBox)
        Me.principalPanel.Controls.Add(Me.label10)
        Me.principalPanel.Controls.Add(Me.vigenciaFimTextBox)
        Me.principalPanel.Controls.Add(Me.ativoCheckBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(549, 170)
        Me.principalPanel.TabIndex = 20
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(547, 168)
        Me.ShapeContainer1.TabStop = False
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(542, 163)
        '
        'SESMTForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 206)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SESMTForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SESMT - Serviço Especializado em Segurança e Medicina do Trabalho [SESMTForm]"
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
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents chapaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents funcaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents cpfTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents pisTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents especialidadeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents registroClasseTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents orgaoEmissorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label9 As System.Windows.Forms.Label
    Friend WithEvents vigenciaInicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label10 As System.Windows.Forms.Label
    Friend WithEvents vigenciaFimTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ativoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class

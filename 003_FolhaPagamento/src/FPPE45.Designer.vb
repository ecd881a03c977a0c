<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPPE45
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
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.codigoLabel = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.digitoLabel = New System.Windows.Forms.Label()
        Me.digitoTextBox = New System.Windows.Forms.TextBox()
        Me.nomeLabel = New System.Windows.Forms.Label()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.cpfLabel = New System.Windows.Forms.Label()
        Me.cpfTextBox = New System.Windows.Forms.TextBox()
        Me.admissaoLabel = New System.Windows.Forms.Label()
        Me.admissaoTextBox = New System.Windows.Forms.TextBox()
        Me.demissaoLabel = New System.Windows.Forms.Label()
        Me.demissaoTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoLabel = New System.Windows.Forms.Label()
        Me.funcaoTextBox = New System.Windows.Forms.TextBox()
        Me.secaoLabel = New System.Windows.Forms.Label()
        Me.secaoTextBox = New System.Windows.Forms.TextBox()
        Me.atividadeLabel = New System.Windows.Forms.Label()
        Me.atividadeComboBox = New System.Windows.Forms.ComboBox()
        Me.faixaLabel = New System.Windows.Forms.Label()
        Me.faixaTextBox = New System.Windows.Forms.TextBox()
        Me.pesquisaFaixaButton = New System.Windows.Forms.Button()
        Me.salarioLabel = New System.Windows.Forms.Label()
        Me.salarioTextBox = New System.Windows.Forms.TextBox()
        Me.cboLabel = New System.Windows.Forms.Label()
        Me.cboTextBox = New System.Windows.Forms.TextBox()
        Me.previdenciaComplementarCheckBox = New System.Windows.Forms.CheckBox()
        Me.obrigatorioLabel = New System.Windows.Forms.Label()
        Me.jornadaButton = New System.Windows.Forms.Button()
        Me.sindicatoButton = New System.Windows.Forms.Button()
        Me.tempoAnteriorButton = New System.Windows.Forms.Button()
        Me.beneficioButton = New System.Windows.Forms.Button()
        Me.inssButton = New System.Windows.Forms.Button()
        Me.tempoCovidButton = New System.Windows.Forms.Button()
        Me.reintegracaoButton = New System.Windows.Forms.Button()
        Me.lancamentosButton = New System.Windows.Forms.Button()
        Me.clonarButton = New System.Windows.Forms.Button()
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
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'ultimoButton
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = Global.FolhaPagamento.My.Resources.Resources.ultimoButton
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        'proximoButton
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = Global.FolhaPagamento.My.Resources.Resources.proximoButton
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        'anteriorButton
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = Global.FolhaPagamento.My.Resources.Resources.anteriorButton
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        'primeiroButton
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = Global.FolhaPagamento.My.Resources.Resources.primeiroButton
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        'pesquisarButton
        Me.pesquisarButton.Image = Global.FolhaPagamento.My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        'imprimirButton
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.alterarButton, Me.salvarButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(640, 25)
        Me.botoesToolStrip.TabIndex = 0
        'codigoLabel
        Me.codigoLabel.AutoSize = True
        Me.codigoLabel.Location = New System.Drawing.Point(4, 4)
        Me.codigoLabel.Name = "codigoLabel"
        Me.codigoLabel.Text = "Código"
        'codigoTextBox
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 20)
        Me.codigoTextBox.MaxLength = 8
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(70, 21)
        Me.codigoTextBox.TabIndex = 2
        'digitoLabel
        Me.digitoLabel.AutoSize = True
        Me.digitoLabel.Location = New System.Drawing.Point(80, 4)
        Me.digitoLabel.Name = "digitoLabel"
        Me.digitoLabel.Text = "Díg."
        'digitoTextBox
        Me.digitoTextBox.Location = New System.Drawing.Point(83, 20)
        Me.digitoTextBox.Name = "digitoTextBox"
        Me.digitoTextBox.ReadOnly = True
        Me.digitoTextBox.TabStop = False
        Me.digitoTextBox.Size = New System.Drawing.Size(30, 21)
        Me.digitoTextBox.TabIndex = 4
        'nomeLabel
        Me.nomeLabel.AutoSize = True
        Me.nomeLabel.Location = New System.Drawing.Point(116, 4)
        Me.nomeLabel.Name = "nomeLabel"
        Me.nomeLabel.Text = "Nome"
        'nomeTextBox
        Me.nomeTextBox.Location = New System.Drawing.Point(119, 20)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.TabStop = False
        Me.nomeTextBox.Size = New System.Drawing.Size(330, 21)
        Me.nomeTextBox.TabIndex = 6
        'cpfLabel
        Me.cpfLabel.AutoSize = True
        Me.cpfLabel.Location = New System.Drawing.Point(452, 4)
        Me.cpfLabel.Name = "cpfLabel"
        Me.cpfLabel.Text = "CPF"
        'cpfTextBox
        Me.cpfTextBox.Location = New System.Drawing.Point(455, 20)
        Me.cpfTextBox.Name = "cpfTextBox"
        Me.cpfTextBox.ReadOnly = True
        Me.cpfTextBox.TabStop = False
        Me.cpfTextBox.Size = New System.Drawing.Size(160, 21)
        Me.cpfTextBox.TabIndex = 8
        'admissaoLabel
        Me.admissaoLabel.AutoSize = True
        Me.admissaoLabel.Location = New System.Drawing.Point(4, 44)
        Me.admissaoLabel.Name = "admissaoLabel"
        Me.admissaoLabel.Text = "Admissão"
        'admissaoTextBox
        Me.admissaoTextBox.Location = New System.Drawing.Point(7, 60)
        Me.admissaoTextBox.Name = "admissaoTextBox"
        Me.admissaoTextBox.ReadOnly = True
        Me.admissaoTextBox.TabStop = False
        Me.admissaoTextBox.Size = New System.Drawing.Size(80, 21)
        Me.admissaoTextBox.TabIndex = 10
        'demissaoLabel
        Me.demissaoLabel.AutoSize = True
        Me.demissaoLabel.Location = New System.Drawing.Point(90, 44)
        Me.demissaoLabel.Name = "demissaoLabel"
        Me.demissaoLabel.Text = "Demissão"
        'demissaoTextBox
        Me.demissaoTextBox.Location = New System.Drawing.Point(93, 60)
        Me.demissaoTextBox.Name = "demissaoTextBox"
        Me.demissaoTextBox.ReadOnly = True
        Me.demissaoTextBox.TabStop = False
        Me.demissaoTextBox.Size = New System.Drawing.Size(80, 21)
        Me.demissaoTextBox.TabIndex = 12
        'funcaoLabel
        Me.funcaoLabel.AutoSize = True
        Me.funcaoLabel.Location = New System.Drawing.Point(176, 44)
        Me.funcaoLabel.Name = "funcaoLabel"
        Me.funcaoLabel.Text = "Função"
        'funcaoTextBox
        Me.funcaoTextBox.Location = New System.Drawing.Point(179, 60)
        Me.funcaoTextBox.Name = "funcaoTextBox"
        Me.funcaoTextBox.ReadOnly = True
        Me.funcaoTextBox.TabStop = False
        Me.funcaoTextBox.Size = New System.Drawing.Size(360, 21)
        Me.funcaoTextBox.TabIndex = 14
        'secaoLabel
        Me.secaoLabel.AutoSize = True
        Me.secaoLabel.Location = New System.Drawing.Point(542, 44)
        Me.secaoLabel.Name = "secaoLabel"
        Me.secaoLabel.Text = "Seção"
        'secaoTextBox
        Me.secaoTextBox.Location = New System.Drawing.Point(545, 60)
        Me.secaoTextBox.Name = "secaoTextBox"
        Me.secaoTextBox.ReadOnly = True
        Me.secaoTextBox.TabStop = False
        Me.secaoTextBox.Size = New System.Drawing.Size(70, 21)
        Me.secaoTextBox.TabIndex = 16
        'atividadeLabel
        Me.atividadeLabel.AutoSize = True
        Me.atividadeLabel.Location = New System.Drawing.Point(4, 84)
        Me.atividadeLabel.Name = "atividadeLabel"
        Me.atividadeLabel.Text = "Atividade*"
        'atividadeComboBox
        Me.atividadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.atividadeComboBox.FormattingEnabled = True
        Me.atividadeComboBox.Items.AddRange(New Object() {"0 - Ativo", "1 - Demitido", "2 - Afastado", "3 - Segurado"})
        Me.atividadeComboBox.Location = New System.Drawing.Point(7, 100)
        Me.atividadeComboBox.Name = "atividadeComboBox"
        Me.atividadeComboBox.Size = New System.Drawing.Size(150, 21)
        Me.atividadeComboBox.TabIndex = 18
        'faixaLabel
        Me.faixaLabel.AutoSize = True
        Me.faixaLabel.Location = New System.Drawing.Point(160, 84)
        Me.faixaLabel.Name = "faixaLabel"
        Me.faixaLabel.Text = "Faixa Salarial*"
        'faixaTextBox
        Me.faixaTextBox.Location = New System.Drawing.Point(163, 100)
        Me.faixaTextBox.MaxLength = 10
        Me.faixaTextBox.Name = "faixaTextBox"
        Me.faixaTextBox.Size = New System.Drawing.Size(80, 21)
        Me.faixaTextBox.TabIndex = 20
        'pesquisaFaixaButton
        Me.pesquisaFaixaButton.Location = New System.Drawing.Point(246, 99)
        Me.pesquisaFaixaButton.Name = "pesquisaFaixaButton"
        Me.pesquisaFaixaButton.Size = New System.Drawing.Size(25, 23)
        Me.pesquisaFaixaButton.TabIndex = 21
        Me.pesquisaFaixaButton.Text = "..."
        Me.pesquisaFaixaButton.UseVisualStyleBackColor = True
        'salarioLabel
        Me.salarioLabel.AutoSize = True
        Me.salarioLabel.Location = New System.Drawing.Point(274, 84)
        Me.salarioLabel.Name = "salarioLabel"
        Me.salarioLabel.Text = "Salário"
        'salarioTextBox
        Me.salarioTextBox.Location = New System.Drawing.Point(277, 100)
        Me.salarioTextBox.Name = "salarioTextBox"
        Me.salarioTextBox.ReadOnly = True
        Me.salarioTextBox.TabStop = False
        Me.salarioTextBox.Size = New System.Drawing.Size(100, 21)
        Me.salarioTextBox.TabIndex = 23
        'cboLabel
        Me.cboLabel.AutoSize = True
        Me.cboLabel.Location = New System.Drawing.Point(380, 84)
        Me.cboLabel.Name = "cboLabel"
        Me.cboLabel.Text = "CBO"
        'cboTextBox
        Me.cboTextBox.Location = New System.Drawing.Point(383, 100)
        Me.cboTextBox.MaxLength = 6
        Me.cboTextBox.Name = "cboTextBox"
        Me.cboTextBox.Size = New System.Drawing.Size(80, 21)
        Me.cboTextBox.TabIndex = 25
        'previdenciaComplementarCheckBox
        Me.previdenciaComplementarCheckBox.AutoSize = True
        Me.previdenciaComplementarCheckBox.Location = New System.Drawing.Point(470, 102)
        Me.previdenciaComplementarCheckBox.Name = "previdenciaComplementarCheckBox"
        Me.previdenciaComplementarCheckBox.TabIndex = 26
        Me.previdenciaComplementarCheckBox.Text = "Previdência Complementar"
        Me.previdenciaComplementarCheckBox.UseVisualStyleBackColor = True
        'obrigatorioLabel
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(500, 130)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        'jornadaButton
        Me.jornadaButton.Location = New System.Drawing.Point(7, 184)
        Me.jornadaButton.Name = "jornadaButton"
        Me.jornadaButton.Size = New System.Drawing.Size(120, 30)
        Me.jornadaButton.TabIndex = 28
        Me.jornadaButton.Text = "Jornada"
        Me.jornadaButton.UseVisualStyleBackColor = True
        'sindicatoButton
        Me.sindicatoButton.Location = New System.Drawing.Point(133, 184)
        Me.sindicatoButton.Name = "sindicatoButton"
        Me.sindicatoButton.Size = New System.Drawing.Size(120, 30)
        Me.sindicatoButton.TabIndex = 29
        Me.sindicatoButton.Text = "Sindicato"
        Me.sindicatoButton.UseVisualStyleBackColor = True
        'tempoAnteriorButton
        Me.tempoAnteriorButton.Location = New System.Drawing.Point(259, 184)
        Me.tempoAnteriorButton.Name = "tempoAnteriorButton"
        Me.tempoAnteriorButton.Size = New System.Drawing.Size(120, 30)
        Me.tempoAnteriorButton.TabIndex = 30
        Me.tempoAnteriorButton.Text = "Tempo Anterior"
        Me.tempoAnteriorButton.UseVisualStyleBackColor = True
        'beneficioButton
        Me.beneficioButton.Location = New System.Drawing.Point(385, 184)
        Me.beneficioButton.Name = "beneficioButton"
        Me.beneficioButton.Size = New System.Drawing.Size(120, 30)
        Me.beneficioButton.TabIndex = 31
        Me.beneficioButton.Text = "Benefício Prev."
        Me.beneficioButton.UseVisualStyleBackColor = True
        'inssButton
        Me.inssButton.Location = New System.Drawing.Point(511, 184)
        Me.inssButton.Name = "inssButton"
        Me.inssButton.Size = New System.Drawing.Size(120, 30)
        Me.inssButton.TabIndex = 32
        Me.inssButton.Text = "INSS Outras Emp."
        Me.inssButton.UseVisualStyleBackColor = True
        'tempoCovidButton
        Me.tempoCovidButton.Location = New System.Drawing.Point(7, 222)
        Me.tempoCovidButton.Name = "tempoCovidButton"
        Me.tempoCovidButton.Size = New System.Drawing.Size(120, 30)
        Me.tempoCovidButton.TabIndex = 33
        Me.tempoCovidButton.Text = "Tempo Covid"
        Me.tempoCovidButton.UseVisualStyleBackColor = True
        'reintegracaoButton
        Me.reintegracaoButton.Location = New System.Drawing.Point(133, 222)
        Me.reintegracaoButton.Name = "reintegracaoButton"
        Me.reintegracaoButton.Size = New System.Drawing.Size(120, 30)
        Me.reintegracaoButton.TabIndex = 34
        Me.reintegracaoButton.Text = "Reintegração"
        Me.reintegracaoButton.UseVisualStyleBackColor = True
        'lancamentosButton
        Me.lancamentosButton.Location = New System.Drawing.Point(259, 222)
        Me.lancamentosButton.Name = "lancamentosButton"
        Me.lancamentosButton.Size = New System.Drawing.Size(120, 30)
        Me.lancamentosButton.TabIndex = 35
        Me.lancamentosButton.Text = "Lanç. Variáveis"
        Me.lancamentosButton.UseVisualStyleBackColor = True
        'clonarButton
        Me.clonarButton.Location = New System.Drawing.Point(385, 222)
        Me.clonarButton.Name = "clonarButton"
        Me.clonarButton.Size = New System.Drawing.Size(120, 30)
        Me.clonarButton.TabIndex = 36
        Me.clonarButton.Text = "Clonar"
        Me.clonarButton.UseVisualStyleBackColor = True
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.codigoLabel)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.digitoLabel)
        Me.principalPanel.Controls.Add(Me.digitoTextBox)
        Me.principalPanel.Controls.Add(Me.nomeLabel)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.cpfLabel)
        Me.principalPanel.Controls.Add(Me.cpfTextBox)
        Me.principalPanel.Controls.Add(Me.admissaoLabel)
        Me.principalPanel.Controls.Add(Me.admissaoTextBox)
        Me.principalPanel.Controls.Add(Me.demissaoLabel)
        Me.principalPanel.Controls.Add(Me.demissaoTextBox)
        Me.principalPanel.Controls.Add(Me.funcaoLabel)
        Me.principalPanel.Controls.Add(Me.funcaoTextBox)
        Me.principalPanel.Controls.Add(Me.secaoLabel)
        Me.principalPanel.Controls.Add(Me.secaoTextBox)
        Me.principalPanel.Controls.Add(Me.atividadeLabel)
        Me.principalPanel.Controls.Add(Me.atividadeComboBox)
        Me.principalPanel.Controls.Add(Me.faixaLabel)
        Me.principalPanel.Controls.Add(Me.faixaTextBox)
        Me.principalPanel.Controls.Add(Me.pesquisaFaixaButton)
        Me.principalPanel.Controls.Add(Me.salarioLabel)
        Me.principalPanel.Controls.Add(Me.salarioTextBox)
        Me.principalPanel.Controls.Add(Me.cboLabel)
        Me.principalPanel.Controls.Add(Me.cboTextBox)
        Me.principalPanel.Controls.Add(Me.previdenciaComplementarCheckBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(626, 150)
        Me.principalPanel.TabIndex = 37
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(624, 148)
        Me.ShapeContainer1.TabIndex = 38
        Me.ShapeContainer1.TabStop = False
        'principalFrame
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(619, 143)
        'FPPE45
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 262)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.jornadaButton)
        Me.Controls.Add(Me.sindicatoButton)
        Me.Controls.Add(Me.tempoAnteriorButton)
        Me.Controls.Add(Me.beneficioButton)
        Me.Controls.Add(Me.inssButton)
        Me.Controls.Add(Me.tempoCovidButton)
        Me.Controls.Add(Me.reintegracaoButton)
        Me.Controls.Add(Me.lancamentosButton)
        Me.Controls.Add(Me.clonarButton)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FPPE45"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Funcionários [FPPE45]"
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
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ultimoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents proximoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents anteriorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents primeiroButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents pesquisarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents codigoLabel As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents digitoLabel As System.Windows.Forms.Label
    Friend WithEvents digitoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeLabel As System.Windows.Forms.Label
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cpfLabel As System.Windows.Forms.Label
    Friend WithEvents cpfTextBox As System.Windows.Forms.TextBox
    Friend WithEvents admissaoLabel As System.Windows.Forms.Label
    Friend WithEvents admissaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents demissaoLabel As System.Windows.Forms.Label
    Friend WithEvents demissaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents funcaoLabel As System.Windows.Forms.Label
    Friend WithEvents funcaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents secaoLabel As System.Windows.Forms.Label
    Friend WithEvents secaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents atividadeLabel As System.Windows.Forms.Label
    Friend WithEvents atividadeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents faixaLabel As System.Windows.Forms.Label
    Friend WithEvents faixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents pesquisaFaixaButton As System.Windows.Forms.Button
    Friend WithEvents salarioLabel As System.Windows.Forms.Label
    Friend WithEvents salarioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cboLabel As System.Windows.Forms.Label
    Friend WithEvents cboTextBox As System.Windows.Forms.TextBox
    Friend WithEvents previdenciaComplementarCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
    Friend WithEvents jornadaButton As System.Windows.Forms.Button
    Friend WithEvents sindicatoButton As System.Windows.Forms.Button
    Friend WithEvents tempoAnteriorButton As System.Windows.Forms.Button
    Friend WithEvents beneficioButton As System.Windows.Forms.Button
    Friend WithEvents inssButton As System.Windows.Forms.Button
    Friend WithEvents tempoCovidButton As System.Windows.Forms.Button
    Friend WithEvents reintegracaoButton As System.Windows.Forms.Button
    Friend WithEvents lancamentosButton As System.Windows.Forms.Button
    Friend WithEvents clonarButton As System.Windows.Forms.Button
End Class

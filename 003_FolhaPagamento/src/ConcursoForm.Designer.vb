<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConcursoForm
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
        Me.anoTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.numeroTextBox = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.tipoComboBox = New System.Windows.Forms.ComboBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.descricaoTextBox = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.dataTextBox = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.homologadoTextBox = New System.Windows.Forms.TextBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.validadeTextBox = New System.Windows.Forms.TextBox()
        Me.label9 = New System.Windows.Forms.Label()
        Me.prorrogadoDataTextBox = New System.Windows.Forms.TextBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.qtdeProvasTextBox = New System.Windows.Forms.TextBox()
        Me.label12 = New System.Windows.Forms.Label()
        Me.vagasAfroTextBox = New System.Windows.Forms.TextBox()
        Me.label13 = New System.Windows.Forms.Label()
        Me.vagasDefTextBox = New System.Windows.Forms.TextBox()
        Me.label14 = New System.Windows.Forms.Label()
        Me.presidenteTextBox = New System.Windows.Forms.TextBox()
        Me.label15 = New System.Windows.Forms.Label()
        Me.leiTextBox = New System.Windows.Forms.TextBox()
        Me.label16 = New System.Windows.Forms.Label()
        Me.leiProrrogadoTextBox = New System.Windows.Forms.TextBox()
        Me.label17 = New System.Windows.Forms.Label()
        Me.atoTextBox = New System.Windows.Forms.TextBox()
        Me.atoDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.label18 = New System.Windows.Forms.Label()
        Me.atoProrrogadoTextBox = New System.Windows.Forms.TextBox()
        Me.atoProrrogadoDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.label19 = New System.Windows.Forms.Label()
        Me.dataPublicacaoEditalTextBox = New System.Windows.Forms.TextBox()
        Me.label20 = New System.Windows.Forms.Label()
        Me.meioPublicacaoEditalTextBox = New System.Windows.Forms.TextBox()
        Me.label21 = New System.Windows.Forms.Label()
        Me.dataPublicacaoListaTextBox = New System.Windows.Forms.TextBox()
        Me.label22 = New System.Windows.Forms.Label()
        Me.dataAtoHomologacaoTextBox = New System.Windows.Forms.TextBox()
        Me.label23 = New System.Windows.Forms.Label()
        Me.dataValidadeInicialTextBox = New System.Windows.Forms.TextBox()
        Me.label24 = New System.Windows.Forms.Label()
        Me.dataPublicacaoHomologacaoTextBox = New System.Windows.Forms.TextBox()
        Me.label25 = New System.Windows.Forms.Label()
        Me.responsavelHomologacaoTextBox = New System.Windows.Forms.TextBox()
        Me.label26 = New System.Windows.Forms.Label()
        Me.fatorArredondamentoTextBox = New System.Windows.Forms.TextBox()
        Me.permiteAtribPontoCheckBox = New System.Windows.Forms.CheckBox()
        Me.label27 = New System.Windows.Forms.Label()
        Me.observacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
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
        Me.botoesToolStrip.Size = New System.Drawing.Size(571, 25)
        Me.botoesToolStrip.TabIndex = 19
        '
        'novoButton
        '
        Me.novoButton.Image = Global.FolhaPagamento.My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        '
        'alterarButton
        '
        Me.alterarButton.Image = Global.FolhaPagamento.My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        '
        'salvarButton
        '
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'excluirButton
        '
        Me.excluirButton.Image = Global.FolhaPagamento.My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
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
        Me.ultimoButton.Image = Global.FolhaPagamento.My.Resources.Resources.ultimoButton
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        '
        'proximoButton
        '
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = Global.FolhaPagamento.My.Resources.Resources.proximoButton
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        '
        'anteriorButton
        '
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = Global.FolhaPagamento.My.Resources.Resources.anteriorButton
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        '
        'primeiroButton
        '
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = Global.FolhaPagamento.My.Resources.Resources.primeiroButton
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = Global.FolhaPagamento.My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(74, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.label2)
        Me.principalPanel.Controls.Add(Me.anoTextBox)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Controls.Add(Me.numeroTextBox)
        Me.principalPanel.Controls.Add(Me.label4)
        Me.principalPanel.Controls.Add(Me.tipoComboBox)
        Me.principalPanel.Controls.Add(Me.label5)
        Me.principalPanel.Controls.Add(Me.descricaoTextBox)
        Me.principalPanel.Controls.Add(Me.label6)
        Me.principalPanel.Controls.Add(Me.dataTextBox)
        Me.principalPanel.Controls.Add(Me.label7)
        Me.principalPanel.Controls.Add(Me.homologadoTextBox)
        Me.principalPanel.Controls.Add(Me.label8)
        Me.principalPanel.Controls.Add(Me.validadeTextBox)
        Me.principalPanel.Controls.Add(Me.label9)
        Me.principalPanel.Controls.Add(Me.prorrogadoDataTextBox)
        Me.principalPanel.Controls.Add(Me.label11)
        Me.principalPanel.Controls.Add(Me.qtdeProvasTextBox)
        Me.principalPanel.Controls.Add(Me.label12)
        Me.principalPanel.Controls.Add(Me.vagasAfroTextBox)
        Me.principalPanel.Controls.Add(Me.label13)
        Me.principalPanel.Controls.Add(Me.vagasDefTextBox)
        Me.principalPanel.Controls.Add(Me.label14)
        Me.principalPanel.Controls.Add(Me.presidenteTextBox)
        Me.principalPanel.Controls.Add(Me.label15)
        Me.principalPanel.Controls.Add(Me.leiTextBox)
        Me.principalPanel.Controls.Add(Me.label16)
        Me.principalPanel.Controls.Add(Me.leiProrrogadoTextBox)
        Me.principalPanel.Controls.Add(Me.label17)
        Me.principalPanel.Controls.Add(Me.atoTextBox)
        Me.principalPanel.Controls.Add(Me.atoDescricaoTextBox)
        Me.principalPanel.Controls.Add(Me.label18)
        Me.principalPanel.Controls.Add(Me.atoProrrogadoTextBox)
        Me.principalPanel.Controls.Add(Me.atoProrrogadoDescricaoTextBox)
        Me.principalPanel.Controls.Add(Me.label19)
        Me.principalPanel.Controls.Add(Me.dataPublicacaoEditalTextBox)
        Me.principalPanel.Controls.Add(Me.label20)
        Me.principalPanel.Controls.Add(Me.meioPublicacaoEditalTextBox)
        Me.principalPanel.Controls.Add(Me.label21)
        Me.principalPanel.Controls.Add(Me.dataPublicacaoListaTextBox)
        Me.principalPanel.Controls.Add(Me.label22)
        Me.principalPanel.Controls.Add(Me.dataAtoHomologacaoTextBox)
        Me.principalPanel.Controls.Add(Me.label23)
        Me.principalPanel.Controls.Add(Me.dataValidadeInicialTextBox)
        Me.principalPanel.Controls.Add(Me.label24)
        Me.principalPanel.Controls.Add(Me.dataPublicacaoHomologacaoTextBox)
        Me.principalPanel.Controls.Add(Me.label25)
        Me.principalPanel.Controls.Add(Me.responsavelHomologacaoTextBox)
        Me.principalPanel.Controls.Add(Me.label26)
        Me.principalPanel.Controls.Add(Me.fatorArredondamentoTextBox)
        Me.principalPanel.Controls.Add(Me.permiteAtribPontoCheckBox)
        Me.principalPanel.Controls.Add(Me.label27)
        Me.principalPanel.Controls.Add(Me.observacaoTextBox)
        Me.principalPanel.Controls.Add(Me.Label10)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(556, 343)
        Me.principalPanel.TabIndex = 20
        '
        'label1
        '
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
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.codigoTextBox.TabIndex = 1
        Me.codigoTextBox.TabStop = False
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(70, 4)
        Me.label2.Name = "label2"
        Me.label2.TabIndex = 2
        Me.label2.Text = "Ano"
        '
        'anoTextBox
        '
        Me.anoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.anoTextBox.Location = New System.Drawing.Point(73, 20)
        Me.anoTextBox.Name = "anoTextBox"
        Me.anoTextBox.ReadOnly = True
        Me.anoTextBox.Size = New System.Drawing.Size(50, 21)
        Me.anoTextBox.TabIndex = 3
        Me.anoTextBox.TabStop = False
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(126, 4)
        Me.label3.Name = "label3"
        Me.label3.TabIndex = 4
        Me.label3.Text = "Número*"
        '
        'numeroTextBox
        '
        Me.numeroTextBox.Location = New System.Drawing.Point(129, 20)
        Me.numeroTextBox.MaxLength = 9
        Me.numeroTextBox.Name = "numeroTextBox"
        Me.numeroTextBox.Size = New System.Drawing.Size(70, 21)
        Me.numeroTextBox.TabIndex = 5
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(202, 4)
        Me.label4.Name = "label4"
        Me.label4.TabIndex = 6
        Me.label4.Text = "Tipo*"
        '
        'tipoComboBox
        '
        Me.tipoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoComboBox.FormattingEnabled = True
        Me.tipoComboBox.Items.AddRange(New Object() {"1 - Concurso Público", "2 - Processo Seletivo"})
        Me.tipoComboBox.Location = New System.Drawing.Point(205, 20)
        Me.tipoComboBox.Name = "tipoComboBox"
        Me.tipoComboBox.Size = New System.Drawing.Size(341, 21)
        Me.tipoComboBox.TabIndex = 7
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(4, 44)
        Me.label5.Name = "label5"
        Me.label5.TabIndex = 8
        Me.label5.Text = "Descrição*"
        '
        'descricaoTextBox
        '
        Me.descricaoTextBox.Location = New System.Drawing.Point(7, 60)
        Me.descricaoTextBox.MaxLength = 4000
        Me.descricaoTextBox.Name = "descricaoTextBox"
        Me.descricaoTextBox.Size = New System.Drawing.Size(539, 21)
        Me.descricaoTextBox.TabIndex = 9
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(4, 84)
        Me.label6.Name = "label6"
        Me.label6.TabIndex = 10
        Me.label6.Text = "Abertura*"
        '
        'dataTextBox
        '
        Me.dataTextBox.Location = New System.Drawing.Point(7, 100)
        Me.dataTextBox.MaxLength = 10
        Me.dataTextBox.Name = "dataTextBox"
        Me.dataTextBox.Size = New System.Drawing.Size(80, 21)
        Me.dataTextBox.TabIndex = 11
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(90, 84)
        Me.label7.Name = "label7"
        Me.label7.TabIndex = 12
        Me.label7.Text = "Homologação*"
        '
        'homologadoTextBox
        '
        Me.homologadoTextBox.Location = New System.Drawing.Point(93, 100)
        Me.homologadoTextBox.MaxLength = 10
        Me.homologadoTextBox.Name = "homologadoTextBox"
        Me.homologadoTextBox.Size = New System.Drawing.Size(80, 21)
        Me.homologadoTextBox.TabIndex = 13
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(176, 84)
        Me.label8.Name = "label8"
        Me.label8.TabIndex = 14
        Me.label8.Text = "Validade*"
        '
        'validadeTextBox
        '
        Me.validadeTextBox.Location = New System.Drawing.Point(179, 100)
        Me.validadeTextBox.MaxLength = 10
        Me.validadeTextBox.Name = "validadeTextBox"
        Me.validadeTextBox.Size = New System.Drawing.Size(80, 21)
        Me.validadeTextBox.TabIndex = 15
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(262, 84)
        Me.label9.Name = "label9"
        Me.label9.TabIndex = 16
        Me.label9.Text = "Prorrogado até"
        '
        'prorrogadoDataTextBox
        '
        Me.prorrogadoDataTextBox.Location = New System.Drawing.Point(265, 100)
        Me.prorrogadoDataTextBox.MaxLength = 10
        Me.prorrogadoDataTextBox.Name = "prorrogadoDataTextBox"
        Me.prorrogadoDataTextBox.Size = New System.Drawing.Size(80, 21)
        Me.prorrogadoDataTextBox.TabIndex = 17
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.Location = New System.Drawing.Point(348, 84)
        Me.label11.Name = "label11"
        Me.label11.TabIndex = 18
        Me.label11.Text = "Qtde Provas"
        '
        'qtdeProvasTextBox
        '
        Me.qtdeProvasTextBox.Location = New System.Drawing.Point(351, 100)
        Me.qtdeProvasTextBox.MaxLength = 3
        Me.qtdeProvasTextBox.Name = "qtdeProvasTextBox"
        Me.qtdeProvasTextBox.Size = New System.Drawing.Size(60, 21)
        Me.qtdeProvasTextBox.TabIndex = 19
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Location = New System.Drawing.Point(414, 84)
        Me.label12.Name = "label12"
        Me.label12.TabIndex = 20
        Me.label12.Text = "Vagas Afro"
        '
        'vagasAfroTextBox
        '
        Me.vagasAfroTextBox.Location = New System.Drawing.Point(417, 100)
        Me.vagasAfroTextBox.MaxLength = 5
        Me.vagasAfroTextBox.Name = "vagasAfroTextBox"
        Me.vagasAfroTextBox.Size = New System.Drawing.Size(60, 21)
        Me.vagasAfroTextBox.TabIndex = 21
        '
        'label13
        '
        Me.label13.AutoSize = True
        Me.label13.Location = New System.Drawing.Point(480, 84)
        Me.label13.Name = "label13"
        Me.label13.TabIndex = 22
        Me.label13.Text = "Vagas PcD"
        '
        'vagasDefTextBox
        '
        Me.vagasDefTextBox.Location = New System.Drawing.Point(483, 100)
        Me.vagasDefTextBox.MaxLength = 5
        Me.vagasDefTextBox.Name = "vagasDefTextBox"
        Me.vagasDefTextBox.Size = New System.Drawing.Size(63, 21)
        Me.vagasDefTextBox.TabIndex = 23
        '
        'label14
        '
        Me.label14.AutoSize = True
        Me.label14.Location = New System.Drawing.Point(4, 124)
        Me.label14.Name = "label14"
        Me.label14.TabIndex = 24
        Me.label14.Text = "Presidente"
        '
        'presidenteTextBox
        '
        Me.presidenteTextBox.Location = New System.Drawing.Point(7, 140)
        Me.presidenteTextBox.MaxLength = 255
        Me.presidenteTextBox.Name = "presidenteTextBox"
        Me.presidenteTextBox.Size = New System.Drawing.Size(270, 21)
        Me.presidenteTextBox.TabIndex = 25
        '
        'label15
        '
        Me.label15.AutoSize = True
        Me.label15.Location = New System.Drawing.Point(280, 124)
        Me.label15.Name = "label15"
        Me.label15.TabIndex = 26
        Me.label15.Text = "Lei"
        '
        'leiTextBox
        '
        Me.leiTextBox.Location = New System.Drawing.Point(283, 140)
        Me.leiTextBox.MaxLength = 255
        Me.leiTextBox.Name = "leiTextBox"
        Me.leiTextBox.Size = New System.Drawing.Size(130, 21)
        Me.leiTextBox.TabIndex = 27
        '
        'label16
        '
        Me.label16.AutoSize = True
        Me.label16.Location = New System.Drawing.Point(416, 124)
        Me.label16.Name = "label16"
        Me.label16.TabIndex = 28
        Me.label16.Text = "Lei Prorrogação"
        '
        'leiProrrogadoTextBox
        '
        Me.leiProrrogadoTextBox.Location = New System.Drawing.Point(419, 140)
        Me.leiProrrogadoTextBox.MaxLength = 255
        Me.leiProrrogadoTextBox.Name = "leiProrrogadoTextBox"
        Me.leiProrrogadoTextBox.Size = New System.Drawing.Size(127, 21)
        Me.leiProrrogadoTextBox.TabIndex = 29
        '
        'label17
        '
        Me.label17.AutoSize = True
        Me.label17.Location = New System.Drawing.Point(4, 164)
        Me.label17.Name = "label17"
        Me.label17.TabIndex = 30
        Me.label17.Text = "Ato Normativo"
        '
        'atoTextBox
        '
        Me.atoTextBox.Location = New System.Drawing.Point(7, 180)
        Me.atoTextBox.MaxLength = 9
        Me.atoTextBox.Name = "atoTextBox"
        Me.atoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.atoTextBox.TabIndex = 31
        '
        'atoDescricaoTextBox
        '
        Me.atoDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.atoDescricaoTextBox.Location = New System.Drawing.Point(73, 180)
        Me.atoDescricaoTextBox.Name = "atoDescricaoTextBox"
        Me.atoDescricaoTextBox.ReadOnly = True
        Me.atoDescricaoTextBox.Size = New System.Drawing.Size(200, 21)
        Me.atoDescricaoTextBox.TabIndex = 32
        Me.atoDescricaoTextBox.TabStop = False
        '
        'label18
        '
        Me.label18.AutoSize = True
        Me.label18.Location = New System.Drawing.Point(276, 164)
        Me.label18.Name = "label18"
        Me.label18.TabIndex = 33
        Me.label18.Text = "Ato Prorrogação"
        '
        'atoProrrogadoTextBox
        '
        Me.atoProrrogadoTextBox.Location = New System.Drawing.Point(279, 180)
        Me.atoProrrogadoTextBox.MaxLength = 9
        Me.atoProrrogadoTextBox.Name = "atoProrrogadoTextBox"
        Me.atoProrrogadoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.atoProrrogadoTextBox.TabIndex = 34
        '
        'atoProrrogadoDescricaoTextBox
        '
        Me.atoProrrogadoDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.atoProrrogadoDescricaoTextBox.Location = New System.Drawing.Point(345, 180)
        Me.atoProrrogadoDescricaoTextBox.Name = "atoProrrogadoDescricaoTextBox"
        Me.atoProrrogadoDescricaoTextBox.ReadOnly = True
        Me.atoProrrogadoDescricaoTextBox.Size = New System.Drawing.Size(201, 21)
        Me.atoProrrogadoDescricaoTextBox.TabIndex = 35
        Me.atoProrrogadoDescricaoTextBox.TabStop = False
        '
        'label19
        '
        Me.label19.AutoSize = True
        Me.label19.Location = New System.Drawing.Point(4, 204)
        Me.label19.Name = "label19"
        Me.label19.TabIndex = 36
        Me.label19.Text = "Public. Edital"
        '
        'dataPublicacaoEditalTextBox
        '
        Me.dataPublicacaoEditalTextBox.Location = New System.Drawing.Point(7, 220)
        Me.dataPublicacaoEditalTextBox.MaxLength = 10
        Me.dataPublicacaoEditalTextBox.Name = "dataPublicacaoEditalTextBox"
        Me.dataPublicacaoEditalTextBox.Size = New System.Drawing.Size(80, 21)
        Me.dataPublicacaoEditalTextBox.TabIndex = 37
        '
        'label20
        '
        Me.label20.AutoSize = True
        Me.label20.Location = New System.Drawing.Point(90, 204)
        Me.label20.Name = "label20"
        Me.label20.TabIndex = 38
        Me.label20.Text = "Meio de Publicação do Edital"
        '
        'meioPublicacaoEditalTextBox
        '
        Me.meioPublicacaoEditalTextBox.Location = New System.Drawing.Point(93, 220)
        Me.meioPublicacaoEditalTextBox.MaxLength = 255
        Me.meioPublicacaoEditalTextBox.Name = "meioPublicacaoEditalTextBox"
        Me.meioPublicacaoEditalTextBox.Size = New System.Drawing.Size(180, 21)
        Me.meioPublicacaoEditalTextBox.TabIndex = 39
        '
        'label21
        '
        Me.label21.AutoSize = True
        Me.label21.Location = New System.Drawing.Point(276, 204)
        Me.label21.Name = "label21"
        Me.label21.TabIndex = 40
        Me.label21.Text = "Public. Classif."
        '
        'dataPublicacaoListaTextBox
        '
        Me.dataPublicacaoListaTextBox.Location = New System.Drawing.Point(279, 220)
        Me.dataPublicacaoListaTextBox.MaxLength = 10
        Me.dataPublicacaoListaTextBox.Name = "dataPublicacaoListaTextBox"
        Me.dataPublicacaoListaTextBox.Size = New System.Drawing.Size(80, 21)
        Me.dataPublicacaoListaTextBox.TabIndex = 41
        '
        'label22
        '
        Me.label22.AutoSize = True
        Me.label22.Location = New System.Drawing.Point(362, 204)
        Me.label22.Name = "label22"
        Me.label22.TabIndex = 42
        Me.label22.Text = "Ato Homolog."
        '
        'dataAtoHomologacaoTextBox
        '
        Me.dataAtoHomologacaoTextBox.Location = New System.Drawing.Point(365, 220)
        Me.dataAtoHomologacaoTextBox.MaxLength = 10
        Me.dataAtoHomologacaoTextBox.Name = "dataAtoHomologacaoTextBox"
        Me.dataAtoHomologacaoTextBox.Size = New System.Drawing.Size(80, 21)
        Me.dataAtoHomologacaoTextBox.TabIndex = 43
        '
        'label23
        '
        Me.label23.AutoSize = True
        Me.label23.Location = New System.Drawing.Point(448, 204)
        Me.label23.Name = "label23"
        Me.label23.TabIndex = 44
        Me.label23.Text = "Validade Inicial"
        '
        'dataValidadeInicialTextBox
        '
        Me.dataValidadeInicialTextBox.Location = New System.Drawing.Point(451, 220)
        Me.dataValidadeInicialTextBox.MaxLength = 10
        Me.dataValidadeInicialTextBox.Name = "dataValidadeInicialTextBox"
        Me.dataValidadeInicialTextBox.Size = New System.Drawing.Size(95, 21)
        Me.dataValidadeInicialTextBox.TabIndex = 45
        '
        'label24
        '
        Me.label24.AutoSize = True
        Me.label24.Location = New System.Drawing.Point(4, 244)
        Me.label24.Name = "label24"
        Me.label24.TabIndex = 46
        Me.label24.Text = "Public. Homolog."
        '
        'dataPublicacaoHomologacaoTextBox
        '
        Me.dataPublicacaoHomologacaoTextBox.Location = New System.Drawing.Point(7, 260)
        Me.dataPublicacaoHomologacaoTextBox.MaxLength = 10
        Me.dataPublicacaoHomologacaoTextBox.Name = "dataPublicacaoHomologacaoTextBox"
        Me.dataPublicacaoHomologacaoTextBox.Size = New System.Drawing.Size(80, 21)
        Me.dataPublicacaoHomologacaoTextBox.TabIndex = 47
        '
        'label25
        '
        Me.label25.AutoSize = True
        Me.label25.Location = New System.Drawing.Point(90, 244)
        Me.label25.Name = "label25"
        Me.label25.TabIndex = 48
        Me.label25.Text = "Resp. Homolog."
        '
        'responsavelHomologacaoTextBox
        '
        Me.responsavelHomologacaoTextBox.Location = New System.Drawing.Point(93, 260)
        Me.responsavelHomologacaoTextBox.MaxLength = 9
        Me.responsavelHomologacaoTextBox.Name = "responsavelHomologacaoTextBox"
        Me.responsavelHomologacaoTextBox.Size = New System.Drawing.Size(80, 21)
        Me.responsavelHomologacaoTextBox.TabIndex = 49
        '
        'label26
        '
        Me.label26.AutoSize = True
        Me.label26.Location = New System.Drawing.Point(176, 244)
        Me.label26.Name = "label26"
        Me.label26.TabIndex = 50
        Me.label26.Text = "Fator Arredond."
        '
        'fatorArredondamentoTextBox
        '
        Me.fatorArredondamentoTextBox.Location = New System.Drawing.Point(179, 260)
        Me.fatorArredondamentoTextBox.MaxLength = 9
        Me.fatorArredondamentoTextBox.Name = "fatorArredondamentoTextBox"
        Me.fatorArredondamentoTextBox.Size = New System.Drawing.Size(80, 21)
        Me.fatorArredondamentoTextBox.TabIndex = 51
        '
        'permiteAtribPontoCheckBox
        '
        Me.permiteAtribPontoCheckBox.Location = New System.Drawing.Point(268, 260)
        Me.permiteAtribPontoCheckBox.Name = "permiteAtribPontoCheckBox"
        Me.permiteAtribPontoCheckBox.Size = New System.Drawing.Size(250, 21)
        Me.permiteAtribPontoCheckBox.TabIndex = 52
        Me.permiteAtribPontoCheckBox.Text = "Permite atribuir pontos por título"
        Me.permiteAtribPontoCheckBox.UseVisualStyleBackColor = True
        '
        'label27
        '
        Me.label27.AutoSize = True
        Me.label27.Location = New System.Drawing.Point(4, 284)
        Me.label27.Name = "label27"
        Me.label27.TabIndex = 53
        Me.label27.Text = "Observação"
        '
        'observacaoTextBox
        '
        Me.observacaoTextBox.Location = New System.Drawing.Point(7, 300)
        Me.observacaoTextBox.MaxLength = 4000
        Me.observacaoTextBox.Name = "observacaoTextBox"
        Me.observacaoTextBox.Size = New System.Drawing.Size(539, 21)
        Me.observacaoTextBox.TabIndex = 54
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(435, 324)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 13)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "* Campos obrigatórios"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(554, 341)
        Me.ShapeContainer1.TabIndex = 56
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(549, 336)
        '
        'ConcursoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 379)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ConcursoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Concursos [ConcursoForm]"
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
    Friend WithEvents anoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents numeroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents tipoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents descricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents dataTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents homologadoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents validadeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label9 As System.Windows.Forms.Label
    Friend WithEvents prorrogadoDataTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents qtdeProvasTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents vagasAfroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label13 As System.Windows.Forms.Label
    Friend WithEvents vagasDefTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label14 As System.Windows.Forms.Label
    Friend WithEvents presidenteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label15 As System.Windows.Forms.Label
    Friend WithEvents leiTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label16 As System.Windows.Forms.Label
    Friend WithEvents leiProrrogadoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label17 As System.Windows.Forms.Label
    Friend WithEvents atoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents atoDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label18 As System.Windows.Forms.Label
    Friend WithEvents atoProrrogadoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents atoProrrogadoDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label19 As System.Windows.Forms.Label
    Friend WithEvents dataPublicacaoEditalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label20 As System.Windows.Forms.Label
    Friend WithEvents meioPublicacaoEditalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label21 As System.Windows.Forms.Label
    Friend WithEvents dataPublicacaoListaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label22 As System.Windows.Forms.Label
    Friend WithEvents dataAtoHomologacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label23 As System.Windows.Forms.Label
    Friend WithEvents dataValidadeInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label24 As System.Windows.Forms.Label
    Friend WithEvents dataPublicacaoHomologacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label25 As System.Windows.Forms.Label
    Friend WithEvents responsavelHomologacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label26 As System.Windows.Forms.Label
    Friend WithEvents fatorArredondamentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents permiteAtribPontoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents label27 As System.Windows.Forms.Label
    Friend WithEvents observacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResponsavelInformacoesEletronicaForm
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
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.dataNascimentoTextBox = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.tipoComboBox = New System.Windows.Forms.ComboBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.numeroDocumentoTextBox = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.cpfTextBox = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.rgTextBox = New System.Windows.Forms.TextBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.orgaoEmissorTextBox = New System.Windows.Forms.TextBox()
        Me.label9 = New System.Windows.Forms.Label()
        Me.emailTextBox = New System.Windows.Forms.TextBox()
        Me.label10 = New System.Windows.Forms.Label()
        Me.dddCelularTextBox = New System.Windows.Forms.TextBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.celularTextBox = New System.Windows.Forms.TextBox()
        Me.label12 = New System.Windows.Forms.Label()
        Me.dddTextBox = New System.Windows.Forms.TextBox()
        Me.label13 = New System.Windows.Forms.Label()
        Me.telefoneTextBox = New System.Windows.Forms.TextBox()
        Me.label14 = New System.Windows.Forms.Label()
        Me.dataInicioTextBox = New System.Windows.Forms.TextBox()
        Me.label15 = New System.Windows.Forms.Label()
        Me.dataTerminoTextBox = New System.Windows.Forms.TextBox()
        Me.label16 = New System.Windows.Forms.Label()
        Me.cepTextBox = New System.Windows.Forms.TextBox()
        Me.label17 = New System.Windows.Forms.Label()
        Me.logradouroTextBox = New System.Windows.Forms.TextBox()
        Me.label18 = New System.Windows.Forms.Label()
        Me.numeroTextBox = New System.Windows.Forms.TextBox()
        Me.label19 = New System.Windows.Forms.Label()
        Me.complementoTextBox = New System.Windows.Forms.TextBox()
        Me.label20 = New System.Windows.Forms.Label()
        Me.bairroTextBox = New System.Windows.Forms.TextBox()
        Me.label21 = New System.Windows.Forms.Label()
        Me.cidadeTextBox = New System.Windows.Forms.TextBox()
        Me.label22 = New System.Windows.Forms.Label()
        Me.ufComboBox = New System.Windows.Forms.ComboBox()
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
        Me.botoesToolStrip.Size = New System.Drawing.Size(620, 25)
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
        Me.label2.Text = "Nome do Responsável*"
        '
        'nomeTextBox
        '
        Me.nomeTextBox.Location = New System.Drawing.Point(73, 20)
        Me.nomeTextBox.MaxLength = 255
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.Size = New System.Drawing.Size(360, 21)
        Me.nomeTextBox.TabIndex = 3
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(436, 4)
        Me.label3.Name = "label3"
        Me.label3.TabIndex = 4
        Me.label3.Text = "Data Nascimento*"
        '
        'dataNascimentoTextBox
        '
        Me.dataNascimentoTextBox.Location = New System.Drawing.Point(439, 20)
        Me.dataNascimentoTextBox.MaxLength = 10
        Me.dataNascimentoTextBox.Name = "dataNascimentoTextBox"
        Me.dataNascimentoTextBox.Size = New System.Drawing.Size(90, 21)
        Me.dataNascimentoTextBox.TabIndex = 5
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(4, 44)
        Me.label4.Name = "label4"
        Me.label4.TabIndex = 6
        Me.label4.Text = "Tipo*"
        '
        'tipoComboBox
        '
        Me.tipoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoComboBox.FormattingEnabled = True
        Me.tipoComboBox.Items.AddRange(New Object() {"CNPJ", "CEI", "CPF"})
        Me.tipoComboBox.Location = New System.Drawing.Point(7, 60)
        Me.tipoComboBox.Name = "tipoComboBox"
        Me.tipoComboBox.Size = New System.Drawing.Size(70, 21)
        Me.tipoComboBox.TabIndex = 7
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(80, 44)
        Me.label5.Name = "label5"
        Me.label5.TabIndex = 8
        Me.label5.Text = "Nº Documento*"
        '
        'numeroDocumentoTextBox
        '
        Me.numeroDocumentoTextBox.Location = New System.Drawing.Point(83, 60)
        Me.numeroDocumentoTextBox.MaxLength = 15
        Me.numeroDocumentoTextBox.Name = "numeroDocumentoTextBox"
        Me.numeroDocumentoTextBox.Size = New System.Drawing.Size(120, 21)
        Me.numeroDocumentoTextBox.TabIndex = 9
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(206, 44)
        Me.label6.Name = "label6"
        Me.label6.TabIndex = 10
        Me.label6.Text = "CPF*"
        '
        'cpfTextBox
        '
        Me.cpfTextBox.Location = New System.Drawing.Point(209, 60)
        Me.cpfTextBox.MaxLength = 11
        Me.cpfTextBox.Name = "cpfTextBox"
        Me.cpfTextBox.Size = New System.Drawing.Size(100, 21)
        Me.cpfTextBox.TabIndex = 11
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(312, 44)
        Me.label7.Name = "label7"
        Me.label7.TabIndex = 12
        Me.label7.Text = "RG"
        '
        'rgTextBox
        '
        Me.rgTextBox.Location = New System.Drawing.Point(315, 60)
        Me.rgTextBox.MaxLength = 15
        Me.rgTextBox.Name = "rgTextBox"
        Me.rgTextBox.Size = New System.Drawing.Size(100, 21)
        Me.rgTextBox.TabIndex = 13
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(418, 44)
        Me.label8.Name = "label8"
        Me.label8.TabIndex = 14
        Me.label8.Text = "Órgão Emissor"
        '
        'orgaoEmissorTextBox
        '
        Me.orgaoEmissorTextBox.Location = New System.Drawing.Point(421, 60)
        Me.orgaoEmissorTextBox.MaxLength = 3
        Me.orgaoEmissorTextBox.Name = "orgaoEmissorTextBox"
        Me.orgaoEmissorTextBox.Size = New System.Drawing.Size(110, 21)
        Me.orgaoEmissorTextBox.TabIndex = 15
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(4, 84)
        Me.label9.Name = "label9"
        Me.label9.TabIndex = 16
        Me.label9.Text = "E-mail"
        '
        'emailTextBox
        '
        Me.emailTextBox.Location = New System.Drawing.Point(7, 100)
        Me.emailTextBox.MaxLength = 100
        Me.emailTextBox.Name = "emailTextBox"
        Me.emailTextBox.Size = New System.Drawing.Size(250, 21)
        Me.emailTextBox.TabIndex = 17
        Me.label10.AutoSize = True
        Me.label10.Location = New System.Drawing.Point(260, 84)
        Me.label10.Name = "label10"
        Me.label10.TabIndex = 18
        Me.label10.Text = "DDD"
        '
        'dddCelularTextBox
        '
        Me.dddCelularTextBox.Location = New System.Drawing.Point(263, 100)
        Me.dddCelularTextBox.MaxLength = 2
        Me.dddCelularTextBox.Name = "dddCelularTextBox"
        Me.dddCelularTextBox.Size = New System.Drawing.Size(35, 21)
        Me.dddCelularTextBox.TabIndex = 19
        Me.label11.AutoSize = True
        Me.label11.Location = New System.Drawing.Point(301, 84)
        Me.label11.Name = "label11"
        Me.label11.TabIndex = 20
        Me.label11.Text = "Celular"
        '
        'celularTextBox
        '
        Me.celularTextBox.Location = New System.Drawing.Point(304, 100)
        Me.celularTextBox.MaxLength = 9
        Me.celularTextBox.Name = "celularTextBox"
        Me.celularTextBox.Size = New System.Drawing.Size(80, 21)
        Me.celularTextBox.TabIndex = 21
        Me.label12.AutoSize = True
        Me.label12.Location = New System.Drawing.Point(387, 84)
        Me.label12.Name = "label12"
        Me.label12.TabIndex = 22
        Me.label12.Text = "DDD"
        '
        'dddTextBox
        '
        Me.dddTextBox.Location = New System.Drawing.Point(390, 100)
        Me.dddTextBox.MaxLength = 2
        Me.dddTextBox.Name = "dddTextBox"
        Me.dddTextBox.Size = New System.Drawing.Size(35, 21)
        Me.dddTextBox.TabIndex = 23
        Me.label13.AutoSize = True
        Me.label13.Location = New System.Drawing.Point(428, 84)
        Me.label13.Name = "label13"
        Me.label13.TabIndex = 24
        Me.label13.Text = "Telefone"
        '
        'telefoneTextBox
        '
        Me.telefoneTextBox.Location = New System.Drawing.Point(431, 100)
        Me.telefoneTextBox.MaxLength = 9
        Me.telefoneTextBox.Name = "telefoneTextBox"
        Me.telefoneTextBox.Size = New System.Drawing.Size(80, 21)
        Me.telefoneTextBox.TabIndex = 25
        Me.label14.AutoSize = True
        Me.label14.Location = New System.Drawing.Point(4, 124)
        Me.label14.Name = "label14"
        Me.label14.TabIndex = 26
        Me.label14.Text = "Data Início"
        '
        'dataInicioTextBox
        '
        Me.dataInicioTextBox.Location = New System.Drawing.Point(7, 140)
        Me.dataInicioTextBox.MaxLength = 10
        Me.dataInicioTextBox.Name = "dataInicioTextBox"
        Me.dataInicioTextBox.Size = New System.Drawing.Size(90, 21)
        Me.dataInicioTextBox.TabIndex = 27
        Me.label15.AutoSize = True
        Me.label15.Location = New System.Drawing.Point(100, 124)
        Me.label15.Name = "label15"
        Me.label15.TabIndex = 28
        Me.label15.Text = "Data Término"
        '
        'dataTerminoTextBox
        '
        Me.dataTerminoTextBox.Location = New System.Drawing.Point(103, 140)
        Me.dataTerminoTextBox.MaxLength = 10
        Me.dataTerminoTextBox.Name = "dataTerminoTextBox"
        Me.dataTerminoTextBox.Size = New System.Drawing.Size(90, 21)
        Me.dataTerminoTextBox.TabIndex = 29
        Me.label16.AutoSize = True
        Me.label16.Location = New System.Drawing.Point(196, 124)
        Me.label16.Name = "label16"
        Me.label16.TabIndex = 30
        Me.label16.Text = "CEP"
        '
        'cepTextBox
        '
        Me.cepTextBox.Location = New System.Drawing.Point(199, 140)
        Me.cepTextBox.MaxLength = 8
        Me.cepTextBox.Name = "cepTextBox"
        Me.cepTextBox.Size = New System.Drawing.Size(70, 21)
        Me.cepTextBox.TabIndex = 31
        Me.label17.AutoSize = True
        Me.label17.Location = New System.Drawing.Point(272, 124)
        Me.label17.Name = "label17"
        Me.label17.TabIndex = 32
        Me.label17.Text = "Logradouro"
        '
        'logradouroTextBox
        '
        Me.logradouroTextBox.Location = New System.Drawing.Point(275, 140)
        Me.logradouroTextBox.MaxLength = 200
        Me.logradouroTextBox.Name = "logradouroTextBox"
        Me.logradouroTextBox.Size = New System.Drawing.Size(276, 21)
        Me.logradouroTextBox.TabIndex = 33
        Me.label18.AutoSize = True
        Me.label18.Location = New System.Drawing.Point(4, 164)
        Me.label18.Name = "label18"
        Me.label18.TabIndex = 34
        Me.label18.Text = "Número"
        '
        'numeroTextBox
        '
        Me.numeroTextBox.Location = New System.Drawing.Point(7, 180)
        Me.numeroTextBox.MaxLength = 10
        Me.numeroTextBox.Name = "numeroTextBox"
        Me.numeroTextBox.Size = New System.Drawing.Size(60, 21)
        Me.numeroTextBox.TabIndex = 35
        Me.label19.AutoSize = True
        Me.label19.Location = New System.Drawing.Point(70, 164)
        Me.label19.Name = "label19"
        Me.label19.TabIndex = 36
        Me.label19.Text = "Complemento"
        '
        'complementoTextBox
        '
        Me.complementoTextBox.Location = New System.Drawing.Point(73, 180)
        Me.complementoTextBox.MaxLength = 200
        Me.complementoTextBox.Name = "complementoTextBox"
        Me.complementoTextBox.Size = New System.Drawing.Size(150, 21)
        Me.complementoTextBox.TabIndex = 37
        Me.label20.AutoSize = True
        Me.label20.Location = New System.Drawing.Point(226, 164)
        Me.label20.Name = "label20"
        Me.label20.TabIndex = 38
        Me.label20.Text = "Bairro"
        '
        'bairroTextBox
        '
        Me.bairroTextBox.Location = New System.Drawing.Point(229, 180)
        Me.bairroTextBox.MaxLength = 100
        Me.bairroTextBox.Name = "bairroTextBox"
        Me.bairroTextBox.Size = New System.Drawing.Size(150, 21)
        Me.bairroTextBox.TabIndex = 39
        Me.label21.AutoSize = True
        Me.label21.Location = New System.Drawing.Point(382, 164)
        Me.label21.Name = "label21"
        Me.label21.TabIndex = 40
        Me.label21.Text = "Cidade"
        '
        'cidadeTextBox
        '
        Me.cidadeTextBox.Location = New System.Drawing.Point(385, 180)
        Me.cidadeTextBox.MaxLength = 50
        Me.cidadeTextBox.Name = "cidadeTextBox"
        Me.cidadeTextBox.Size = New System.Drawing.Size(150, 21)
        Me.cidadeTextBox.TabIndex = 41
        Me.label22.AutoSize = True
        Me.label22.Location = New System.Drawing.Point(538, 164)
        Me.label22.Name = "label22"
        Me.label22.TabIndex = 42
        Me.label22.Text = "UF"
        '
        'ufComboBox
        '
        Me.ufComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ufComboBox.FormattingEnabled = True
        Me.ufComboBox.Items.AddRange(New Object() {"AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"})
        Me.ufComboBox.Location = New System.Drawing.Point(541, 180)
        Me.ufComboBox.Name = "ufComboBox"
        Me.ufComboBox.Size = New System.Drawing.Size(50, 21)
        Me.ufComboBox.TabIndex = 43
        '
        'obrigatorioLabel
        '
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(482, 202)
        Me.obrigatorioLabel.Name = "obrigatorioLabel"
        Me.obrigatorioLabel.Size = New System.Drawing.Size(114, 13)
        Me.obrigatorioLabel.TabIndex = 45
        Me.obrigatorioLabel.Text = "* Campos obrigatórios"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.label2)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Controls.Add(Me.dataNascimentoTextBox)
        Me.principalPanel.Controls.Add(Me.label4)
        Me.principalPanel.Controls.Add(Me.tipoComboBox)
        Me.principalPanel.Controls.Add(Me.label5)
        Me.principalPanel.Controls.Add(Me.numeroDocumentoTextBox)
        Me.principalPanel.Controls.Add(Me.label6)
        Me.principalPanel.Controls.Add(Me.cpfTextBox)
        Me.principalPanel.Controls.Add(Me.label7)
        Me.principalPanel.Controls.Add(Me.rgTextBox)
        Me.principalPanel.Controls.Add(Me.label8)
        Me.principalPanel.Controls.Add(Me.orgaoEmissorTextBox)
        Me.principalPanel.Controls.Add(Me.label9)
        Me.principalPanel.Controls.Add(Me.emailTextBox)
        Me.principalPanel.Controls.Add(Me.label10)
        Me.principalPanel.Controls.Add(Me.dddCelularTextBox)
        Me.principalPanel.Controls.Add(Me.label11)
        Me.principalPanel.Controls.Add(Me.celularTextBox)
        Me.principalPanel.Controls.Add(Me.label12)
        Me.principalPanel.Controls.Add(Me.dddTextBox)
        Me.principalPanel.Controls.Add(Me.label13)
        Me.principalPanel.Controls.Add(Me.telefoneTextBox)
        Me.principalPanel.Controls.Add(Me.label14)
        Me.principalPanel.Controls.Add(Me.dataInicioTextBox)
        Me.principalPanel.Controls.Add(Me.label15)
        Me.principalPanel.Controls.Add(Me.dataTerminoTextBox)
        Me.principalPanel.Controls.Add(Me.label16)
        Me.principalPanel.Controls.Add(Me.cepTextBox)
        Me.principalPanel.Controls.Add(Me.label17)
        Me.principalPanel.Controls.Add(Me.logradouroTextBox)
        Me.principalPanel.Controls.Add(Me.label18)
        Me.principalPanel.Controls.Add(Me.numeroTextBox)
        Me.principalPanel.Controls.Add(Me.label19)
        Me.principalPanel.Controls.Add(Me.complementoTextBox)
        Me.principalPanel.Controls.Add(Me.label20)
        Me.principalPanel.Controls.Add(Me.bairroTextBox)
        Me.principalPanel.Controls.Add(Me.label21)
        Me.principalPanel.Controls.Add(Me.cidadeTextBox)
        Me.principalPanel.Controls.Add(Me.label22)
        Me.principalPanel.Controls.Add(Me.ufComboBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(605, 222)
        Me.principalPanel.TabIndex = 20
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(603, 220)
        Me.ShapeContainer1.TabIndex = 46
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(598, 215)
        '
        'ResponsavelInformacoesEletronicaForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 258)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ResponsavelInformacoesEletronicaForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro do Responsável pelas Informações Eletrônicas [ResponsavelInformacoesEletronicaForm]"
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
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents dataNascimentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents tipoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents numeroDocumentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents cpfTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents rgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents orgaoEmissorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label9 As System.Windows.Forms.Label
    Friend WithEvents emailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label10 As System.Windows.Forms.Label
    Friend WithEvents dddCelularTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents celularTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents dddTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label13 As System.Windows.Forms.Label
    Friend WithEvents telefoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label14 As System.Windows.Forms.Label
    Friend WithEvents dataInicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label15 As System.Windows.Forms.Label
    Friend WithEvents dataTerminoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label16 As System.Windows.Forms.Label
    Friend WithEvents cepTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label17 As System.Windows.Forms.Label
    Friend WithEvents logradouroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label18 As System.Windows.Forms.Label
    Friend WithEvents numeroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label19 As System.Windows.Forms.Label
    Friend WithEvents complementoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label20 As System.Windows.Forms.Label
    Friend WithEvents bairroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label21 As System.Windows.Forms.Label
    Friend WithEvents cidadeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label22 As System.Windows.Forms.Label
    Friend WithEvents ufComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class

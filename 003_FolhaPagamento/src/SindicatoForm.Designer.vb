<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SindicatoForm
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
        Me.fantasiaTextBox = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.cnpjTextBox = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.codigoEntidadeTextBox = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.tipoContribuicaoTextBox = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.telSindicatoTextBox = New System.Windows.Forms.TextBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.enderecoTextBox = New System.Windows.Forms.TextBox()
        Me.label9 = New System.Windows.Forms.Label()
        Me.numeroTextBox = New System.Windows.Forms.TextBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.complementoTextBox = New System.Windows.Forms.TextBox()
        Me.label12 = New System.Windows.Forms.Label()
        Me.bairroTextBox = New System.Windows.Forms.TextBox()
        Me.label13 = New System.Windows.Forms.Label()
        Me.cepTextBox = New System.Windows.Forms.TextBox()
        Me.label14 = New System.Windows.Forms.Label()
        Me.cidadeTextBox = New System.Windows.Forms.TextBox()
        Me.label15 = New System.Windows.Forms.Label()
        Me.ufComboBox = New System.Windows.Forms.ComboBox()
        Me.label16 = New System.Windows.Forms.Label()
        Me.emailTextBox = New System.Windows.Forms.TextBox()
        Me.label17 = New System.Windows.Forms.Label()
        Me.dadosSindicatoTextBox = New System.Windows.Forms.TextBox()
        Me.label18 = New System.Windows.Forms.Label()
        Me.nomeResponsavelTextBox = New System.Windows.Forms.TextBox()
        Me.label19 = New System.Windows.Forms.Label()
        Me.rgTextBox = New System.Windows.Forms.TextBox()
        Me.label20 = New System.Windows.Forms.Label()
        Me.cpfTextBox = New System.Windows.Forms.TextBox()
        Me.label21 = New System.Windows.Forms.Label()
        Me.telResponsavelTextBox = New System.Windows.Forms.TextBox()
        Me.label22 = New System.Windows.Forms.Label()
        Me.celularTextBox = New System.Windows.Forms.TextBox()
        Me.label23 = New System.Windows.Forms.Label()
        Me.emailResponsavelTextBox = New System.Windows.Forms.TextBox()
        Me.label24 = New System.Windows.Forms.Label()
        Me.dadosResponsavelTextBox = New System.Windows.Forms.TextBox()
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
        Me.botoesToolStrip.Size = New System.Drawing.Size(700, 25)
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
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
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
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Controls.Add(Me.fantasiaTextBox)
        Me.principalPanel.Controls.Add(Me.label4)
        Me.principalPanel.Controls.Add(Me.cnpjTextBox)
        Me.principalPanel.Controls.Add(Me.label5)
        Me.principalPanel.Controls.Add(Me.codigoEntidadeTextBox)
        Me.principalPanel.Controls.Add(Me.label6)
        Me.principalPanel.Controls.Add(Me.tipoContribuicaoTextBox)
        Me.principalPanel.Controls.Add(Me.label7)
        Me.principalPanel.Controls.Add(Me.telSindicatoTextBox)
        Me.principalPanel.Controls.Add(Me.label8)
        Me.principalPanel.Controls.Add(Me.enderecoTextBox)
        Me.principalPanel.Controls.Add(Me.label9)
        Me.principalPanel.Controls.Add(Me.numeroTextBox)
        Me.principalPanel.Controls.Add(Me.label11)
        Me.principalPanel.Controls.Add(Me.complementoTextBox)
        Me.principalPanel.Controls.Add(Me.label12)
        Me.principalPanel.Controls.Add(Me.bairroTextBox)
        Me.principalPanel.Controls.Add(Me.label13)
        Me.principalPanel.Controls.Add(Me.cepTextBox)
        Me.principalPanel.Controls.Add(Me.label14)
        Me.principalPanel.Controls.Add(Me.cidadeTextBox)
        Me.principalPanel.Controls.Add(Me.label15)
        Me.principalPanel.Controls.Add(Me.ufComboBox)
        Me.principalPanel.Controls.Add(Me.label16)
        Me.principalPanel.Controls.Add(Me.emailTextBox)
        Me.principalPanel.Controls.Add(Me.label17)
        Me.principalPanel.Controls.Add(Me.dadosSindicatoTextBox)
        Me.principalPanel.Controls.Add(Me.label18)
        Me.principalPanel.Controls.Add(Me.nomeResponsavelTextBox)
        Me.principalPanel.Controls.Add(Me.label19)
        Me.principalPanel.Controls.Add(Me.rgTextBox)
        Me.principalPanel.Controls.Add(Me.label20)
        Me.principalPanel.Controls.Add(Me.cpfTextBox)
        Me.principalPanel.Controls.Add(Me.label21)
        Me.principalPanel.Controls.Add(Me.telResponsavelTextBox)
        Me.principalPanel.Controls.Add(Me.label22)
        Me.principalPanel.Controls.Add(Me.celularTextBox)
        Me.principalPanel.Controls.Add(Me.label23)
        Me.principalPanel.Controls.Add(Me.emailResponsavelTextBox)
        Me.principalPanel.Controls.Add(Me.label24)
        Me.principalPanel.Controls.Add(Me.dadosResponsavelTextBox)
        Me.principalPanel.Controls.Add(Me.Label10)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(685, 303)
        Me.principalPanel.TabIndex = 20
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(4, 4)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(42, 13)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Código*"
        '
        'codigoTextBox
        '
        Me.codigoTextBox.Location = New System.Drawing.Point(7, 20)
        Me.codigoTextBox.MaxLength = 6
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(60, 21)
        Me.codigoTextBox.TabIndex = 1
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(70, 4)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(30, 13)
        Me.label2.TabIndex = 2
        Me.label2.Text = "Nome*"
        '
        'nomeTextBox
        '
        Me.nomeTextBox.Location = New System.Drawing.Point(73, 20)
        Me.nomeTextBox.MaxLength = 255
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.Size = New System.Drawing.Size(360, 21)
        Me.nomeTextBox.TabIndex = 3
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(436, 4)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(48, 13)
        Me.label3.TabIndex = 4
        Me.label3.Text = "Fantasia"
        '
        'fantasiaTextBox
        '
        Me.fantasiaTextBox.Location = New System.Drawing.Point(439, 20)
        Me.fantasiaTextBox.MaxLength = 255
        Me.fantasiaTextBox.Name = "fantasiaTextBox"
        Me.fantasiaTextBox.Size = New System.Drawing.Size(236, 21)
        Me.fantasiaTextBox.TabIndex = 5
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(4, 44)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(30, 13)
        Me.label4.TabIndex = 6
        Me.label4.Text = "CNPJ*"
        '
        'cnpjTextBox
        '
        Me.cnpjTextBox.Location = New System.Drawing.Point(7, 60)
        Me.cnpjTextBox.MaxLength = 14
        Me.cnpjTextBox.Name = "cnpjTextBox"
        Me.cnpjTextBox.Size = New System.Drawing.Size(130, 21)
        Me.cnpjTextBox.TabIndex = 7
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(140, 44)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(90, 13)
        Me.label5.TabIndex = 8
        Me.label5.Text = "Código Entidade"
        '
        'codigoEntidadeTextBox
        '
        Me.codigoEntidadeTextBox.Location = New System.Drawing.Point(143, 60)
        Me.codigoEntidadeTextBox.MaxLength = 20
        Me.codigoEntidadeTextBox.Name = "codigoEntidadeTextBox"
        Me.codigoEntidadeTextBox.Size = New System.Drawing.Size(120, 21)
        Me.codigoEntidadeTextBox.TabIndex = 9
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(266, 44)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(102, 13)
        Me.label6.TabIndex = 10
        Me.label6.Text = "Tipo Contribuição"
        '
        'tipoContribuicaoTextBox
        '
        Me.tipoContribuicaoTextBox.Location = New System.Drawing.Point(269, 60)
        Me.tipoContribuicaoTextBox.MaxLength = 255
        Me.tipoContribuicaoTextBox.Name = "tipoContribuicaoTextBox"
        Me.tipoContribuicaoTextBox.Size = New System.Drawing.Size(200, 21)
        Me.tipoContribuicaoTextBox.TabIndex = 11
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(472, 44)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(48, 13)
        Me.label7.TabIndex = 12
        Me.label7.Text = "Telefone"
        '
        'telSindicatoTextBox
        '
        Me.telSindicatoTextBox.Location = New System.Drawing.Point(475, 60)
        Me.telSindicatoTextBox.MaxLength = 20
        Me.telSindicatoTextBox.Name = "telSindicatoTextBox"
        Me.telSindicatoTextBox.Size = New System.Drawing.Size(200, 21)
        Me.telSindicatoTextBox.TabIndex = 13
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(4, 84)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(48, 13)
        Me.label8.TabIndex = 14
        Me.label8.Text = "Endereço"
        '
        'enderecoTextBox
        '
        Me.enderecoTextBox.Location = New System.Drawing.Point(7, 100)
        Me.enderecoTextBox.MaxLength = 255
        Me.enderecoTextBox.Name = "enderecoTextBox"
        Me.enderecoTextBox.Size = New System.Drawing.Size(360, 21)
        Me.enderecoTextBox.TabIndex = 15
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(370, 84)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(36, 13)
        Me.label9.TabIndex = 16
        Me.label9.Text = "Número"
        '
        'numeroTextBox
        '
        Me.numeroTextBox.Location = New System.Drawing.Point(373, 100)
        Me.numeroTextBox.MaxLength = 10
        Me.numeroTextBox.Name = "numeroTextBox"
        Me.numeroTextBox.Size = New System.Drawing.Size(60, 21)
        Me.numeroTextBox.TabIndex = 17
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.Location = New System.Drawing.Point(436, 84)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(66, 13)
        Me.label11.TabIndex = 18
        Me.label11.Text = "Complemento"
        '
        'complementoTextBox
        '
        Me.complementoTextBox.Location = New System.Drawing.Point(439, 100)
        Me.complementoTextBox.MaxLength = 255
        Me.complementoTextBox.Name = "complementoTextBox"
        Me.complementoTextBox.Size = New System.Drawing.Size(236, 21)
        Me.complementoTextBox.TabIndex = 19
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Location = New System.Drawing.Point(4, 124)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(36, 13)
        Me.label12.TabIndex = 20
        Me.label12.Text = "Bairro"
        '
        'bairroTextBox
        '
        Me.bairroTextBox.Location = New System.Drawing.Point(7, 140)
        Me.bairroTextBox.MaxLength = 255
        Me.bairroTextBox.Name = "bairroTextBox"
        Me.bairroTextBox.Size = New System.Drawing.Size(200, 21)
        Me.bairroTextBox.TabIndex = 21
        '
        'label13
        '
        Me.label13.AutoSize = True
        Me.label13.Location = New System.Drawing.Point(210, 124)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(20, 13)
        Me.label13.TabIndex = 22
        Me.label13.Text = "CEP"
        '
        'cepTextBox
        '
        Me.cepTextBox.Location = New System.Drawing.Point(213, 140)
        Me.cepTextBox.MaxLength = 8
        Me.cepTextBox.Name = "cepTextBox"
        Me.cepTextBox.Size = New System.Drawing.Size(80, 21)
        Me.cepTextBox.TabIndex = 23
        '
        'label14
        '
        Me.label14.AutoSize = True
        Me.label14.Location = New System.Drawing.Point(296, 124)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(36, 13)
        Me.label14.TabIndex = 24
        Me.label14.Text = "Cidade"
        '
        'cidadeTextBox
        '
        Me.cidadeTextBox.Location = New System.Drawing.Point(299, 140)
        Me.cidadeTextBox.MaxLength = 255
        Me.cidadeTextBox.Name = "cidadeTextBox"
        Me.cidadeTextBox.Size = New System.Drawing.Size(300, 21)
        Me.cidadeTextBox.TabIndex = 25
        '
        'label15
        '
        Me.label15.AutoSize = True
        Me.label15.Location = New System.Drawing.Point(602, 124)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(20, 13)
        Me.label15.TabIndex = 26
        Me.label15.Text = "UF"
        '
        'ufComboBox
        '
        Me.ufComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ufComboBox.FormattingEnabled = True
        Me.ufComboBox.Items.AddRange(New Object() {"AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"})
        Me.ufComboBox.Location = New System.Drawing.Point(605, 140)
        Me.ufComboBox.Name = "ufComboBox"
        Me.ufComboBox.Size = New System.Drawing.Size(70, 21)
        Me.ufComboBox.TabIndex = 27
        '
        'label16
        '
        Me.label16.AutoSize = True
        Me.label16.Location = New System.Drawing.Point(4, 164)
        Me.label16.Name = "label16"
        Me.label16.Size = New System.Drawing.Size(36, 13)
        Me.label16.TabIndex = 28
        Me.label16.Text = "E-mail"
        '
        'emailTextBox
        '
        Me.emailTextBox.Location = New System.Drawing.Point(7, 180)
        Me.emailTextBox.MaxLength = 255
        Me.emailTextBox.Name = "emailTextBox"
        Me.emailTextBox.Size = New System.Drawing.Size(330, 21)
        Me.emailTextBox.TabIndex = 29
        '
        'label17
        '
        Me.label17.AutoSize = True
        Me.label17.Location = New System.Drawing.Point(340, 164)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(108, 13)
        Me.label17.TabIndex = 30
        Me.label17.Text = "Dados do Sindicato"
        '
        'dadosSindicatoTextBox
        '
        Me.dadosSindicatoTextBox.Location = New System.Drawing.Point(343, 180)
        Me.dadosSindicatoTextBox.MaxLength = 255
        Me.dadosSindicatoTextBox.Name = "dadosSindicatoTextBox"
        Me.dadosSindicatoTextBox.Size = New System.Drawing.Size(332, 21)
        Me.dadosSindicatoTextBox.TabIndex = 31
        '
        'label18
        '
        Me.label18.AutoSize = True
        Me.label18.Location = New System.Drawing.Point(4, 204)
        Me.label18.Name = "label18"
        Me.label18.Size = New System.Drawing.Size(114, 13)
        Me.label18.TabIndex = 32
        Me.label18.Text = "Nome do Responsável"
        '
        'nomeResponsavelTextBox
        '
        Me.nomeResponsavelTextBox.Location = New System.Drawing.Point(7, 220)
        Me.nomeResponsavelTextBox.MaxLength = 255
        Me.nomeResponsavelTextBox.Name = "nomeResponsavelTextBox"
        Me.nomeResponsavelTextBox.Size = New System.Drawing.Size(330, 21)
        Me.nomeResponsavelTextBox.TabIndex = 33
        '
        'label19
        '
        Me.label19.AutoSize = True
        Me.label19.Location = New System.Drawing.Point(340, 204)
        Me.label19.Name = "label19"
        Me.label19.Size = New System.Drawing.Size(20, 13)
        Me.label19.TabIndex = 34
        Me.label19.Text = "RG"
        '
        'rgTextBox
        '
        Me.rgTextBox.Location = New System.Drawing.Point(343, 220)
        Me.rgTextBox.MaxLength = 20
        Me.rgTextBox.Name = "rgTextBox"
        Me.rgTextBox.Size = New System.Drawing.Size(100, 21)
        Me.rgTextBox.TabIndex = 35
        '
        'label20
        '
        Me.label20.AutoSize = True
        Me.label20.Location = New System.Drawing.Point(446, 204)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(20, 13)
        Me.label20.TabIndex = 36
        Me.label20.Text = "CPF"
        '
        'cpfTextBox
        '
        Me.cpfTextBox.Location = New System.Drawing.Point(449, 220)
        Me.cpfTextBox.MaxLength = 11
        Me.cpfTextBox.Name = "cpfTextBox"
        Me.cpfTextBox.Size = New System.Drawing.Size(110, 21)
        Me.cpfTextBox.TabIndex = 37
        '
        'label21
        '
        Me.label21.AutoSize = True
        Me.label21.Location = New System.Drawing.Point(562, 204)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(48, 13)
        Me.label21.TabIndex = 38
        Me.label21.Text = "Telefone"
        '
        'telResponsavelTextBox
        '
        Me.telResponsavelTextBox.Location = New System.Drawing.Point(565, 220)
        Me.telResponsavelTextBox.MaxLength = 20
        Me.telResponsavelTextBox.Name = "telResponsavelTextBox"
        Me.telResponsavelTextBox.Size = New System.Drawing.Size(110, 21)
        Me.telResponsavelTextBox.TabIndex = 39
        '
        'label22
        '
        Me.label22.AutoSize = True
        Me.label22.Location = New System.Drawing.Point(4, 244)
        Me.label22.Name = "label22"
        Me.label22.Size = New System.Drawing.Size(42, 13)
        Me.label22.TabIndex = 40
        Me.label22.Text = "Celular"
        '
        'celularTextBox
        '
        Me.celularTextBox.Location = New System.Drawing.Point(7, 260)
        Me.celularTextBox.MaxLength = 20
        Me.celularTextBox.Name = "celularTextBox"
        Me.celularTextBox.Size = New System.Drawing.Size(120, 21)
        Me.celularTextBox.TabIndex = 41
        '
        'label23
        '
        Me.label23.AutoSize = True
        Me.label23.Location = New System.Drawing.Point(130, 244)
        Me.label23.Name = "label23"
        Me.label23.Size = New System.Drawing.Size(126, 13)
        Me.label23.TabIndex = 42
        Me.label23.Text = "E-mail do Responsável"
        '
        'emailResponsavelTextBox
        '
        Me.emailResponsavelTextBox.Location = New System.Drawing.Point(133, 260)
        Me.emailResponsavelTextBox.MaxLength = 255
        Me.emailResponsavelTextBox.Name = "emailResponsavelTextBox"
        Me.emailResponsavelTextBox.Size = New System.Drawing.Size(250, 21)
        Me.emailResponsavelTextBox.TabIndex = 43
        '
        'label24
        '
        Me.label24.AutoSize = True
        Me.label24.Location = New System.Drawing.Point(386, 244)
        Me.label24.Name = "label24"
        Me.label24.Size = New System.Drawing.Size(120, 13)
        Me.label24.TabIndex = 44
        Me.label24.Text = "Dados do Responsável"
        '
        'dadosResponsavelTextBox
        '
        Me.dadosResponsavelTextBox.Location = New System.Drawing.Point(389, 260)
        Me.dadosResponsavelTextBox.MaxLength = 255
        Me.dadosResponsavelTextBox.Name = "dadosResponsavelTextBox"
        Me.dadosResponsavelTextBox.Size = New System.Drawing.Size(286, 21)
        Me.dadosResponsavelTextBox.TabIndex = 45
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(564, 284)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "* Campos obrigatórios"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(683, 301)
        Me.ShapeContainer1.TabIndex = 32
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(678, 296)
        '
        'SindicatoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 339)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SindicatoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Sindicatos [SindicatoForm]"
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
    Friend WithEvents fantasiaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents cnpjTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents codigoEntidadeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents tipoContribuicaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents telSindicatoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents enderecoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label9 As System.Windows.Forms.Label
    Friend WithEvents numeroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents complementoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents bairroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label13 As System.Windows.Forms.Label
    Friend WithEvents cepTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label14 As System.Windows.Forms.Label
    Friend WithEvents cidadeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label15 As System.Windows.Forms.Label
    Friend WithEvents ufComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label16 As System.Windows.Forms.Label
    Friend WithEvents emailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label17 As System.Windows.Forms.Label
    Friend WithEvents dadosSindicatoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label18 As System.Windows.Forms.Label
    Friend WithEvents nomeResponsavelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label19 As System.Windows.Forms.Label
    Friend WithEvents rgTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label20 As System.Windows.Forms.Label
    Friend WithEvents cpfTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label21 As System.Windows.Forms.Label
    Friend WithEvents telResponsavelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label22 As System.Windows.Forms.Label
    Friend WithEvents celularTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label23 As System.Windows.Forms.Label
    Friend WithEvents emailResponsavelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label24 As System.Windows.Forms.Label
    Friend WithEvents dadosResponsavelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TomadorObrasForm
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
        Me.tipoComboBox = New System.Windows.Forms.ComboBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.numeroTextBox = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.nomeTomadorTextBox = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.codigoGPSTextBox = New System.Windows.Forms.TextBox()
        Me.codigoGPSDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.cnaeTextBox = New System.Windows.Forms.TextBox()
        Me.cnaeDescricaoTextBox = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.ratTextBox = New System.Windows.Forms.TextBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.fapTextBox = New System.Windows.Forms.TextBox()
        Me.label9 = New System.Windows.Forms.Label()
        Me.caepfComboBox = New System.Windows.Forms.ComboBox()
        Me.label10 = New System.Windows.Forms.Label()
        Me.controlePontoComboBox = New System.Windows.Forms.ComboBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.contrataAprendizComboBox = New System.Windows.Forms.ComboBox()
        Me.label12 = New System.Windows.Forms.Label()
        Me.tipoContratacaoComboBox = New System.Windows.Forms.ComboBox()
        Me.label13 = New System.Windows.Forms.Label()
        Me.numeroProcessoTextBox = New System.Windows.Forms.TextBox()
        Me.label14 = New System.Windows.Forms.Label()
        Me.responsavelTextBox = New System.Windows.Forms.TextBox()
        Me.label15 = New System.Windows.Forms.Label()
        Me.cpfTextBox = New System.Windows.Forms.TextBox()
        Me.label16 = New System.Windows.Forms.Label()
        Me.dataEmissaoTextBox = New System.Windows.Forms.TextBox()
        Me.label17 = New System.Windows.Forms.Label()
        Me.numeroProfTextBox = New System.Windows.Forms.TextBox()
        Me.label18 = New System.Windows.Forms.Label()
        Me.tipoProfTextBox = New System.Windows.Forms.TextBox()
        Me.label19 = New System.Windows.Forms.Label()
        Me.ufProfTextBox = New System.Windows.Forms.TextBox()
        Me.label20 = New System.Windows.Forms.Label()
        Me.enderecoTextBox = New System.Windows.Forms.TextBox()
        Me.label21 = New System.Windows.Forms.Label()
        Me.numeroCasaTextBox = New System.Windows.Forms.TextBox()
        Me.label22 = New System.Windows.Forms.Label()
        Me.complementoTextBox = New System.Windows.Forms.TextBox()
        Me.label23 = New System.Windows.Forms.Label()
        Me.bairroTextBox = New System.Windows.Forms.TextBox()
        Me.label24 = New System.Windows.Forms.Label()
        Me.codigoMunicipioTextBox = New System.Windows.Forms.TextBox()
        Me.municipioTextBox = New System.Windows.Forms.TextBox()
        Me.label25 = New System.Windows.Forms.Label()
        Me.cepTextBox = New System.Windows.Forms.TextBox()
        Me.label26 = New System.Windows.Forms.Label()
        Me.emailTextBox = New System.Windows.Forms.TextBox()
        Me.label27 = New System.Windows.Forms.Label()
        Me.dddCelularTextBox = New System.Windows.Forms.TextBox()
        Me.label28 = New System.Windows.Forms.Label()
        Me.celularTextBox = New System.Windows.Forms.TextBox()
        Me.label29 = New System.Windows.Forms.Label()
        Me.dddTelefoneTextBox = New System.Windows.Forms.TextBox()
        Me.label30 = New System.Windows.Forms.Label()
        Me.telefoneTextBox = New System.Windows.Forms.TextBox()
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
        Me.botoesToolStrip.Size = New System.Drawing.Size(624, 25)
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
        Me.label2.Text = "Tipo*"
        Me.tipoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoComboBox.Items.AddRange(New Object() {"0 - CNPJ", "1 - CEI"})
        Me.tipoComboBox.Location = New System.Drawing.Point(63, 20)
        Me.tipoComboBox.Name = "tipoComboBox"
        Me.tipoComboBox.Size = New System.Drawing.Size(80, 21)
        Me.tipoComboBox.TabIndex = 1
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(146, 4)
        Me.label3.Name = "label3"
        Me.label3.Text = "Número*"
        Me.numeroTextBox.MaxLength = 14
        Me.numeroTextBox.Location = New System.Drawing.Point(149, 20)
        Me.numeroTextBox.Name = "numeroTextBox"
        Me.numeroTextBox.Size = New System.Drawing.Size(120, 21)
        Me.numeroTextBox.TabIndex = 2
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(272, 4)
        Me.label4.Name = "label4"
        Me.label4.Text = "Nome do Tomador*"
        Me.nomeTomadorTextBox.MaxLength = 255
        Me.nomeTomadorTextBox.Location = New System.Drawing.Point(275, 20)
        Me.nomeTomadorTextBox.Name = "nomeTomadorTextBox"
        Me.nomeTomadorTextBox.Size = New System.Drawing.Size(324, 21)
        Me.nomeTomadorTextBox.TabIndex = 3
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(4, 44)
        Me.label5.Name = "label5"
        Me.label5.Text = "Código GPS"
        Me.codigoGPSTextBox.MaxLength = 4
        Me.codigoGPSTextBox.Location = New System.Drawing.Point(7, 60)
        Me.codigoGPSTextBox.Name = "codigoGPSTextBox"
        Me.codigoGPSTextBox.Size = New System.Drawing.Size(50, 21)
        Me.codigoGPSTextBox.TabIndex = 4
        Me.codigoGPSDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.codigoGPSDescricaoTextBox.ReadOnly = True
        Me.codigoGPSDescricaoTextBox.TabStop = False
        Me.codigoGPSDescricaoTextBox.Location = New System.Drawing.Point(63, 60)
        Me.codigoGPSDescricaoTextBox.Name = "codigoGPSDescricaoTextBox"
        Me.codigoGPSDescricaoTextBox.Size = New System.Drawing.Size(250, 21)
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(316, 44)
        Me.label6.Name = "label6"
        Me.label6.Text = "CNAE Preponderante"
        Me.cnaeTextBox.MaxLength = 50
        Me.cnaeTextBox.Location = New System.Drawing.Point(319, 60)
        Me.cnaeTextBox.Name = "cnaeTextBox"
        Me.cnaeTextBox.Size = New System.Drawing.Size(80, 21)
        Me.cnaeTextBox.TabIndex = 5
        Me.cnaeDescricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cnaeDescricaoTextBox.ReadOnly = True
        Me.cnaeDescricaoTextBox.TabStop = False
        Me.cnaeDescricaoTextBox.Location = New System.Drawing.Point(405, 60)
        Me.cnaeDescricaoTextBox.Name = "cnaeDescricaoTextBox"
        Me.cnaeDescricaoTextBox.Size = New System.Drawing.Size(194, 21)
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(4, 84)
        Me.label7.Name = "label7"
        Me.label7.Text = "RAT"
        Me.ratTextBox.MaxLength = 6
        Me.ratTextBox.Location = New System.Drawing.Point(7, 100)
        Me.ratTextBox.Name = "ratTextBox"
        Me.ratTextBox.Size = New System.Drawing.Size(50, 21)
        Me.ratTextBox.TabIndex = 6
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(60, 84)
        Me.label8.Name = "label8"
        Me.label8.Text = "FAP"
        Me.fapTextBox.MaxLength = 8
        Me.fapTextBox.Location = New System.Drawing.Point(63, 100)
        Me.fapTextBox.Name = "fapTextBox"
        Me.fapTextBox.Size = New System.Drawing.Size(60, 21)
        Me.fapTextBox.TabIndex = 7
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(126, 84)
        Me.label9.Name = "label9"
        Me.label9.Text = "CAEPF"
        Me.caepfComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.caepfComboBox.Items.AddRange(New Object() {"1 - Contribuinte Individual", "2 - Produtor Rural", "3 - Segurado Especial"})
        Me.caepfComboBox.Location = New System.Drawing.Point(129, 100)
        Me.caepfComboBox.Name = "caepfComboBox"
        Me.caepfComboBox.Size = New System.Drawing.Size(190, 21)
        Me.caepfComboBox.TabIndex = 8
        Me.label10.AutoSize = True
        Me.label10.Location = New System.Drawing.Point(322, 84)
        Me.label10.Name = "label10"
        Me.label10.Text = "Controle de Ponto"
        Me.controlePontoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.controlePontoComboBox.Items.AddRange(New Object() {"0 - Sem Informação (Somente para empresas sem vínculo)", "1 - Estabelecimento não adotou sistema de controle de ponto  porque em nenhum mês do ano-base possuía mais de 10 trabalhadores celetistas ativos.", "2 - Estabelecimento adotou sistema manual.", "3 - Estabelecimento adotou sistema mecânico.", "4 - Estabelecimento adotou Sistema de Registro Eletrônico de Ponto - SREP (Portaria 1.510/2009).", "5 - Estabelecimento adotou sistema não eletrônico alternativo previsto no art.1º da Portaria 373/2011."})
        Me.controlePontoComboBox.DropDownWidth = 640
        Me.controlePontoComboBox.Location = New System.Drawing.Point(325, 100)
        Me.controlePontoComboBox.Name = "controlePontoComboBox"
        Me.controlePontoComboBox.Size = New System.Drawing.Size(274, 21)
        Me.controlePontoComboBox.TabIndex = 9
        Me.label11.AutoSize = True
        Me.label11.Location = New System.Drawing.Point(4, 124)
        Me.label11.Name = "label11"
        Me.label11.Text = "Contrata Aprendiz"
        Me.contrataAprendizComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.contrataAprendizComboBox.Items.AddRange(New Object() {"Não", "Sim"})
        Me.contrataAprendizComboBox.Location = New System.Drawing.Point(7, 140)
        Me.contrataAprendizComboBox.Name = "contrataAprendizComboBox"
        Me.contrataAprendizComboBox.Size = New System.Drawing.Size(90, 21)
        Me.contrataAprendizComboBox.TabIndex = 10
        Me.label12.AutoSize = True
        Me.label12.Location = New System.Drawing.Point(100, 124)
        Me.label12.Name = "label12"
        Me.label12.Text = "Contratação de Aprendiz"
        Me.tipoContratacaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoContratacaoComboBox.Items.AddRange(New Object() {"1 - Dispensado de acordo com lei", "2 - Dispensado, mesmo que parcialmente, em virtude do processo judicial", "3 - Obrigado"})
        Me.tipoContratacaoComboBox.DropDownWidth = 450
        Me.tipoContratacaoComboBox.Location = New System.Drawing.Point(103, 140)
        Me.tipoContratacaoComboBox.Name = "tipoContratacaoComboBox"
        Me.tipoContratacaoComboBox.Size = New System.Drawing.Size(290, 21)
        Me.tipoContratacaoComboBox.TabIndex = 11
        Me.label13.AutoSize = True
        Me.label13.Location = New System.Drawing.Point(396, 124)
        Me.label13.Name = "label13"
        Me.label13.Text = "Nº Processo"
        Me.numeroProcessoTextBox.MaxLength = 50
        Me.numeroProcessoTextBox.Location = New System.Drawing.Point(399, 140)
        Me.numeroProcessoTextBox.Name = "numeroProcessoTextBox"
        Me.numeroProcessoTextBox.Size = New System.Drawing.Size(200, 21)
        Me.numeroProcessoTextBox.TabIndex = 12
        Me.label14.AutoSize = True
        Me.label14.Location = New System.Drawing.Point(4, 164)
        Me.label14.Name = "label14"
        Me.label14.Text = "Responsável"
        Me.responsavelTextBox.MaxLength = 255
        Me.responsavelTextBox.Location = New System.Drawing.Point(7, 180)
        Me.responsavelTextBox.Name = "responsavelTextBox"
        Me.responsavelTextBox.Size = New System.Drawing.Size(306, 21)
        Me.responsavelTextBox.TabIndex = 13
        Me.label15.AutoSize = True
        Me.label15.Location = New System.Drawing.Point(316, 164)
        Me.label15.Name = "label15"
        Me.label15.Text = "CPF"
        Me.cpfTextBox.MaxLength = 11
        Me.cpfTextBox.Location = New System.Drawing.Point(319, 180)
        Me.cpfTextBox.Name = "cpfTextBox"
        Me.cpfTextBox.Size = New System.Drawing.Size(100, 21)
        Me.cpfTextBox.TabIndex = 14
        Me.label16.AutoSize = True
        Me.label16.Location = New System.Drawing.Point(422, 164)
        Me.label16.Name = "label16"
        Me.label16.Text = "Data Emissão"
        Me.dataEmissaoTextBox.MaxLength = 10
        Me.dataEmissaoTextBox.Location = New System.Drawing.Point(425, 180)
        Me.dataEmissaoTextBox.Name = "dataEmissaoTextBox"
        Me.dataEmissaoTextBox.Size = New System.Drawing.Size(80, 21)
        Me.dataEmissaoTextBox.TabIndex = 15
        Me.label17.AutoSize = True
        Me.label17.Location = New System.Drawing.Point(4, 204)
        Me.label17.Name = "label17"
        Me.label17.Text = "Nº Reg. Profissional"
        Me.numeroProfTextBox.MaxLength = 20
        Me.numeroProfTextBox.Location = New System.Drawing.Point(7, 220)
        Me.numeroProfTextBox.Name = "numeroProfTextBox"
        Me.numeroProfTextBox.Size = New System.Drawing.Size(120, 21)
        Me.numeroProfTextBox.TabIndex = 16
        Me.label18.AutoSize = True
        Me.label18.Location = New System.Drawing.Point(130, 204)
        Me.label18.Name = "label18"
        Me.label18.Text = "Tipo Registro"
        Me.tipoProfTextBox.MaxLength = 20
        Me.tipoProfTextBox.Location = New System.Drawing.Point(133, 220)
        Me.tipoProfTextBox.Name = "tipoProfTextBox"
        Me.tipoProfTextBox.Size = New System.Drawing.Size(120, 21)
        Me.tipoProfTextBox.TabIndex = 17
        Me.label19.AutoSize = True
        Me.label19.Location = New System.Drawing.Point(256, 204)
        Me.label19.Name = "label19"
        Me.label19.Text = "UF"
        Me.ufProfTextBox.MaxLength = 2
        Me.ufProfTextBox.Location = New System.Drawing.Point(259, 220)
        Me.ufProfTextBox.Name = "ufProfTextBox"
        Me.ufProfTextBox.Size = New System.Drawing.Size(40, 21)
        Me.ufProfTextBox.TabIndex = 18
        Me.label20.AutoSize = True
        Me.label20.Location = New System.Drawing.Point(4, 244)
        Me.label20.Name = "label20"
        Me.label20.Text = "Endereço"
        Me.enderecoTextBox.MaxLength = 255
        Me.enderecoTextBox.Location = New System.Drawing.Point(7, 260)
        Me.enderecoTextBox.Name = "enderecoTextBox"
        Me.enderecoTextBox.Size = New System.Drawing.Size(330, 21)
        Me.enderecoTextBox.TabIndex = 19
        Me.label21.AutoSize = True
        Me.label21.Location = New System.Drawing.Point(340, 244)
        Me.label21.Name = "label21"
        Me.label21.Text = "Número"
        Me.numeroCasaTextBox.MaxLength = 10
        Me.numeroCasaTextBox.Location = New System.Drawing.Point(343, 260)
        Me.numeroCasaTextBox.Name = "numeroCasaTextBox"
        Me.numeroCasaTextBox.Size = New System.Drawing.Size(60, 21)
        Me.numeroCasaTextBox.TabIndex = 20
        Me.label22.AutoSize = True
        Me.label22.Location = New System.Drawing.Point(406, 244)
        Me.label22.Name = "label22"
        Me.label22.Text = "Complemento"
        Me.complementoTextBox.MaxLength = 100
        Me.complementoTextBox.Location = New System.Drawing.Point(409, 260)
        Me.complementoTextBox.Name = "complementoTextBox"
        Me.complementoTextBox.Size = New System.Drawing.Size(190, 21)
        Me.complementoTextBox.TabIndex = 21
        Me.label23.AutoSize = True
        Me.label23.Location = New System.Drawing.Point(4, 284)
        Me.label23.Name = "label23"
        Me.label23.Text = "Bairro"
        Me.bairroTextBox.MaxLength = 100
        Me.bairroTextBox.Location = New System.Drawing.Point(7, 300)
        Me.bairroTextBox.Name = "bairroTextBox"
        Me.bairroTextBox.Size = New System.Drawing.Size(200, 21)
        Me.bairroTextBox.TabIndex = 22
        Me.label24.AutoSize = True
        Me.label24.Location = New System.Drawing.Point(210, 284)
        Me.label24.Name = "label24"
        Me.label24.Text = "Município (IBGE)"
        Me.codigoMunicipioTextBox.MaxLength = 10
        Me.codigoMunicipioTextBox.Location = New System.Drawing.Point(213, 300)
        Me.codigoMunicipioTextBox.Name = "codigoMunicipioTextBox"
        Me.codigoMunicipioTextBox.Size = New System.Drawing.Size(70, 21)
        Me.codigoMunicipioTextBox.TabIndex = 23
        Me.municipioTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.municipioTextBox.ReadOnly = True
        Me.municipioTextBox.TabStop = False
        Me.municipioTextBox.Location = New System.Drawing.Point(289, 300)
        Me.municipioTextBox.Name = "municipioTextBox"
        Me.municipioTextBox.Size = New System.Drawing.Size(210, 21)
        Me.label25.AutoSize = True
        Me.label25.Location = New System.Drawing.Point(502, 284)
        Me.label25.Name = "label25"
        Me.label25.Text = "CEP"
        Me.cepTextBox.MaxLength = 8
        Me.cepTextBox.Location = New System.Drawing.Point(505, 300)
        Me.cepTextBox.Name = "cepTextBox"
        Me.cepTextBox.Size = New System.Drawing.Size(94, 21)
        Me.cepTextBox.TabIndex = 24
        Me.label26.AutoSize = True
        Me.label26.Location = New System.Drawing.Point(4, 324)
        Me.label26.Name = "label26"
        Me.label26.Text = "E-mail"
        Me.emailTextBox.MaxLength = 100
        Me.emailTextBox.Location = New System.Drawing.Point(7, 340)
        Me.emailTextBox.Name = "emailTextBox"
        Me.emailTextBox.Size = New System.Drawing.Size(250, 21)
        Me.emailTextBox.TabIndex = 25
        Me.label27.AutoSize = True
        Me.label27.Location = New System.Drawing.Point(260, 324)
        Me.label27.Name = "label27"
        Me.label27.Text = "DDD"
        Me.dddCelularTextBox.MaxLength = 3
        Me.dddCelularTextBox.Location = New System.Drawing.Point(263, 340)
        Me.dddCelularTextBox.Name = "dddCelularTextBox"
        Me.dddCelularTextBox.Size = New System.Drawing.Size(35, 21)
        Me.dddCelularTextBox.TabIndex = 26
        Me.label28.AutoSize = True
        Me.label28.Location = New System.Drawing.Point(301, 324)
        Me.label28.Name = "label28"
        Me.label28.Text = "Celular"
        Me.celularTextBox.MaxLength = 9
        Me.celularTextBox.Location = New System.Drawing.Point(304, 340)
        Me.celularTextBox.Name = "celularTextBox"
        Me.celularTextBox.Size = New System.Drawing.Size(90, 21)
        Me.celularTextBox.TabIndex = 27
        Me.label29.AutoSize = True
        Me.label29.Location = New System.Drawing.Point(397, 324)
        Me.label29.Name = "label29"
        Me.label29.Text = "DDD"
        Me.dddTelefoneTextBox.MaxLength = 3
        Me.dddTelefoneTextBox.Location = New System.Drawing.Point(400, 340)
        Me.dddTelefoneTextBox.Name = "dddTelefoneTextBox"
        Me.dddTelefoneTextBox.Size = New System.Drawing.Size(35, 21)
        Me.dddTelefoneTextBox.TabIndex = 28
        Me.label30.AutoSize = True
        Me.label30.Location = New System.Drawing.Point(438, 324)
        Me.label30.Name = "label30"
        Me.label30.Text = "Telefone"
        Me.telefoneTextBox.MaxLength = 8
        Me.telefoneTextBox.Location = New System.Drawing.Point(441, 340)
        Me.telefoneTextBox.Name = "telefoneTextBox"
        Me.telefoneTextBox.Size = New System.Drawing.Size(90, 21)
        Me.telefoneTextBox.TabIndex = 29
        Me.obrigatorioLabel.AutoSize = True
        Me.obrigatorioLabel.Location = New System.Drawing.Point(479, 366)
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
        Me.principalPanel.Controls.Add(Me.tipoComboBox)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Controls.Add(Me.numeroTextBox)
        Me.principalPanel.Controls.Add(Me.label4)
        Me.principalPanel.Controls.Add(Me.nomeTomadorTextBox)
        Me.principalPanel.Controls.Add(Me.label5)
        Me.principalPanel.Controls.Add(Me.codigoGPSTextBox)
        Me.principalPanel.Controls.Add(Me.codigoGPSDescricaoTextBox)
        Me.principalPanel.Controls.Add(Me.label6)
        Me.principalPanel.Controls.Add(Me.cnaeTextBox)
        Me.principalPanel.Controls.Add(Me.cnaeDescricaoTextBox)
        Me.principalPanel.Controls.Add(Me.label7)
        Me.principalPanel.Controls.Add(Me.ratTextBox)
        Me.principalPanel.Controls.Add(Me.label8)
        Me.principalPanel.Controls.Add(Me.fapTextBox)
        Me.principalPanel.Controls.Add(Me.label9)
        Me.principalPanel.Controls.Add(Me.caepfComboBox)
        Me.principalPanel.Controls.Add(Me.label10)
        Me.principalPanel.Controls.Add(Me.controlePontoComboBox)
        Me.principalPanel.Controls.Add(Me.label11)
        Me.principalPanel.Controls.Add(Me.contrataAprendizComboBox)
        Me.principalPanel.Controls.Add(Me.label12)
        Me.principalPanel.Controls.Add(Me.tipoContratacaoComboBox)
        Me.principalPanel.Controls.Add(Me.label13)
        Me.principalPanel.Controls.Add(Me.numeroProcessoTextBox)
        Me.principalPanel.Controls.Add(Me.label14)
        Me.principalPanel.Controls.Add(Me.responsavelTextBox)
        Me.principalPanel.Controls.Add(Me.label15)
        Me.principalPanel.Controls.Add(Me.cpfTextBox)
        Me.principalPanel.Controls.Add(Me.label16)
        Me.principalPanel.Controls.Add(Me.dataEmissaoTextBox)
        Me.principalPanel.Controls.Add(Me.label17)
        Me.principalPanel.Controls.Add(Me.numeroProfTextBox)
        Me.principalPanel.Controls.Add(Me.label18)
        Me.principalPanel.Controls.Add(Me.tipoProfTextBox)
        Me.principalPanel.Controls.Add(Me.label19)
        Me.principalPanel.Controls.Add(Me.ufProfTextBox)
        Me.principalPanel.Controls.Add(Me.label20)
        Me.principalPanel.Controls.Add(Me.enderecoTextBox)
        Me.principalPanel.Controls.Add(Me.label21)
        Me.principalPanel.Controls.Add(Me.numeroCasaTextBox)
        Me.principalPanel.Controls.Add(Me.label22)
        Me.principalPanel.Controls.Add(Me.complementoTextBox)
        Me.principalPanel.Controls.Add(Me.label23)
        Me.principalPanel.Controls.Add(Me.bairroTextBox)
        Me.principalPanel.Controls.Add(Me.label24)
        Me.principalPanel.Controls.Add(Me.codigoMunicipioTextBox)
        Me.principalPanel.Controls.Add(Me.municipioTextBox)
        Me.principalPanel.Controls.Add(Me.label25)
        Me.principalPanel.Controls.Add(Me.cepTextBox)
        Me.principalPanel.Controls.Add(Me.label26)
        Me.principalPanel.Controls.Add(Me.emailTextBox)
        Me.principalPanel.Controls.Add(Me.label27)
        Me.principalPanel.Controls.Add(Me.dddCelularTextBox)
        Me.principalPanel.Controls.Add(Me.label28)
        Me.principalPanel.Controls.Add(Me.celularTextBox)
        Me.principalPanel.Controls.Add(Me.label29)
        Me.principalPanel.Controls.Add(Me.dddTelefoneTextBox)
        Me.principalPanel.Controls.Add(Me.label30)
        Me.principalPanel.Controls.Add(Me.telefoneTextBox)
        Me.principalPanel.Controls.Add(Me.obrigatorioLabel)
        Me.principalPanel.Location = New System.Drawing.Point(7, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(609, 386)
        Me.principalPanel.TabIndex = 20
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(607, 384)
        Me.ShapeContainer1.TabStop = False
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(602, 379)
        '
        'TomadorObrasForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 422)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "TomadorObrasForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Tomador de Serviços / Obras [TomadorObrasForm]"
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
    Friend WithEvents tipoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents numeroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents nomeTomadorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents codigoGPSTextBox As System.Windows.Forms.TextBox
    Friend WithEvents codigoGPSDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents cnaeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cnaeDescricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents ratTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents fapTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label9 As System.Windows.Forms.Label
    Friend WithEvents caepfComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label10 As System.Windows.Forms.Label
    Friend WithEvents controlePontoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents contrataAprendizComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents tipoContratacaoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents label13 As System.Windows.Forms.Label
    Friend WithEvents numeroProcessoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label14 As System.Windows.Forms.Label
    Friend WithEvents responsavelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label15 As System.Windows.Forms.Label
    Friend WithEvents cpfTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label16 As System.Windows.Forms.Label
    Friend WithEvents dataEmissaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label17 As System.Windows.Forms.Label
    Friend WithEvents numeroProfTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label18 As System.Windows.Forms.Label
    Friend WithEvents tipoProfTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label19 As System.Windows.Forms.Label
    Friend WithEvents ufProfTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label20 As System.Windows.Forms.Label
    Friend WithEvents enderecoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label21 As System.Windows.Forms.Label
    Friend WithEvents numeroCasaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label22 As System.Windows.Forms.Label
    Friend WithEvents complementoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label23 As System.Windows.Forms.Label
    Friend WithEvents bairroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label24 As System.Windows.Forms.Label
    Friend WithEvents codigoMunicipioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents municipioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label25 As System.Windows.Forms.Label
    Friend WithEvents cepTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label26 As System.Windows.Forms.Label
    Friend WithEvents emailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label27 As System.Windows.Forms.Label
    Friend WithEvents dddCelularTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label28 As System.Windows.Forms.Label
    Friend WithEvents celularTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label29 As System.Windows.Forms.Label
    Friend WithEvents dddTelefoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents label30 As System.Windows.Forms.Label
    Friend WithEvents telefoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents obrigatorioLabel As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class

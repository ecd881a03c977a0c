Partial Class TrabalhadorAdmissaoForm
    Inherits System.Windows.Forms.Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique com o editor de códigos.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrabalhadorAdmissaoForm))
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me.admissaoTabPage = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SSTab2 = New System.Windows.Forms.TabControl()
        Me.estatutarioTabPage = New System.Windows.Forms.TabPage()
        Me.segregacaoMassaComboBox = New System.Windows.Forms.ComboBox()
        Me.planoSegregacaoMassaLabel = New System.Windows.Forms.Label()
        Me.celetistaTabPage = New System.Windows.Forms.TabPage()
        Me.naturezaAtividadeComboBox = New System.Windows.Forms.ComboBox()
        Me.regimeJornadaComboBox = New System.Windows.Forms.ComboBox()
        Me.tipoAdmissaoComboBox = New System.Windows.Forms.ComboBox()
        Me.tipoAdmissaoLabel = New System.Windows.Forms.Label()
        Me.naturezaAtividadeLabel = New System.Windows.Forms.Label()
        Me.regimeJornadaLabel = New System.Windows.Forms.Label()
        Me.atoNormativoAdmissaoTabPage = New System.Windows.Forms.TabPage()
        Me.buscarButton = New System.Windows.Forms.Button()
        Me.anoAtoTextBox = New System.Windows.Forms.TextBox()
        Me.numeroAtoTextBox = New System.Windows.Forms.TextBox()
        Me.idAtoComboBox = New System.Windows.Forms.ComboBox()
        Me.anoLabel = New System.Windows.Forms.Label()
        Me.numeroLabel = New System.Windows.Forms.Label()
        Me.atoNormativoLabel = New System.Windows.Forms.Label()
        Me.concursoProcessoSeletivoTabPage = New System.Windows.Forms.TabPage()
        Me.grupoEspecialComboBox = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.concursoProcessoSeletivoFrame = New System.Windows.Forms.GroupBox()
        Me.descricaoConcursoTextBox = New System.Windows.Forms.TextBox()
        Me.numeroConcursoTextBox = New System.Windows.Forms.TextBox()
        Me.anoConcursoTextBox = New System.Windows.Forms.TextBox()
        Me.pesquisaConcursoButton = New System.Windows.Forms.Button()
        Me.IdConcursoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoConcursoLabel = New System.Windows.Forms.Label()
        Me.numeroConcursoLabel = New System.Windows.Forms.Label()
        Me.anoConcursoLabel = New System.Windows.Forms.Label()
        Me.classificacaoConcursoLabel = New System.Windows.Forms.Label()
        Me.classificacaoConcursoTextBox = New System.Windows.Forms.TextBox()
        Me.dataTabPage = New System.Windows.Forms.TabPage()
        Me.dataExercicioTextBox = New System.Windows.Forms.TextBox()
        Me.dataNomeacaoTextBox = New System.Windows.Forms.TextBox()
        Me.dataPosseTextBox = New System.Windows.Forms.TextBox()
        Me.dataExercicioLabel = New System.Windows.Forms.Label()
        Me.dataNomeacaoLabel = New System.Windows.Forms.Label()
        Me.dataPosseLabel = New System.Windows.Forms.Label()
        Me.declaracaoTabPage = New System.Windows.Forms.TabPage()
        Me.houveEntregaDeclaracaoBensComboBox = New System.Windows.Forms.ComboBox()
        Me.houveEntregaDeclaracaoBensLabel = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.admissaoTemporariaSemProcessoSeletivoCheckBox = New System.Windows.Forms.CheckBox()
        Me.pesquisaProcessoButton = New System.Windows.Forms.Button()
        Me.descricaoProcessoTextBox = New System.Windows.Forms.TextBox()
        Me.processoTextBox = New System.Windows.Forms.TextBox()
        Me.indicativoAdmissaoComboBox = New System.Windows.Forms.ComboBox()
        Me._Label2_0 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.duracaoContratoTabPage = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Frame13 = New System.Windows.Forms.GroupBox()
        Me.Frame15 = New System.Windows.Forms.GroupBox()
        Me.descricaoFatoTextBox = New System.Windows.Forms.TextBox()
        Me.clausulaCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Frame14 = New System.Windows.Forms.GroupBox()
        Me.trabalhoIntermitenteCheckBox = New System.Windows.Forms.CheckBox()
        Me.teletrabalhoCheckBox = New System.Windows.Forms.CheckBox()
        Me.trabalhoParcialCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tipoContratoComboBox = New System.Windows.Forms.ComboBox()
        Me._Label26_17 = New System.Windows.Forms.Label()
        Me.SSTab3 = New System.Windows.Forms.TabControl()
        Me._SSTab3_TabPage0 = New System.Windows.Forms.TabPage()
        Me.dataTerminoTextBox = New System.Windows.Forms.TextBox()
        Me.dataTerminoLabel = New System.Windows.Forms.Label()
        Me._SSTab3_TabPage1 = New System.Windows.Forms.TabPage()
        Me.tipoInclusaoComboBox = New System.Windows.Forms.ComboBox()
        Me.trabalhadorSubstitutoButton = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.hipoteseLegalComboBox = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._SSTab3_TabPage2 = New System.Windows.Forms.TabPage()
        Me.tempoParcialComboBox = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.voltarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tipoConvocacaoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SSTab1.SuspendLayout()
        Me.admissaoTabPage.SuspendLayout()
        Me.SSTab2.SuspendLayout()
        Me.estatutarioTabPage.SuspendLayout()
        Me.celetistaTabPage.SuspendLayout()
        Me.atoNormativoAdmissaoTabPage.SuspendLayout()
        Me.concursoProcessoSeletivoTabPage.SuspendLayout()
        Me.concursoProcessoSeletivoFrame.SuspendLayout()
        Me.dataTabPage.SuspendLayout()
        Me.declaracaoTabPage.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.duracaoContratoTabPage.SuspendLayout()
        Me.Frame13.SuspendLayout()
        Me.Frame15.SuspendLayout()
        Me.Frame14.SuspendLayout()
        Me.SSTab3.SuspendLayout()
        Me._SSTab3_TabPage0.SuspendLayout()
        Me._SSTab3_TabPage1.SuspendLayout()
        Me._SSTab3_TabPage2.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.admissaoTabPage)
        Me.SSTab1.Controls.Add(Me.duracaoContratoTabPage)
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(12, 28)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(659, 400)
        Me.SSTab1.TabIndex = 0
        '
        'admissaoTabPage
        '
        Me.admissaoTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.admissaoTabPage.Controls.Add(Me.Label11)
        Me.admissaoTabPage.Controls.Add(Me.SSTab2)
        Me.admissaoTabPage.Controls.Add(Me.Frame1)
        Me.admissaoTabPage.Location = New System.Drawing.Point(4, 22)
        Me.admissaoTabPage.Name = "admissaoTabPage"
        Me.admissaoTabPage.Size = New System.Drawing.Size(651, 374)
        Me.admissaoTabPage.TabIndex = 0
        Me.admissaoTabPage.Text = "1. Admissão"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(531, 353)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(113, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "*Campos Obrigatórios"
        '
        'SSTab2
        '
        Me.SSTab2.Controls.Add(Me.estatutarioTabPage)
        Me.SSTab2.Controls.Add(Me.celetistaTabPage)
        Me.SSTab2.Controls.Add(Me.atoNormativoAdmissaoTabPage)
        Me.SSTab2.Controls.Add(Me.concursoProcessoSeletivoTabPage)
        Me.SSTab2.Controls.Add(Me.dataTabPage)
        Me.SSTab2.Controls.Add(Me.declaracaoTabPage)
        Me.SSTab2.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab2.Location = New System.Drawing.Point(5, 98)
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 0
        Me.SSTab2.Size = New System.Drawing.Size(639, 251)
        Me.SSTab2.TabIndex = 1
        '
        'estatutarioTabPage
        '
        Me.estatutarioTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.estatutarioTabPage.Controls.Add(Me.segregacaoMassaComboBox)
        Me.estatutarioTabPage.Controls.Add(Me.planoSegregacaoMassaLabel)
        Me.estatutarioTabPage.Location = New System.Drawing.Point(4, 22)
        Me.estatutarioTabPage.Name = "estatutarioTabPage"
        Me.estatutarioTabPage.Size = New System.Drawing.Size(631, 225)
        Me.estatutarioTabPage.TabIndex = 0
        Me.estatutarioTabPage.Text = "Estatutário"
        '
        'segregacaoMassaComboBox
        '
        Me.segregacaoMassaComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.segregacaoMassaComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.segregacaoMassaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.segregacaoMassaComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.segregacaoMassaComboBox.Items.AddRange(New Object() {"0 - Sem segregação da massa", "1 - Fundo em capitalização", "2 - Fundo em repartição", "3 - Mantido pelo Tesouro"})
        Me.segregacaoMassaComboBox.Location = New System.Drawing.Point(9, 24)
        Me.segregacaoMassaComboBox.Name = "segregacaoMassaComboBox"
        Me.segregacaoMassaComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.segregacaoMassaComboBox.Size = New System.Drawing.Size(209, 21)
        Me.segregacaoMassaComboBox.TabIndex = 42
        '
        'planoSegregacaoMassaLabel
        '
        Me.planoSegregacaoMassaLabel.AutoSize = True
        Me.planoSegregacaoMassaLabel.BackColor = System.Drawing.SystemColors.Control
        Me.planoSegregacaoMassaLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.planoSegregacaoMassaLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.planoSegregacaoMassaLabel.Location = New System.Drawing.Point(6, 7)
        Me.planoSegregacaoMassaLabel.Name = "planoSegregacaoMassaLabel"
        Me.planoSegregacaoMassaLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.planoSegregacaoMassaLabel.Size = New System.Drawing.Size(156, 13)
        Me.planoSegregacaoMassaLabel.TabIndex = 43
        Me.planoSegregacaoMassaLabel.Text = "Plano de Segregação da Massa"
        '
        'celetistaTabPage
        '
        Me.celetistaTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.celetistaTabPage.Controls.Add(Me.naturezaAtividadeComboBox)
        Me.celetistaTabPage.Controls.Add(Me.regimeJornadaComboBox)
        Me.celetistaTabPage.Controls.Add(Me.tipoAdmissaoComboBox)
        Me.celetistaTabPage.Controls.Add(Me.tipoAdmissaoLabel)
        Me.celetistaTabPage.Controls.Add(Me.naturezaAtividadeLabel)
        Me.celetistaTabPage.Controls.Add(Me.regimeJornadaLabel)
        Me.celetistaTabPage.Location = New System.Drawing.Point(4, 22)
        Me.celetistaTabPage.Name = "celetistaTabPage"
        Me.celetistaTabPage.Size = New System.Drawing.Size(631, 225)
        Me.celetistaTabPage.TabIndex = 1
        Me.celetistaTabPage.Text = "Celetista"
        '
        'naturezaAtividadeComboBox
        '
        Me.naturezaAtividadeComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.naturezaAtividadeComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.naturezaAtividadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.naturezaAtividadeComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.naturezaAtividadeComboBox.Items.AddRange(New Object() {"1 - Trabalho Urbano", "2 - Trabalho Rural"})
        Me.naturezaAtividadeComboBox.Location = New System.Drawing.Point(9, 112)
        Me.naturezaAtividadeComboBox.Name = "naturezaAtividadeComboBox"
        Me.naturezaAtividadeComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.naturezaAtividadeComboBox.Size = New System.Drawing.Size(187, 21)
        Me.naturezaAtividadeComboBox.TabIndex = 46
        '
        'regimeJornadaComboBox
        '
        Me.regimeJornadaComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.regimeJornadaComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.regimeJornadaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.regimeJornadaComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.regimeJornadaComboBox.Items.AddRange(New Object() {"1 - Submetidos a Horário de Trabalho", "2 - Atividade Externa especificada no Inciso I do Art. 62 da CLT", "3 - Funções especificadas no Inciso II do Art. 62 da CLT", "4 - Teletrabalho, previsto no Inciso III do Art. 62 da CLT"})
        Me.regimeJornadaComboBox.Location = New System.Drawing.Point(9, 68)
        Me.regimeJornadaComboBox.Name = "regimeJornadaComboBox"
        Me.regimeJornadaComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.regimeJornadaComboBox.Size = New System.Drawing.Size(343, 21)
        Me.regimeJornadaComboBox.TabIndex = 45
        '
        'tipoAdmissaoComboBox
        '
        Me.tipoAdmissaoComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.tipoAdmissaoComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.tipoAdmissaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoAdmissaoComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tipoAdmissaoComboBox.Items.AddRange(New Object() {"1 - Admissão", "2 - Transferência de empresa do mesmo grupo econômico", "3 - Transferência de empresa consorciada ou de consórcio", "4 - Transferência por motivo de sucessão, incorporação, cisão ou fusão", "5 - Transferência do empregado doméstico para outro representante da mesma unidade familiar"})
        Me.tipoAdmissaoComboBox.Location = New System.Drawing.Point(9, 24)
        Me.tipoAdmissaoComboBox.Name = "tipoAdmissaoComboBox"
        Me.tipoAdmissaoComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tipoAdmissaoComboBox.Size = New System.Drawing.Size(343, 21)
        Me.tipoAdmissaoComboBox.TabIndex = 44
        '
        'tipoAdmissaoLabel
        '
        Me.tipoAdmissaoLabel.AutoSize = True
        Me.tipoAdmissaoLabel.BackColor = System.Drawing.SystemColors.Control
        Me.tipoAdmissaoLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.tipoAdmissaoLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tipoAdmissaoLabel.Location = New System.Drawing.Point(6, 7)
        Me.tipoAdmissaoLabel.Name = "tipoAdmissaoLabel"
        Me.tipoAdmissaoLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tipoAdmissaoLabel.Size = New System.Drawing.Size(90, 13)
        Me.tipoAdmissaoLabel.TabIndex = 47
        Me.tipoAdmissaoLabel.Text = "Tipo de Admissão"
        '
        'naturezaAtividadeLabel
        '
        Me.naturezaAtividadeLabel.AutoSize = True
        Me.naturezaAtividadeLabel.BackColor = System.Drawing.SystemColors.Control
        Me.naturezaAtividadeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.naturezaAtividadeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.naturezaAtividadeLabel.Location = New System.Drawing.Point(6, 95)
        Me.naturezaAtividadeLabel.Name = "naturezaAtividadeLabel"
        Me.naturezaAtividadeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.naturezaAtividadeLabel.Size = New System.Drawing.Size(114, 13)
        Me.naturezaAtividadeLabel.TabIndex = 49
        Me.naturezaAtividadeLabel.Text = "Natureza da Atividade"
        '
        'regimeJornadaLabel
        '
        Me.regimeJornadaLabel.AutoSize = True
        Me.regimeJornadaLabel.BackColor = System.Drawing.SystemColors.Control
        Me.regimeJornadaLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.regimeJornadaLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.regimeJornadaLabel.Location = New System.Drawing.Point(6, 51)
        Me.regimeJornadaLabel.Name = "regimeJornadaLabel"
        Me.regimeJornadaLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.regimeJornadaLabel.Size = New System.Drawing.Size(99, 13)
        Me.regimeJornadaLabel.TabIndex = 48
        Me.regimeJornadaLabel.Text = "Regime de Jornada"
        '
        'atoNormativoAdmissaoTabPage
        '
        Me.atoNormativoAdmissaoTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.atoNormativoAdmissaoTabPage.Controls.Add(Me.buscarButton)
        Me.atoNormativoAdmissaoTabPage.Controls.Add(Me.anoAtoTextBox)
        Me.atoNormativoAdmissaoTabPage.Controls.Add(Me.numeroAtoTextBox)
        Me.atoNormativoAdmissaoTabPage.Controls.Add(Me.idAtoComboBox)
        Me.atoNormativoAdmissaoTabPage.Controls.Add(Me.anoLabel)
        Me.atoNormativoAdmissaoTabPage.Controls.Add(Me.numeroLabel)
        Me.atoNormativoAdmissaoTabPage.Controls.Add(Me.atoNormativoLabel)
        Me.atoNormativoAdmissaoTabPage.Location = New System.Drawing.Point(4, 22)
        Me.atoNormativoAdmissaoTabPage.Name = "atoNormativoAdmissaoTabPage"
        Me.atoNormativoAdmissaoTabPage.Size = New System.Drawing.Size(631, 225)
        Me.atoNormativoAdmissaoTabPage.TabIndex = 2
        Me.atoNormativoAdmissaoTabPage.Text = "Ato Normativo da Admissão"
        '
        'buscarButton
        '
        Me.buscarButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buscarButton.Image = My.Resources.Resources.pesquisarButton
        Me.buscarButton.Location = New System.Drawing.Point(402, 23)
        Me.buscarButton.Name = "buscarButton"
        Me.buscarButton.Size = New System.Drawing.Size(45, 23)
        Me.buscarButton.TabIndex = 8
        Me.buscarButton.UseVisualStyleBackColor = True
        '
        'anoAtoTextBox
        '
        Me.anoAtoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.anoAtoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoAtoTextBox.Location = New System.Drawing.Point(329, 24)
        Me.anoAtoTextBox.MaxLength = 4
        Me.anoAtoTextBox.Name = "anoAtoTextBox"
        Me.anoAtoTextBox.ReadOnly = True
        Me.anoAtoTextBox.Size = New System.Drawing.Size(67, 21)
        Me.anoAtoTextBox.TabIndex = 5
        '
        'numeroAtoTextBox
        '
        Me.numeroAtoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.numeroAtoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroAtoTextBox.Location = New System.Drawing.Point(256, 24)
        Me.numeroAtoTextBox.MaxLength = 10
        Me.numeroAtoTextBox.Name = "numeroAtoTextBox"
        Me.numeroAtoTextBox.ReadOnly = True
        Me.numeroAtoTextBox.Size = New System.Drawing.Size(67, 21)
        Me.numeroAtoTextBox.TabIndex = 3
        '
        'idAtoComboBox
        '
        Me.idAtoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.idAtoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idAtoComboBox.FormattingEnabled = True
        Me.idAtoComboBox.Items.AddRange(New Object() {"1- Constituição Estadual", "2- Constituição Federal", "3- Decreto", "4- Emenda Constituciona", "5- Instruções", "6- Lei", "7- Lei Complementar", "8- Portaria", "9- Regime Interno", "10- Decreto Lei", "11- Atos da Mesa", "12- Lei Orgânica", "13- Estatuto", "14- Emenda Constitucional", "15- Resolução", "16- Medida Provisória", "17- Acordo Coletivo de Trabalho (empresas)", "18- Convenção", "19- Ordem de Serviço", "20- Convênio", "21- Parecer", "22- Ata de Assembleia"})
        Me.idAtoComboBox.Location = New System.Drawing.Point(9, 24)
        Me.idAtoComboBox.Name = "idAtoComboBox"
        Me.idAtoComboBox.Size = New System.Drawing.Size(241, 21)
        Me.idAtoComboBox.TabIndex = 1
        '
        'anoLabel
        '
        Me.anoLabel.AutoSize = True
        Me.anoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoLabel.Location = New System.Drawing.Point(326, 7)
        Me.anoLabel.Name = "anoLabel"
        Me.anoLabel.Size = New System.Drawing.Size(32, 13)
        Me.anoLabel.TabIndex = 4
        Me.anoLabel.Text = "Ano*"
        '
        'numeroLabel
        '
        Me.numeroLabel.AutoSize = True
        Me.numeroLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroLabel.Location = New System.Drawing.Point(253, 7)
        Me.numeroLabel.Name = "numeroLabel"
        Me.numeroLabel.Size = New System.Drawing.Size(50, 13)
        Me.numeroLabel.TabIndex = 2
        Me.numeroLabel.Text = "Número*"
        '
        'atoNormativoLabel
        '
        Me.atoNormativoLabel.AutoSize = True
        Me.atoNormativoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atoNormativoLabel.Location = New System.Drawing.Point(6, 7)
        Me.atoNormativoLabel.Name = "atoNormativoLabel"
        Me.atoNormativoLabel.Size = New System.Drawing.Size(82, 13)
        Me.atoNormativoLabel.TabIndex = 0
        Me.atoNormativoLabel.Text = "Ato Normativo*"
        '
        'concursoProcessoSeletivoTabPage
        '
        Me.concursoProcessoSeletivoTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.concursoProcessoSeletivoTabPage.Controls.Add(Me.tipoConvocacaoComboBox)
        Me.concursoProcessoSeletivoTabPage.Controls.Add(Me.Label3)
        Me.concursoProcessoSeletivoTabPage.Controls.Add(Me.grupoEspecialComboBox)
        Me.concursoProcessoSeletivoTabPage.Controls.Add(Me.Label2)
        Me.concursoProcessoSeletivoTabPage.Controls.Add(Me.concursoProcessoSeletivoFrame)
        Me.concursoProcessoSeletivoTabPage.Controls.Add(Me.classificacaoConcursoLabel)
        Me.concursoProcessoSeletivoTabPage.Controls.Add(Me.classificacaoConcursoTextBox)
        Me.concursoProcessoSeletivoTabPage.Location = New System.Drawing.Point(4, 22)
        Me.concursoProcessoSeletivoTabPage.Name = "concursoProcessoSeletivoTabPage"
        Me.concursoProcessoSeletivoTabPage.Size = New System.Drawing.Size(631, 225)
        Me.concursoProcessoSeletivoTabPage.TabIndex = 3
        Me.concursoProcessoSeletivoTabPage.Text = "Concurso/Processo Seletivo"
        '
        'grupoEspecialComboBox
        '
        Me.grupoEspecialComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.grupoEspecialComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grupoEspecialComboBox.FormattingEnabled = True
        Me.grupoEspecialComboBox.Items.AddRange(New Object() {"1 - Afrodescendente", "2 - Deficiente"})
        Me.grupoEspecialComboBox.Location = New System.Drawing.Point(94, 127)
        Me.grupoEspecialComboBox.Name = "grupoEspecialComboBox"
        Me.grupoEspecialComboBox.Size = New System.Drawing.Size(139, 21)
        Me.grupoEspecialComboBox.TabIndex = 79
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(91, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Grupo Especial"
        '
        'concursoProcessoSeletivoFrame
        '
        Me.concursoProcessoSeletivoFrame.BackColor = System.Drawing.SystemColors.Control
        Me.concursoProcessoSeletivoFrame.Controls.Add(Me.descricaoConcursoTextBox)
        Me.concursoProcessoSeletivoFrame.Controls.Add(Me.numeroConcursoTextBox)
        Me.concursoProcessoSeletivoFrame.Controls.Add(Me.anoConcursoTextBox)
        Me.concursoProcessoSeletivoFrame.Controls.Add(Me.pesquisaConcursoButton)
        Me.concursoProcessoSeletivoFrame.Controls.Add(Me.IdConcursoTextBox)
        Me.concursoProcessoSeletivoFrame.Controls.Add(Me.descricaoConcursoLabel)
        Me.concursoProcessoSeletivoFrame.Controls.Add(Me.numeroConcursoLabel)
        Me.concursoProcessoSeletivoFrame.Controls.Add(Me.anoConcursoLabel)
        Me.concursoProcessoSeletivoFrame.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.concursoProcessoSeletivoFrame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.concursoProcessoSeletivoFrame.Location = New System.Drawing.Point(6, 6)
        Me.concursoProcessoSeletivoFrame.Name = "concursoProcessoSeletivoFrame"
        Me.concursoProcessoSeletivoFrame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.concursoProcessoSeletivoFrame.Size = New System.Drawing.Size(618, 98)
        Me.concursoProcessoSeletivoFrame.TabIndex = 77
        Me.concursoProcessoSeletivoFrame.TabStop = False
        Me.concursoProcessoSeletivoFrame.Text = "Concurso/Processo Seletivo"
        '
        'descricaoConcursoTextBox
        '
        Me.descricaoConcursoTextBox.AcceptsReturn = True
        Me.descricaoConcursoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoConcursoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.descricaoConcursoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoConcursoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.descricaoConcursoTextBox.Location = New System.Drawing.Point(81, 64)
        Me.descricaoConcursoTextBox.MaxLength = 255
        Me.descricaoConcursoTextBox.Name = "descricaoConcursoTextBox"
        Me.descricaoConcursoTextBox.ReadOnly = True
        Me.descricaoConcursoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.descricaoConcursoTextBox.Size = New System.Drawing.Size(527, 21)
        Me.descricaoConcursoTextBox.TabIndex = 78
        '
        'numeroConcursoTextBox
        '
        Me.numeroConcursoTextBox.AcceptsReturn = True
        Me.numeroConcursoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.numeroConcursoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.numeroConcursoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroConcursoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.numeroConcursoTextBox.Location = New System.Drawing.Point(51, 64)
        Me.numeroConcursoTextBox.MaxLength = 15
        Me.numeroConcursoTextBox.Name = "numeroConcursoTextBox"
        Me.numeroConcursoTextBox.ReadOnly = True
        Me.numeroConcursoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numeroConcursoTextBox.Size = New System.Drawing.Size(27, 21)
        Me.numeroConcursoTextBox.TabIndex = 80
        Me.numeroConcursoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'anoConcursoTextBox
        '
        Me.anoConcursoTextBox.AcceptsReturn = True
        Me.anoConcursoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.anoConcursoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.anoConcursoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoConcursoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.anoConcursoTextBox.Location = New System.Drawing.Point(9, 64)
        Me.anoConcursoTextBox.MaxLength = 15
        Me.anoConcursoTextBox.Name = "anoConcursoTextBox"
        Me.anoConcursoTextBox.ReadOnly = True
        Me.anoConcursoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.anoConcursoTextBox.Size = New System.Drawing.Size(39, 21)
        Me.anoConcursoTextBox.TabIndex = 79
        Me.anoConcursoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pesquisaConcursoButton
        '
        Me.pesquisaConcursoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pesquisaConcursoButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisaConcursoButton.Location = New System.Drawing.Point(47, 19)
        Me.pesquisaConcursoButton.Name = "pesquisaConcursoButton"
        Me.pesquisaConcursoButton.Size = New System.Drawing.Size(25, 23)
        Me.pesquisaConcursoButton.TabIndex = 86
        Me.pesquisaConcursoButton.UseVisualStyleBackColor = True
        '
        'IdConcursoTextBox
        '
        Me.IdConcursoTextBox.AcceptsReturn = True
        Me.IdConcursoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.IdConcursoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IdConcursoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdConcursoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IdConcursoTextBox.Location = New System.Drawing.Point(9, 20)
        Me.IdConcursoTextBox.MaxLength = 0
        Me.IdConcursoTextBox.Name = "IdConcursoTextBox"
        Me.IdConcursoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IdConcursoTextBox.Size = New System.Drawing.Size(35, 21)
        Me.IdConcursoTextBox.TabIndex = 82
        Me.IdConcursoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'descricaoConcursoLabel
        '
        Me.descricaoConcursoLabel.AutoSize = True
        Me.descricaoConcursoLabel.BackColor = System.Drawing.SystemColors.Control
        Me.descricaoConcursoLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.descricaoConcursoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoConcursoLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.descricaoConcursoLabel.Location = New System.Drawing.Point(78, 47)
        Me.descricaoConcursoLabel.Name = "descricaoConcursoLabel"
        Me.descricaoConcursoLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.descricaoConcursoLabel.Size = New System.Drawing.Size(53, 13)
        Me.descricaoConcursoLabel.TabIndex = 85
        Me.descricaoConcursoLabel.Text = "Descrição"
        '
        'numeroConcursoLabel
        '
        Me.numeroConcursoLabel.AutoSize = True
        Me.numeroConcursoLabel.BackColor = System.Drawing.SystemColors.Control
        Me.numeroConcursoLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.numeroConcursoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroConcursoLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.numeroConcursoLabel.Location = New System.Drawing.Point(48, 47)
        Me.numeroConcursoLabel.Name = "numeroConcursoLabel"
        Me.numeroConcursoLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numeroConcursoLabel.Size = New System.Drawing.Size(19, 13)
        Me.numeroConcursoLabel.TabIndex = 84
        Me.numeroConcursoLabel.Text = "Nº"
        '
        'anoConcursoLabel
        '
        Me.anoConcursoLabel.AutoSize = True
        Me.anoConcursoLabel.BackColor = System.Drawing.SystemColors.Control
        Me.anoConcursoLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.anoConcursoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoConcursoLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.anoConcursoLabel.Location = New System.Drawing.Point(6, 47)
        Me.anoConcursoLabel.Name = "anoConcursoLabel"
        Me.anoConcursoLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.anoConcursoLabel.Size = New System.Drawing.Size(26, 13)
        Me.anoConcursoLabel.TabIndex = 81
        Me.anoConcursoLabel.Text = "Ano"
        '
        'classificacaoConcursoLabel
        '
        Me.classificacaoConcursoLabel.AutoSize = True
        Me.classificacaoConcursoLabel.BackColor = System.Drawing.SystemColors.Control
        Me.classificacaoConcursoLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.classificacaoConcursoLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.classificacaoConcursoLabel.Location = New System.Drawing.Point(12, 110)
        Me.classificacaoConcursoLabel.Name = "classificacaoConcursoLabel"
        Me.classificacaoConcursoLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.classificacaoConcursoLabel.Size = New System.Drawing.Size(74, 13)
        Me.classificacaoConcursoLabel.TabIndex = 39
        Me.classificacaoConcursoLabel.Text = "Classificação*"
        '
        'classificacaoConcursoTextBox
        '
        Me.classificacaoConcursoTextBox.AcceptsReturn = True
        Me.classificacaoConcursoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.classificacaoConcursoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.classificacaoConcursoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.classificacaoConcursoTextBox.Location = New System.Drawing.Point(15, 127)
        Me.classificacaoConcursoTextBox.MaxLength = 10
        Me.classificacaoConcursoTextBox.Name = "classificacaoConcursoTextBox"
        Me.classificacaoConcursoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.classificacaoConcursoTextBox.Size = New System.Drawing.Size(73, 21)
        Me.classificacaoConcursoTextBox.TabIndex = 38
        Me.classificacaoConcursoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataTabPage
        '
        Me.dataTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dataTabPage.Controls.Add(Me.dataExercicioTextBox)
        Me.dataTabPage.Controls.Add(Me.dataNomeacaoTextBox)
        Me.dataTabPage.Controls.Add(Me.dataPosseTextBox)
        Me.dataTabPage.Controls.Add(Me.dataExercicioLabel)
        Me.dataTabPage.Controls.Add(Me.dataNomeacaoLabel)
        Me.dataTabPage.Controls.Add(Me.dataPosseLabel)
        Me.dataTabPage.Location = New System.Drawing.Point(4, 22)
        Me.dataTabPage.Name = "dataTabPage"
        Me.dataTabPage.Size = New System.Drawing.Size(631, 225)
        Me.dataTabPage.TabIndex = 4
        Me.dataTabPage.Text = "Data"
        '
        'dataExercicioTextBox
        '
        Me.dataExercicioTextBox.AcceptsReturn = True
        Me.dataExercicioTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataExercicioTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataExercicioTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dataExercicioTextBox.Location = New System.Drawing.Point(219, 24)
        Me.dataExercicioTextBox.MaxLength = 0
        Me.dataExercicioTextBox.Name = "dataExercicioTextBox"
        Me.dataExercicioTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataExercicioTextBox.Size = New System.Drawing.Size(95, 21)
        Me.dataExercicioTextBox.TabIndex = 20
        Me.dataExercicioTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataNomeacaoTextBox
        '
        Me.dataNomeacaoTextBox.AcceptsReturn = True
        Me.dataNomeacaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataNomeacaoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataNomeacaoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dataNomeacaoTextBox.Location = New System.Drawing.Point(9, 24)
        Me.dataNomeacaoTextBox.MaxLength = 0
        Me.dataNomeacaoTextBox.Name = "dataNomeacaoTextBox"
        Me.dataNomeacaoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataNomeacaoTextBox.Size = New System.Drawing.Size(103, 21)
        Me.dataNomeacaoTextBox.TabIndex = 32
        Me.dataNomeacaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataPosseTextBox
        '
        Me.dataPosseTextBox.AcceptsReturn = True
        Me.dataPosseTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataPosseTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataPosseTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dataPosseTextBox.Location = New System.Drawing.Point(118, 24)
        Me.dataPosseTextBox.MaxLength = 0
        Me.dataPosseTextBox.Name = "dataPosseTextBox"
        Me.dataPosseTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataPosseTextBox.Size = New System.Drawing.Size(95, 21)
        Me.dataPosseTextBox.TabIndex = 35
        Me.dataPosseTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataExercicioLabel
        '
        Me.dataExercicioLabel.AutoSize = True
        Me.dataExercicioLabel.BackColor = System.Drawing.SystemColors.Control
        Me.dataExercicioLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.dataExercicioLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dataExercicioLabel.Location = New System.Drawing.Point(216, 7)
        Me.dataExercicioLabel.Name = "dataExercicioLabel"
        Me.dataExercicioLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataExercicioLabel.Size = New System.Drawing.Size(90, 13)
        Me.dataExercicioLabel.TabIndex = 21
        Me.dataExercicioLabel.Text = "Data da Exercício"
        '
        'dataNomeacaoLabel
        '
        Me.dataNomeacaoLabel.AutoSize = True
        Me.dataNomeacaoLabel.BackColor = System.Drawing.SystemColors.Control
        Me.dataNomeacaoLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.dataNomeacaoLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dataNomeacaoLabel.Location = New System.Drawing.Point(6, 7)
        Me.dataNomeacaoLabel.Name = "dataNomeacaoLabel"
        Me.dataNomeacaoLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataNomeacaoLabel.Size = New System.Drawing.Size(98, 13)
        Me.dataNomeacaoLabel.TabIndex = 33
        Me.dataNomeacaoLabel.Text = "Data da Nomeação"
        '
        'dataPosseLabel
        '
        Me.dataPosseLabel.AutoSize = True
        Me.dataPosseLabel.BackColor = System.Drawing.SystemColors.Control
        Me.dataPosseLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.dataPosseLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dataPosseLabel.Location = New System.Drawing.Point(115, 7)
        Me.dataPosseLabel.Name = "dataPosseLabel"
        Me.dataPosseLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataPosseLabel.Size = New System.Drawing.Size(76, 13)
        Me.dataPosseLabel.TabIndex = 36
        Me.dataPosseLabel.Text = "Data da Posse"
        '
        'declaracaoTabPage
        '
        Me.declaracaoTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.declaracaoTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.declaracaoTabPage.Controls.Add(Me.houveEntregaDeclaracaoBensComboBox)
        Me.declaracaoTabPage.Controls.Add(Me.houveEntregaDeclaracaoBensLabel)
        Me.declaracaoTabPage.Location = New System.Drawing.Point(4, 22)
        Me.declaracaoTabPage.Name = "declaracaoTabPage"
        Me.declaracaoTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.declaracaoTabPage.Size = New System.Drawing.Size(631, 225)
        Me.declaracaoTabPage.TabIndex = 7
        Me.declaracaoTabPage.Text = "Declaração"
        '
        'houveEntregaDeclaracaoBensComboBox
        '
        Me.houveEntregaDeclaracaoBensComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.houveEntregaDeclaracaoBensComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.houveEntregaDeclaracaoBensComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.houveEntregaDeclaracaoBensComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.houveEntregaDeclaracaoBensComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.houveEntregaDeclaracaoBensComboBox.Location = New System.Drawing.Point(9, 24)
        Me.houveEntregaDeclaracaoBensComboBox.Name = "houveEntregaDeclaracaoBensComboBox"
        Me.houveEntregaDeclaracaoBensComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.houveEntregaDeclaracaoBensComboBox.Size = New System.Drawing.Size(164, 21)
        Me.houveEntregaDeclaracaoBensComboBox.TabIndex = 44
        '
        'houveEntregaDeclaracaoBensLabel
        '
        Me.houveEntregaDeclaracaoBensLabel.AutoSize = True
        Me.houveEntregaDeclaracaoBensLabel.BackColor = System.Drawing.SystemColors.Control
        Me.houveEntregaDeclaracaoBensLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.houveEntregaDeclaracaoBensLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.houveEntregaDeclaracaoBensLabel.Location = New System.Drawing.Point(6, 7)
        Me.houveEntregaDeclaracaoBensLabel.Name = "houveEntregaDeclaracaoBensLabel"
        Me.houveEntregaDeclaracaoBensLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.houveEntregaDeclaracaoBensLabel.Size = New System.Drawing.Size(161, 13)
        Me.houveEntregaDeclaracaoBensLabel.TabIndex = 45
        Me.houveEntregaDeclaracaoBensLabel.Text = "Houve Entrega Declaração Bens"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.admissaoTemporariaSemProcessoSeletivoCheckBox)
        Me.Frame1.Controls.Add(Me.pesquisaProcessoButton)
        Me.Frame1.Controls.Add(Me.descricaoProcessoTextBox)
        Me.Frame1.Controls.Add(Me.processoTextBox)
        Me.Frame1.Controls.Add(Me.indicativoAdmissaoComboBox)
        Me.Frame1.Controls.Add(Me._Label2_0)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(5, 5)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(639, 91)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        '
        'admissaoTemporariaSemProcessoSeletivoCheckBox
        '
        Me.admissaoTemporariaSemProcessoSeletivoCheckBox.AutoSize = True
        Me.admissaoTemporariaSemProcessoSeletivoCheckBox.Location = New System.Drawing.Point(12, 65)
        Me.admissaoTemporariaSemProcessoSeletivoCheckBox.Name = "admissaoTemporariaSemProcessoSeletivoCheckBox"
        Me.admissaoTemporariaSemProcessoSeletivoCheckBox.Size = New System.Drawing.Size(234, 17)
        Me.admissaoTemporariaSemProcessoSeletivoCheckBox.TabIndex = 48
        Me.admissaoTemporariaSemProcessoSeletivoCheckBox.Text = "Admissão temporária sem processo seletivo"
        Me.admissaoTemporariaSemProcessoSeletivoCheckBox.UseVisualStyleBackColor = True
        '
        'pesquisaProcessoButton
        '
        Me.pesquisaProcessoButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pesquisaProcessoButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisaProcessoButton.Location = New System.Drawing.Point(241, 33)
        Me.pesquisaProcessoButton.Name = "pesquisaProcessoButton"
        Me.pesquisaProcessoButton.Size = New System.Drawing.Size(25, 23)
        Me.pesquisaProcessoButton.TabIndex = 87
        Me.pesquisaProcessoButton.UseVisualStyleBackColor = True
        '
        'descricaoProcessoTextBox
        '
        Me.descricaoProcessoTextBox.AcceptsReturn = True
        Me.descricaoProcessoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoProcessoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.descricaoProcessoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.descricaoProcessoTextBox.Location = New System.Drawing.Point(269, 34)
        Me.descricaoProcessoTextBox.MaxLength = 0
        Me.descricaoProcessoTextBox.Name = "descricaoProcessoTextBox"
        Me.descricaoProcessoTextBox.ReadOnly = True
        Me.descricaoProcessoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.descricaoProcessoTextBox.Size = New System.Drawing.Size(360, 21)
        Me.descricaoProcessoTextBox.TabIndex = 7
        '
        'processoTextBox
        '
        Me.processoTextBox.AcceptsReturn = True
        Me.processoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.processoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.processoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.processoTextBox.Location = New System.Drawing.Point(193, 34)
        Me.processoTextBox.MaxLength = 0
        Me.processoTextBox.Name = "processoTextBox"
        Me.processoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.processoTextBox.Size = New System.Drawing.Size(45, 21)
        Me.processoTextBox.TabIndex = 5
        '
        'indicativoAdmissaoComboBox
        '
        Me.indicativoAdmissaoComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.indicativoAdmissaoComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.indicativoAdmissaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.indicativoAdmissaoComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.indicativoAdmissaoComboBox.Items.AddRange(New Object() {"", "1 - Normal", "2 - Decorrente de Ação Fiscal", "3 - Decorrente de Ação Judicial"})
        Me.indicativoAdmissaoComboBox.Location = New System.Drawing.Point(12, 34)
        Me.indicativoAdmissaoComboBox.Name = "indicativoAdmissaoComboBox"
        Me.indicativoAdmissaoComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.indicativoAdmissaoComboBox.Size = New System.Drawing.Size(175, 21)
        Me.indicativoAdmissaoComboBox.TabIndex = 3
        '
        '_Label2_0
        '
        Me._Label2_0.AutoSize = True
        Me._Label2_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label2_0.Location = New System.Drawing.Point(190, 17)
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_0.Size = New System.Drawing.Size(87, 13)
        Me._Label2_0.TabIndex = 8
        Me._Label2_0.Text = "Processo Judicial"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(123, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Indicativo de Admissão*"
        '
        'duracaoContratoTabPage
        '
        Me.duracaoContratoTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.duracaoContratoTabPage.Controls.Add(Me.Label21)
        Me.duracaoContratoTabPage.Controls.Add(Me.Frame13)
        Me.duracaoContratoTabPage.Controls.Add(Me.SSTab3)
        Me.duracaoContratoTabPage.Location = New System.Drawing.Point(4, 22)
        Me.duracaoContratoTabPage.Name = "duracaoContratoTabPage"
        Me.duracaoContratoTabPage.Size = New System.Drawing.Size(651, 374)
        Me.duracaoContratoTabPage.TabIndex = 1
        Me.duracaoContratoTabPage.Text = "2. Duração do Contrato"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(531, 353)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(113, 13)
        Me.Label21.TabIndex = 64
        Me.Label21.Text = "*Campos Obrigatórios"
        '
        'Frame13
        '
        Me.Frame13.BackColor = System.Drawing.SystemColors.Control
        Me.Frame13.Controls.Add(Me.Frame15)
        Me.Frame13.Controls.Add(Me.Frame14)
        Me.Frame13.Controls.Add(Me.tipoContratoComboBox)
        Me.Frame13.Controls.Add(Me._Label26_17)
        Me.Frame13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame13.Location = New System.Drawing.Point(5, 5)
        Me.Frame13.Name = "Frame13"
        Me.Frame13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame13.Size = New System.Drawing.Size(638, 194)
        Me.Frame13.TabIndex = 63
        Me.Frame13.TabStop = False
        '
        'Frame15
        '
        Me.Frame15.BackColor = System.Drawing.SystemColors.Control
        Me.Frame15.Controls.Add(Me.descricaoFatoTextBox)
        Me.Frame15.Controls.Add(Me.clausulaCheckBox)
        Me.Frame15.Controls.Add(Me.Label17)
        Me.Frame15.Controls.Add(Me.Label10)
        Me.Frame15.Controls.Add(Me.Label7)
        Me.Frame15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame15.Location = New System.Drawing.Point(9, 56)
        Me.Frame15.Name = "Frame15"
        Me.Frame15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame15.Size = New System.Drawing.Size(461, 131)
        Me.Frame15.TabIndex = 71
        Me.Frame15.TabStop = False
        '
        'descricaoFatoTextBox
        '
        Me.descricaoFatoTextBox.AcceptsReturn = True
        Me.descricaoFatoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.descricaoFatoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.descricaoFatoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.descricaoFatoTextBox.Location = New System.Drawing.Point(12, 60)
        Me.descricaoFatoTextBox.MaxLength = 0
        Me.descricaoFatoTextBox.Name = "descricaoFatoTextBox"
        Me.descricaoFatoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.descricaoFatoTextBox.Size = New System.Drawing.Size(438, 21)
        Me.descricaoFatoTextBox.TabIndex = 73
        '
        'clausulaCheckBox
        '
        Me.clausulaCheckBox.AutoSize = True
        Me.clausulaCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.clausulaCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.clausulaCheckBox.Enabled = False
        Me.clausulaCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.clausulaCheckBox.Location = New System.Drawing.Point(12, 20)
        Me.clausulaCheckBox.Name = "clausulaCheckBox"
        Me.clausulaCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.clausulaCheckBox.Size = New System.Drawing.Size(135, 17)
        Me.clausulaCheckBox.TabIndex = 72
        Me.clausulaCheckBox.Text = "Cláusula Assecuratória"
        Me.clausulaCheckBox.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(145, 109)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(305, 11)
        Me.Label17.TabIndex = 76
        Me.Label17.Text = "*Prazo Determinado: indicação do objeto determinante da contratação."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(15, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(435, 25)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "*Trabalho temporário: fato determinado que, no caso contreto, justifica a hipótese" & _
            " legal para contratação."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(9, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(305, 13)
        Me.Label7.TabIndex = 74
        Me.Label7.Text = "Descrição do Fato (Prazo determinado e Trabalho Temporário)"
        '
        'Frame14
        '
        Me.Frame14.BackColor = System.Drawing.SystemColors.Control
        Me.Frame14.Controls.Add(Me.trabalhoIntermitenteCheckBox)
        Me.Frame14.Controls.Add(Me.teletrabalhoCheckBox)
        Me.Frame14.Controls.Add(Me.trabalhoParcialCheckBox)
        Me.Frame14.Controls.Add(Me.Label16)
        Me.Frame14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame14.Location = New System.Drawing.Point(476, 26)
        Me.Frame14.Name = "Frame14"
        Me.Frame14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame14.Size = New System.Drawing.Size(156, 161)
        Me.Frame14.TabIndex = 66
        Me.Frame14.TabStop = False
        '
        'trabalhoIntermitenteCheckBox
        '
        Me.trabalhoIntermitenteCheckBox.AutoSize = True
        Me.trabalhoIntermitenteCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.trabalhoIntermitenteCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.trabalhoIntermitenteCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.trabalhoIntermitenteCheckBox.Location = New System.Drawing.Point(6, 66)
        Me.trabalhoIntermitenteCheckBox.Name = "trabalhoIntermitenteCheckBox"
        Me.trabalhoIntermitenteCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.trabalhoIntermitenteCheckBox.Size = New System.Drawing.Size(144, 17)
        Me.trabalhoIntermitenteCheckBox.TabIndex = 69
        Me.trabalhoIntermitenteCheckBox.Text = "3. Trabalho Intermitente"
        Me.trabalhoIntermitenteCheckBox.UseVisualStyleBackColor = False
        '
        'teletrabalhoCheckBox
        '
        Me.teletrabalhoCheckBox.AutoSize = True
        Me.teletrabalhoCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.teletrabalhoCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.teletrabalhoCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.teletrabalhoCheckBox.Location = New System.Drawing.Point(6, 43)
        Me.teletrabalhoCheckBox.Name = "teletrabalhoCheckBox"
        Me.teletrabalhoCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.teletrabalhoCheckBox.Size = New System.Drawing.Size(99, 17)
        Me.teletrabalhoCheckBox.TabIndex = 68
        Me.teletrabalhoCheckBox.Text = "2. Teletrabalho"
        Me.teletrabalhoCheckBox.UseVisualStyleBackColor = False
        '
        'trabalhoParcialCheckBox
        '
        Me.trabalhoParcialCheckBox.AutoSize = True
        Me.trabalhoParcialCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.trabalhoParcialCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.trabalhoParcialCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.trabalhoParcialCheckBox.Location = New System.Drawing.Point(6, 20)
        Me.trabalhoParcialCheckBox.Name = "trabalhoParcialCheckBox"
        Me.trabalhoParcialCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.trabalhoParcialCheckBox.Size = New System.Drawing.Size(115, 17)
        Me.trabalhoParcialCheckBox.TabIndex = 67
        Me.trabalhoParcialCheckBox.Text = "1. Trabalho Parcial"
        Me.trabalhoParcialCheckBox.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(6, 88)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(136, 23)
        Me.Label16.TabIndex = 70
        Me.Label16.Text = "* 1 e 2 se referem a jornada,    3 ao Tipo de contrato."
        '
        'tipoContratoComboBox
        '
        Me.tipoContratoComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.tipoContratoComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.tipoContratoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoContratoComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tipoContratoComboBox.Items.AddRange(New Object() {"01 - Prazo indeterminado", "02 - Prazo determinado, definido em dias", "03 - Prazo determinado, vinculado à ocorrência de um fato"})
        Me.tipoContratoComboBox.Location = New System.Drawing.Point(9, 34)
        Me.tipoContratoComboBox.Name = "tipoContratoComboBox"
        Me.tipoContratoComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tipoContratoComboBox.Size = New System.Drawing.Size(461, 21)
        Me.tipoContratoComboBox.TabIndex = 64
        '
        '_Label26_17
        '
        Me._Label26_17.AutoSize = True
        Me._Label26_17.BackColor = System.Drawing.SystemColors.Control
        Me._Label26_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label26_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label26_17.Location = New System.Drawing.Point(6, 17)
        Me._Label26_17.Name = "_Label26_17"
        Me._Label26_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label26_17.Size = New System.Drawing.Size(131, 13)
        Me._Label26_17.TabIndex = 65
        Me._Label26_17.Text = "Tipo de Contrato (TRCT)*"
        '
        'SSTab3
        '
        Me.SSTab3.Controls.Add(Me._SSTab3_TabPage0)
        Me.SSTab3.Controls.Add(Me._SSTab3_TabPage1)
        Me.SSTab3.Controls.Add(Me._SSTab3_TabPage2)
        Me.SSTab3.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab3.Location = New System.Drawing.Point(5, 205)
        Me.SSTab3.Name = "SSTab3"
        Me.SSTab3.SelectedIndex = 0
        Me.SSTab3.Size = New System.Drawing.Size(638, 126)
        Me.SSTab3.TabIndex = 50
        '
        '_SSTab3_TabPage0
        '
        Me._SSTab3_TabPage0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._SSTab3_TabPage0.Controls.Add(Me.dataTerminoTextBox)
        Me._SSTab3_TabPage0.Controls.Add(Me.dataTerminoLabel)
        Me._SSTab3_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab3_TabPage0.Name = "_SSTab3_TabPage0"
        Me._SSTab3_TabPage0.Size = New System.Drawing.Size(630, 100)
        Me._SSTab3_TabPage0.TabIndex = 0
        Me._SSTab3_TabPage0.Text = "Prazo Determinado"
        '
        'dataTerminoTextBox
        '
        Me.dataTerminoTextBox.AcceptsReturn = True
        Me.dataTerminoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataTerminoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataTerminoTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dataTerminoTextBox.Location = New System.Drawing.Point(9, 24)
        Me.dataTerminoTextBox.MaxLength = 10
        Me.dataTerminoTextBox.Name = "dataTerminoTextBox"
        Me.dataTerminoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataTerminoTextBox.Size = New System.Drawing.Size(81, 21)
        Me.dataTerminoTextBox.TabIndex = 52
        Me.dataTerminoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataTerminoLabel
        '
        Me.dataTerminoLabel.AutoSize = True
        Me.dataTerminoLabel.BackColor = System.Drawing.SystemColors.Control
        Me.dataTerminoLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.dataTerminoLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dataTerminoLabel.Location = New System.Drawing.Point(6, 7)
        Me.dataTerminoLabel.Name = "dataTerminoLabel"
        Me.dataTerminoLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataTerminoLabel.Size = New System.Drawing.Size(84, 13)
        Me.dataTerminoLabel.TabIndex = 53
        Me.dataTerminoLabel.Text = "Data do término"
        '
        '_SSTab3_TabPage1
        '
        Me._SSTab3_TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._SSTab3_TabPage1.Controls.Add(Me.tipoInclusaoComboBox)
        Me._SSTab3_TabPage1.Controls.Add(Me.trabalhadorSubstitutoButton)
        Me._SSTab3_TabPage1.Controls.Add(Me.Label8)
        Me._SSTab3_TabPage1.Controls.Add(Me.hipoteseLegalComboBox)
        Me._SSTab3_TabPage1.Controls.Add(Me.Label6)
        Me._SSTab3_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab3_TabPage1.Name = "_SSTab3_TabPage1"
        Me._SSTab3_TabPage1.Size = New System.Drawing.Size(630, 100)
        Me._SSTab3_TabPage1.TabIndex = 1
        Me._SSTab3_TabPage1.Text = "Trabalho Temporário"
        '
        'tipoInclusaoComboBox
        '
        Me.tipoInclusaoComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.tipoInclusaoComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.tipoInclusaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoInclusaoComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tipoInclusaoComboBox.Items.AddRange(New Object() {"1 - Locais sem filiais", "2 - Estudo der mercado", "3 - Contratação superior a três meses"})
        Me.tipoInclusaoComboBox.Location = New System.Drawing.Point(9, 68)
        Me.tipoInclusaoComboBox.Name = "tipoInclusaoComboBox"
        Me.tipoInclusaoComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tipoInclusaoComboBox.Size = New System.Drawing.Size(363, 21)
        Me.tipoInclusaoComboBox.TabIndex = 55
        '
        'trabalhadorSubstitutoButton
        '
        Me.trabalhadorSubstitutoButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.trabalhadorSubstitutoButton.Location = New System.Drawing.Point(546, 53)
        Me.trabalhadorSubstitutoButton.Name = "trabalhadorSubstitutoButton"
        Me.trabalhadorSubstitutoButton.Size = New System.Drawing.Size(75, 36)
        Me.trabalhadorSubstitutoButton.TabIndex = 60
        Me.trabalhadorSubstitutoButton.Text = "Trabalhador Substituido"
        Me.trabalhadorSubstitutoButton.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(142, 13)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "Tipo de inclusão do contrato"
        '
        'hipoteseLegalComboBox
        '
        Me.hipoteseLegalComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.hipoteseLegalComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.hipoteseLegalComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.hipoteseLegalComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.hipoteseLegalComboBox.Items.AddRange(New Object() {"1 - Necessidade de substituição transitória de pessoal permanente", "2 - Demanda complementar de serviços"})
        Me.hipoteseLegalComboBox.Location = New System.Drawing.Point(9, 24)
        Me.hipoteseLegalComboBox.Name = "hipoteseLegalComboBox"
        Me.hipoteseLegalComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.hipoteseLegalComboBox.Size = New System.Drawing.Size(363, 21)
        Me.hipoteseLegalComboBox.TabIndex = 56
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Hipótese legal"
        '
        '_SSTab3_TabPage2
        '
        Me._SSTab3_TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._SSTab3_TabPage2.Controls.Add(Me.tempoParcialComboBox)
        Me._SSTab3_TabPage2.Controls.Add(Me.Label15)
        Me._SSTab3_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab3_TabPage2.Name = "_SSTab3_TabPage2"
        Me._SSTab3_TabPage2.Size = New System.Drawing.Size(630, 100)
        Me._SSTab3_TabPage2.TabIndex = 2
        Me._SSTab3_TabPage2.Text = "Trabalho Parcial"
        '
        'tempoParcialComboBox
        '
        Me.tempoParcialComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.tempoParcialComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.tempoParcialComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tempoParcialComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tempoParcialComboBox.Items.AddRange(New Object() {"0 - Não é contratado em tempo parcial", "1 - Limitado a 25 horas semanais", "2 - Limitado a 30 horas semanais", "3 - Limitado a 26 horas semanais"})
        Me.tempoParcialComboBox.Location = New System.Drawing.Point(9, 24)
        Me.tempoParcialComboBox.Name = "tempoParcialComboBox"
        Me.tempoParcialComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tempoParcialComboBox.Size = New System.Drawing.Size(224, 21)
        Me.tempoParcialComboBox.TabIndex = 61
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(117, 13)
        Me.Label15.TabIndex = 62
        Me.Label15.Text = "Tipo de Tempo Parcial*"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.salvarButton, Me.voltarButton, Me.toolStripSeparator1})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(680, 25)
        Me.botoesToolStrip.TabIndex = 19
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'voltarButton
        '
        Me.voltarButton.Image = My.Resources.Resources.go_back
        Me.voltarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.voltarButton.Name = "voltarButton"
        Me.voltarButton.Size = New System.Drawing.Size(55, 22)
        Me.voltarButton.Text = "&Voltar"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        Me.toolStripSeparator1.Visible = False
        '
        'tipoConvocacaoComboBox
        '
        Me.tipoConvocacaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoConvocacaoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoConvocacaoComboBox.FormattingEnabled = True
        Me.tipoConvocacaoComboBox.Items.AddRange(New Object() {"1 - Convocados para própria entidade", "2 - Convocados para outra entidade", "3 - Convocados temporários para própria entidade", "4 - Convocados temporários para outra entidade"})
        Me.tipoConvocacaoComboBox.Location = New System.Drawing.Point(239, 127)
        Me.tipoConvocacaoComboBox.Name = "tipoConvocacaoComboBox"
        Me.tipoConvocacaoComboBox.Size = New System.Drawing.Size(375, 21)
        Me.tipoConvocacaoComboBox.TabIndex = 81
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(236, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 13)
        Me.Label3.TabIndex = 80
        Me.Label3.Text = "Tipo Convocação*"
        '
        'TrabalhadorAdmissaoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(680, 439)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.SSTab1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 27)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TrabalhadorAdmissaoForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Admissão - Trabalhador [TrabalhadorAdmissaoForm]"
        Me.SSTab1.ResumeLayout(False)
        Me.admissaoTabPage.ResumeLayout(False)
        Me.admissaoTabPage.PerformLayout()
        Me.SSTab2.ResumeLayout(False)
        Me.estatutarioTabPage.ResumeLayout(False)
        Me.estatutarioTabPage.PerformLayout()
        Me.celetistaTabPage.ResumeLayout(False)
        Me.celetistaTabPage.PerformLayout()
        Me.atoNormativoAdmissaoTabPage.ResumeLayout(False)
        Me.atoNormativoAdmissaoTabPage.PerformLayout()
        Me.concursoProcessoSeletivoTabPage.ResumeLayout(False)
        Me.concursoProcessoSeletivoTabPage.PerformLayout()
        Me.concursoProcessoSeletivoFrame.ResumeLayout(False)
        Me.concursoProcessoSeletivoFrame.PerformLayout()
        Me.dataTabPage.ResumeLayout(False)
        Me.dataTabPage.PerformLayout()
        Me.declaracaoTabPage.ResumeLayout(False)
        Me.declaracaoTabPage.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.duracaoContratoTabPage.ResumeLayout(False)
        Me.duracaoContratoTabPage.PerformLayout()
        Me.Frame13.ResumeLayout(False)
        Me.Frame13.PerformLayout()
        Me.Frame15.ResumeLayout(False)
        Me.Frame15.PerformLayout()
        Me.Frame14.ResumeLayout(False)
        Me.Frame14.PerformLayout()
        Me.SSTab3.ResumeLayout(False)
        Me._SSTab3_TabPage0.ResumeLayout(False)
        Me._SSTab3_TabPage0.PerformLayout()
        Me._SSTab3_TabPage1.ResumeLayout(False)
        Me._SSTab3_TabPage1.PerformLayout()
        Me._SSTab3_TabPage2.ResumeLayout(False)
        Me._SSTab3_TabPage2.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

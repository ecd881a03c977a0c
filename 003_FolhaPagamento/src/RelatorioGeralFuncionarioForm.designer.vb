Partial Class RelatorioGeralFuncionarioForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RelatorioGeralFuncionarioForm))
        Me.todosRadioButton = New System.Windows.Forms.RadioButton()
        Me.secaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.secaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.descricaoSecaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.secaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ordemCategoriaRadioButton = New System.Windows.Forms.RadioButton()
        Me.ordemEscolaridadeRadioButton = New System.Windows.Forms.RadioButton()
        Me.PISRadioButton = New System.Windows.Forms.RadioButton()
        Me.RGRadioButton = New System.Windows.Forms.RadioButton()
        Me.CPFRadioButton = New System.Windows.Forms.RadioButton()
        Me.vinculoRaisRadioButton = New System.Windows.Forms.RadioButton()
        Me.agenciaRadioButton = New System.Windows.Forms.RadioButton()
        Me.bancoPagamentoRadioButton = New System.Windows.Forms.RadioButton()
        Me.dataDemissaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.valorSalarioRadioButton = New System.Windows.Forms.RadioButton()
        Me.faixaSalarialRadioButton = New System.Windows.Forms.RadioButton()
        Me.descricaoFuncaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.codigoFuncaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.dataAdmissaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoMovimentoRadioButton = New System.Windows.Forms.RadioButton()
        Me.atividadeRadioButton = New System.Windows.Forms.RadioButton()
        Me.secaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.nomeRadioButton = New System.Windows.Forms.RadioButton()
        Me.codigoRadioButton = New System.Windows.Forms.RadioButton()
        Me.categoriaGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.categoriaTextBox = New System.Windows.Forms.TextBox()
        Me.motivoDesligamentoGroupBox = New System.Windows.Forms.GroupBox()
        Me.descricaoMotivoDesligamentoTextBox = New System.Windows.Forms.TextBox()
        Me.motivoDesligamentoTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.naoRelacionarDemitidosRadioButton = New System.Windows.Forms.RadioButton()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.mesAniversarianteGroupBox = New System.Windows.Forms.GroupBox()
        Me.anualCheckBox = New System.Windows.Forms.CheckBox()
        Me.mesAniversarianteComboBox = New System.Windows.Forms.ComboBox()
        Me.vencimentoCNHGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dataFinalVencTextBox = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dataInicialVencTextBox = New System.Windows.Forms.TextBox()
        Me.rhControleGroupBox = New System.Windows.Forms.GroupBox()
        Me.rhControleTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoRhControleTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rhResponsavelGroupBox = New System.Windows.Forms.GroupBox()
        Me.rhResponsavelTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.descricaoRhResponsavelTextBox = New System.Windows.Forms.TextBox()
        Me.admissaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.dataFinalAdmTextBox = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dataInicialAdmTextBox = New System.Windows.Forms.TextBox()
        Me.vinculoGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.vinculoTextBox = New System.Windows.Forms.TextBox()
        Me.TabPrincipal = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.MediaIdadeRadioButton = New System.Windows.Forms.RadioButton()
        Me.faixaSalarialNomeRadioButton = New System.Windows.Forms.RadioButton()
        Me.outrosFiltrosCheckBox = New System.Windows.Forms.CheckBox()
        Me.nomeCpfAssinaturaRadioButton = New System.Windows.Forms.RadioButton()
        Me.nomCpfAdmDemRadioButton = New System.Windows.Forms.RadioButton()
        Me.listarDependentedCheckBox = New System.Windows.Forms.CheckBox()
        Me.servFuncSecEscoRadioButton = New System.Windows.Forms.RadioButton()
        Me.CNHRadioButton = New System.Windows.Forms.RadioButton()
        Me.nomeCPFRadioButton = New System.Windows.Forms.RadioButton()
        Me.categoriaRadioButton = New System.Windows.Forms.RadioButton()
        Me.funcionarioRadioButton = New System.Windows.Forms.RadioButton()
        Me.dadosPessoaisRadioButton = New System.Windows.Forms.RadioButton()
        Me.dadosPagamentoRadioButton = New System.Windows.Forms.RadioButton()
        Me.dadosCadastraisRadioButton = New System.Windows.Forms.RadioButton()
        Me.separadoFuncaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.nascAdmCpfRgPisMaeRadioButton = New System.Windows.Forms.RadioButton()
        Me.nascAdmCpfRgPisSecaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.NascAdmCpfRgPisRadioButton = New System.Windows.Forms.RadioButton()
        Me.separadoSecaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.emailRadioButton = New System.Windows.Forms.RadioButton()
        Me.desligadosRadioButton = New System.Windows.Forms.RadioButton()
        Me.filtroEscolaridadeRadioButton = New System.Windows.Forms.RadioButton()
        Me.enderecoRadioButton = New System.Windows.Forms.RadioButton()
        Me.enderecoSecaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.aniversariantesRadioButton = New System.Windows.Forms.RadioButton()
        Me.fichaRegistroRadioButton = New System.Windows.Forms.RadioButton()
        Me.permResuConjugeRadioButton = New System.Windows.Forms.RadioButton()
        Me.permResumidoRadioButton = New System.Windows.Forms.RadioButton()
        Me.inforPermanentesRadioButton = New System.Windows.Forms.RadioButton()
        Me.inforCalculoRadioButton = New System.Windows.Forms.RadioButton()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.anualFucaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.SeparatorControl2 = New DevExpress.XtraEditors.SeparatorControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.periodoCovidRadioButton = New System.Windows.Forms.RadioButton()
        Me.anualCargoFuncaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.cargoFuncaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.provimentoComboBox = New System.Windows.Forms.ComboBox()
        Me.audespCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.funcoesAtivasCheckBox = New System.Windows.Forms.CheckBox()
        Me.SeparFunTodosRadioButton = New System.Windows.Forms.RadioButton()
        Me.nomFuncFuncComProvAtivRadioButton = New System.Windows.Forms.RadioButton()
        Me.nomFuncAdmFuncInstFormRadioButton = New System.Windows.Forms.RadioButton()
        Me.nomAtivSecaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.nomFuncAtivSecaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.informacoesCTPSRadioButton = New System.Windows.Forms.RadioButton()
        Me.tempoAnteriorRadioButton = New System.Windows.Forms.RadioButton()
        Me.servAdmNascSecrCarFunSecRadioButton = New System.Windows.Forms.RadioButton()
        Me.especialidadeGroupBox = New System.Windows.Forms.GroupBox()
        Me.especialidadeInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.descricaoEspecialidadeFinalTextBox = New System.Windows.Forms.TextBox()
        Me.especialidadeFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoEspecialidadeInicialTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.descricaoFuncaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFuncaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.imprimirGroupBox = New System.Windows.Forms.GroupBox()
        Me.dadosCalculoCheckBox = New System.Windows.Forms.CheckBox()
        Me.bancoPagamentoCheckBox = New System.Windows.Forms.CheckBox()
        Me.informacoesRAISCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.outrosFiltrosGroupBox = New System.Windows.Forms.GroupBox()
        Me.outrosFiltDemissaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.demissaoTextBox = New System.Windows.Forms.TextBox()
        Me.maiorQueRadioButton = New System.Windows.Forms.RadioButton()
        Me.igualARadioButton = New System.Windows.Forms.RadioButton()
        Me.menorQueRadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoAgenteGroupBox = New System.Windows.Forms.GroupBox()
        Me.politicoCheckBox = New System.Windows.Forms.CheckBox()
        Me.naoPoliticoCheckBox = New System.Windows.Forms.CheckBox()
        Me.tempoContratoGroupBox = New System.Windows.Forms.GroupBox()
        Me.determinadoCheckBox = New System.Windows.Forms.CheckBox()
        Me.indeterminadoCheckBox = New System.Windows.Forms.CheckBox()
        Me.regimeJuridicoGroupBox = New System.Windows.Forms.GroupBox()
        Me.estatutarioCheckBox = New System.Windows.Forms.CheckBox()
        Me.celetistaCheckBox = New System.Windows.Forms.CheckBox()
        Me.demissaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dataFinalDemTextBox = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dataInicialDemTextBox = New System.Windows.Forms.TextBox()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.principalFlyoutPanel = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.localTrabalhoRadioButton = New System.Windows.Forms.RadioButton()
        Me.naoOrdenaRadioButton = New System.Windows.Forms.RadioButton()
        Me.rhControleRadioButton = New System.Windows.Forms.RadioButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.continuarButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.voltarRelatorioButton = New System.Windows.Forms.ToolStripButton()
        Me.FlyoutPanel2 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl1 = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.desligadosVoltarButton = New System.Windows.Forms.ToolStripButton()
        Me.FlyoutPanel3 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl2 = New DevExpress.Utils.FlyoutPanelControl()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.nomCpfAdmDemVoltarButton = New System.Windows.Forms.ToolStripButton()
        Me.nomFuncFuncComProvAtivLotHistRadioButton = New System.Windows.Forms.RadioButton()
        Me.secaoGroupBox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.categoriaGroupBox.SuspendLayout()
        Me.motivoDesligamentoGroupBox.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.mesAniversarianteGroupBox.SuspendLayout()
        Me.vencimentoCNHGroupBox.SuspendLayout()
        Me.rhControleGroupBox.SuspendLayout()
        Me.rhResponsavelGroupBox.SuspendLayout()
        Me.admissaoGroupBox.SuspendLayout()
        Me.vinculoGroupBox.SuspendLayout()
        Me.TabPrincipal.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeparatorControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.cargoFuncaoGroupBox.SuspendLayout()
        Me.especialidadeGroupBox.SuspendLayout()
        Me.funcaoGroupBox.SuspendLayout()
        Me.imprimirGroupBox.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.outrosFiltrosGroupBox.SuspendLayout()
        Me.outrosFiltDemissaoGroupBox.SuspendLayout()
        Me.tipoAgenteGroupBox.SuspendLayout()
        Me.tempoContratoGroupBox.SuspendLayout()
        Me.regimeJuridicoGroupBox.SuspendLayout()
        Me.demissaoGroupBox.SuspendLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalFlyoutPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.FlyoutPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel2.SuspendLayout()
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.FlyoutPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel3.SuspendLayout()
        CType(Me.FlyoutPanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'todosRadioButton
        '
        Me.todosRadioButton.AutoSize = True
        Me.todosRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.todosRadioButton.Location = New System.Drawing.Point(6, 17)
        Me.todosRadioButton.Name = "todosRadioButton"
        Me.todosRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.todosRadioButton.TabIndex = 0
        Me.todosRadioButton.Text = "Todos"
        Me.todosRadioButton.UseVisualStyleBackColor = True
        '
        'secaoGroupBox
        '
        Me.secaoGroupBox.Controls.Add(Me.secaoInicialTextBox)
        Me.secaoGroupBox.Controls.Add(Me.Label4)
        Me.secaoGroupBox.Controls.Add(Me.Label5)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.secaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoInicialTextBox)
        Me.secaoGroupBox.Location = New System.Drawing.Point(427, 464)
        Me.secaoGroupBox.Name = "secaoGroupBox"
        Me.secaoGroupBox.Size = New System.Drawing.Size(414, 102)
        Me.secaoGroupBox.TabIndex = 7
        Me.secaoGroupBox.TabStop = False
        '
        'secaoInicialTextBox
        '
        Me.secaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoInicialTextBox.Location = New System.Drawing.Point(8, 31)
        Me.secaoInicialTextBox.MaxLength = 8
        Me.secaoInicialTextBox.Name = "secaoInicialTextBox"
        Me.secaoInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.secaoInicialTextBox.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Seção Inicial (Centro de Custo)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Seção Final (Centro de Custo)"
        '
        'descricaoSecaoFinalTextBox
        '
        Me.descricaoSecaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoFinalTextBox.Location = New System.Drawing.Point(72, 75)
        Me.descricaoSecaoFinalTextBox.MaxLength = 255
        Me.descricaoSecaoFinalTextBox.Name = "descricaoSecaoFinalTextBox"
        Me.descricaoSecaoFinalTextBox.ReadOnly = True
        Me.descricaoSecaoFinalTextBox.Size = New System.Drawing.Size(332, 21)
        Me.descricaoSecaoFinalTextBox.TabIndex = 5
        '
        'secaoFinalTextBox
        '
        Me.secaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoFinalTextBox.Location = New System.Drawing.Point(8, 75)
        Me.secaoFinalTextBox.MaxLength = 8
        Me.secaoFinalTextBox.Name = "secaoFinalTextBox"
        Me.secaoFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.secaoFinalTextBox.TabIndex = 4
        '
        'descricaoSecaoInicialTextBox
        '
        Me.descricaoSecaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoInicialTextBox.Location = New System.Drawing.Point(72, 31)
        Me.descricaoSecaoInicialTextBox.MaxLength = 255
        Me.descricaoSecaoInicialTextBox.Name = "descricaoSecaoInicialTextBox"
        Me.descricaoSecaoInicialTextBox.ReadOnly = True
        Me.descricaoSecaoInicialTextBox.Size = New System.Drawing.Size(332, 21)
        Me.descricaoSecaoInicialTextBox.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ordemCategoriaRadioButton)
        Me.GroupBox2.Controls.Add(Me.ordemEscolaridadeRadioButton)
        Me.GroupBox2.Controls.Add(Me.PISRadioButton)
        Me.GroupBox2.Controls.Add(Me.RGRadioButton)
        Me.GroupBox2.Controls.Add(Me.CPFRadioButton)
        Me.GroupBox2.Controls.Add(Me.vinculoRaisRadioButton)
        Me.GroupBox2.Controls.Add(Me.agenciaRadioButton)
        Me.GroupBox2.Controls.Add(Me.bancoPagamentoRadioButton)
        Me.GroupBox2.Controls.Add(Me.dataDemissaoRadioButton)
        Me.GroupBox2.Controls.Add(Me.valorSalarioRadioButton)
        Me.GroupBox2.Controls.Add(Me.faixaSalarialRadioButton)
        Me.GroupBox2.Controls.Add(Me.descricaoFuncaoRadioButton)
        Me.GroupBox2.Controls.Add(Me.codigoFuncaoRadioButton)
        Me.GroupBox2.Controls.Add(Me.dataAdmissaoRadioButton)
        Me.GroupBox2.Controls.Add(Me.tipoMovimentoRadioButton)
        Me.GroupBox2.Controls.Add(Me.atividadeRadioButton)
        Me.GroupBox2.Controls.Add(Me.secaoRadioButton)
        Me.GroupBox2.Controls.Add(Me.nomeRadioButton)
        Me.GroupBox2.Controls.Add(Me.codigoRadioButton)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(140, 463)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ordem"
        '
        'ordemCategoriaRadioButton
        '
        Me.ordemCategoriaRadioButton.AutoSize = True
        Me.ordemCategoriaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ordemCategoriaRadioButton.Location = New System.Drawing.Point(7, 434)
        Me.ordemCategoriaRadioButton.Name = "ordemCategoriaRadioButton"
        Me.ordemCategoriaRadioButton.Size = New System.Drawing.Size(72, 17)
        Me.ordemCategoriaRadioButton.TabIndex = 19
        Me.ordemCategoriaRadioButton.Text = "Categoria"
        Me.ordemCategoriaRadioButton.UseVisualStyleBackColor = True
        '
        'ordemEscolaridadeRadioButton
        '
        Me.ordemEscolaridadeRadioButton.AutoSize = True
        Me.ordemEscolaridadeRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ordemEscolaridadeRadioButton.Location = New System.Drawing.Point(7, 411)
        Me.ordemEscolaridadeRadioButton.Name = "ordemEscolaridadeRadioButton"
        Me.ordemEscolaridadeRadioButton.Size = New System.Drawing.Size(85, 17)
        Me.ordemEscolaridadeRadioButton.TabIndex = 18
        Me.ordemEscolaridadeRadioButton.Text = "Escolaridade"
        Me.ordemEscolaridadeRadioButton.UseVisualStyleBackColor = True
        '
        'PISRadioButton
        '
        Me.PISRadioButton.AutoSize = True
        Me.PISRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PISRadioButton.Location = New System.Drawing.Point(7, 388)
        Me.PISRadioButton.Name = "PISRadioButton"
        Me.PISRadioButton.Size = New System.Drawing.Size(41, 17)
        Me.PISRadioButton.TabIndex = 17
        Me.PISRadioButton.Text = "PIS"
        Me.PISRadioButton.UseVisualStyleBackColor = True
        '
        'RGRadioButton
        '
        Me.RGRadioButton.AutoSize = True
        Me.RGRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RGRadioButton.Location = New System.Drawing.Point(7, 365)
        Me.RGRadioButton.Name = "RGRadioButton"
        Me.RGRadioButton.Size = New System.Drawing.Size(39, 17)
        Me.RGRadioButton.TabIndex = 16
        Me.RGRadioButton.Text = "RG"
        Me.RGRadioButton.UseVisualStyleBackColor = True
        '
        'CPFRadioButton
        '
        Me.CPFRadioButton.AutoSize = True
        Me.CPFRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CPFRadioButton.Location = New System.Drawing.Point(7, 342)
        Me.CPFRadioButton.Name = "CPFRadioButton"
        Me.CPFRadioButton.Size = New System.Drawing.Size(44, 17)
        Me.CPFRadioButton.TabIndex = 15
        Me.CPFRadioButton.Text = "CPF"
        Me.CPFRadioButton.UseVisualStyleBackColor = True
        '
        'vinculoRaisRadioButton
        '
        Me.vinculoRaisRadioButton.AutoSize = True
        Me.vinculoRaisRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculoRaisRadioButton.Location = New System.Drawing.Point(7, 319)
        Me.vinculoRaisRadioButton.Name = "vinculoRaisRadioButton"
        Me.vinculoRaisRadioButton.Size = New System.Drawing.Size(100, 17)
        Me.vinculoRaisRadioButton.TabIndex = 14
        Me.vinculoRaisRadioButton.Text = "Vinculo da RAIS"
        Me.vinculoRaisRadioButton.UseVisualStyleBackColor = True
        '
        'agenciaRadioButton
        '
        Me.agenciaRadioButton.AutoSize = True
        Me.agenciaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.agenciaRadioButton.Location = New System.Drawing.Point(7, 296)
        Me.agenciaRadioButton.Name = "agenciaRadioButton"
        Me.agenciaRadioButton.Size = New System.Drawing.Size(63, 17)
        Me.agenciaRadioButton.TabIndex = 13
        Me.agenciaRadioButton.Text = "Agência"
        Me.agenciaRadioButton.UseVisualStyleBackColor = True
        '
        'bancoPagamentoRadioButton
        '
        Me.bancoPagamentoRadioButton.AutoSize = True
        Me.bancoPagamentoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bancoPagamentoRadioButton.Location = New System.Drawing.Point(7, 273)
        Me.bancoPagamentoRadioButton.Name = "bancoPagamentoRadioButton"
        Me.bancoPagamentoRadioButton.Size = New System.Drawing.Size(126, 17)
        Me.bancoPagamentoRadioButton.TabIndex = 12
        Me.bancoPagamentoRadioButton.Text = "Banco de Pagamento"
        Me.bancoPagamentoRadioButton.UseVisualStyleBackColor = True
        '
        'dataDemissaoRadioButton
        '
        Me.dataDemissaoRadioButton.AutoSize = True
        Me.dataDemissaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataDemissaoRadioButton.Location = New System.Drawing.Point(7, 250)
        Me.dataDemissaoRadioButton.Name = "dataDemissaoRadioButton"
        Me.dataDemissaoRadioButton.Size = New System.Drawing.Size(111, 17)
        Me.dataDemissaoRadioButton.TabIndex = 11
        Me.dataDemissaoRadioButton.Text = "Data de Demissão"
        Me.dataDemissaoRadioButton.UseVisualStyleBackColor = True
        '
        'valorSalarioRadioButton
        '
        Me.valorSalarioRadioButton.AutoSize = True
        Me.valorSalarioRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.valorSalarioRadioButton.Location = New System.Drawing.Point(7, 227)
        Me.valorSalarioRadioButton.Name = "valorSalarioRadioButton"
        Me.valorSalarioRadioButton.Size = New System.Drawing.Size(99, 17)
        Me.valorSalarioRadioButton.TabIndex = 10
        Me.valorSalarioRadioButton.Text = "Valor do Salário"
        Me.valorSalarioRadioButton.UseVisualStyleBackColor = True
        '
        'faixaSalarialRadioButton
        '
        Me.faixaSalarialRadioButton.AutoSize = True
        Me.faixaSalarialRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faixaSalarialRadioButton.Location = New System.Drawing.Point(7, 204)
        Me.faixaSalarialRadioButton.Name = "faixaSalarialRadioButton"
        Me.faixaSalarialRadioButton.Size = New System.Drawing.Size(88, 17)
        Me.faixaSalarialRadioButton.TabIndex = 9
        Me.faixaSalarialRadioButton.Text = "Faixa Salarial"
        Me.faixaSalarialRadioButton.UseVisualStyleBackColor = True
        '
        'descricaoFuncaoRadioButton
        '
        Me.descricaoFuncaoRadioButton.AutoSize = True
        Me.descricaoFuncaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoRadioButton.Location = New System.Drawing.Point(7, 181)
        Me.descricaoFuncaoRadioButton.Name = "descricaoFuncaoRadioButton"
        Me.descricaoFuncaoRadioButton.Size = New System.Drawing.Size(124, 17)
        Me.descricaoFuncaoRadioButton.TabIndex = 8
        Me.descricaoFuncaoRadioButton.Text = "Descrição da Função"
        Me.descricaoFuncaoRadioButton.UseVisualStyleBackColor = True
        '
        'codigoFuncaoRadioButton
        '
        Me.codigoFuncaoRadioButton.AutoSize = True
        Me.codigoFuncaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoFuncaoRadioButton.Location = New System.Drawing.Point(7, 158)
        Me.codigoFuncaoRadioButton.Name = "codigoFuncaoRadioButton"
        Me.codigoFuncaoRadioButton.Size = New System.Drawing.Size(111, 17)
        Me.codigoFuncaoRadioButton.TabIndex = 7
        Me.codigoFuncaoRadioButton.Text = "Código da Função"
        Me.codigoFuncaoRadioButton.UseVisualStyleBackColor = True
        '
        'dataAdmissaoRadioButton
        '
        Me.dataAdmissaoRadioButton.AutoSize = True
        Me.dataAdmissaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataAdmissaoRadioButton.Location = New System.Drawing.Point(7, 135)
        Me.dataAdmissaoRadioButton.Name = "dataAdmissaoRadioButton"
        Me.dataAdmissaoRadioButton.Size = New System.Drawing.Size(111, 17)
        Me.dataAdmissaoRadioButton.TabIndex = 6
        Me.dataAdmissaoRadioButton.Text = "Data de Admissão"
        Me.dataAdmissaoRadioButton.UseVisualStyleBackColor = True
        '
        'tipoMovimentoRadioButton
        '
        Me.tipoMovimentoRadioButton.AutoSize = True
        Me.tipoMovimentoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoMovimentoRadioButton.Location = New System.Drawing.Point(7, 112)
        Me.tipoMovimentoRadioButton.Name = "tipoMovimentoRadioButton"
        Me.tipoMovimentoRadioButton.Size = New System.Drawing.Size(115, 17)
        Me.tipoMovimentoRadioButton.TabIndex = 5
        Me.tipoMovimentoRadioButton.Text = "Tipo de Movimento"
        Me.tipoMovimentoRadioButton.UseVisualStyleBackColor = True
        '
        'atividadeRadioButton
        '
        Me.atividadeRadioButton.AutoSize = True
        Me.atividadeRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atividadeRadioButton.Location = New System.Drawing.Point(7, 89)
        Me.atividadeRadioButton.Name = "atividadeRadioButton"
        Me.atividadeRadioButton.Size = New System.Drawing.Size(70, 17)
        Me.atividadeRadioButton.TabIndex = 4
        Me.atividadeRadioButton.Text = "Atividade"
        Me.atividadeRadioButton.UseVisualStyleBackColor = True
        '
        'secaoRadioButton
        '
        Me.secaoRadioButton.AutoSize = True
        Me.secaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoRadioButton.Location = New System.Drawing.Point(7, 66)
        Me.secaoRadioButton.Name = "secaoRadioButton"
        Me.secaoRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.secaoRadioButton.TabIndex = 3
        Me.secaoRadioButton.Text = "Seção"
        Me.secaoRadioButton.UseVisualStyleBackColor = True
        '
        'nomeRadioButton
        '
        Me.nomeRadioButton.AutoSize = True
        Me.nomeRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeRadioButton.Location = New System.Drawing.Point(7, 43)
        Me.nomeRadioButton.Name = "nomeRadioButton"
        Me.nomeRadioButton.Size = New System.Drawing.Size(52, 17)
        Me.nomeRadioButton.TabIndex = 1
        Me.nomeRadioButton.Text = "Nome"
        Me.nomeRadioButton.UseVisualStyleBackColor = True
        '
        'codigoRadioButton
        '
        Me.codigoRadioButton.AutoSize = True
        Me.codigoRadioButton.Checked = True
        Me.codigoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoRadioButton.Location = New System.Drawing.Point(7, 20)
        Me.codigoRadioButton.Name = "codigoRadioButton"
        Me.codigoRadioButton.Size = New System.Drawing.Size(58, 17)
        Me.codigoRadioButton.TabIndex = 0
        Me.codigoRadioButton.TabStop = True
        Me.codigoRadioButton.Text = "Código"
        Me.codigoRadioButton.UseVisualStyleBackColor = True
        '
        'categoriaGroupBox
        '
        Me.categoriaGroupBox.Controls.Add(Me.Label3)
        Me.categoriaGroupBox.Controls.Add(Me.categoriaTextBox)
        Me.categoriaGroupBox.Enabled = False
        Me.categoriaGroupBox.Location = New System.Drawing.Point(665, 223)
        Me.categoriaGroupBox.Name = "categoriaGroupBox"
        Me.categoriaGroupBox.Size = New System.Drawing.Size(87, 65)
        Me.categoriaGroupBox.TabIndex = 3
        Me.categoriaGroupBox.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Categoria"
        '
        'categoriaTextBox
        '
        Me.categoriaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.categoriaTextBox.Location = New System.Drawing.Point(12, 35)
        Me.categoriaTextBox.MaxLength = 10
        Me.categoriaTextBox.Name = "categoriaTextBox"
        Me.categoriaTextBox.Size = New System.Drawing.Size(66, 21)
        Me.categoriaTextBox.TabIndex = 1
        Me.categoriaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'motivoDesligamentoGroupBox
        '
        Me.motivoDesligamentoGroupBox.Controls.Add(Me.descricaoMotivoDesligamentoTextBox)
        Me.motivoDesligamentoGroupBox.Controls.Add(Me.motivoDesligamentoTextBox)
        Me.motivoDesligamentoGroupBox.Enabled = False
        Me.motivoDesligamentoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.motivoDesligamentoGroupBox.Location = New System.Drawing.Point(8, 70)
        Me.motivoDesligamentoGroupBox.Name = "motivoDesligamentoGroupBox"
        Me.motivoDesligamentoGroupBox.Size = New System.Drawing.Size(350, 45)
        Me.motivoDesligamentoGroupBox.TabIndex = 2
        Me.motivoDesligamentoGroupBox.TabStop = False
        Me.motivoDesligamentoGroupBox.Text = "Motivo Desligamento"
        '
        'descricaoMotivoDesligamentoTextBox
        '
        Me.descricaoMotivoDesligamentoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoMotivoDesligamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoMotivoDesligamentoTextBox.Location = New System.Drawing.Point(44, 17)
        Me.descricaoMotivoDesligamentoTextBox.MaxLength = 255
        Me.descricaoMotivoDesligamentoTextBox.Name = "descricaoMotivoDesligamentoTextBox"
        Me.descricaoMotivoDesligamentoTextBox.ReadOnly = True
        Me.descricaoMotivoDesligamentoTextBox.Size = New System.Drawing.Size(300, 21)
        Me.descricaoMotivoDesligamentoTextBox.TabIndex = 7
        '
        'motivoDesligamentoTextBox
        '
        Me.motivoDesligamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.motivoDesligamentoTextBox.Location = New System.Drawing.Point(9, 17)
        Me.motivoDesligamentoTextBox.MaxLength = 8
        Me.motivoDesligamentoTextBox.Name = "motivoDesligamentoTextBox"
        Me.motivoDesligamentoTextBox.Size = New System.Drawing.Size(32, 21)
        Me.motivoDesligamentoTextBox.TabIndex = 6
        Me.motivoDesligamentoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'funcionarioGroupBox
        '
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.label1)
        Me.funcionarioGroupBox.Controls.Add(Me.label2)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoInicialTextBox)
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(7, 464)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(414, 102)
        Me.funcionarioGroupBox.TabIndex = 8
        Me.funcionarioGroupBox.TabStop = False
        '
        'funcionarioInicialTextBox
        '
        Me.funcionarioInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioInicialTextBox.Location = New System.Drawing.Point(8, 31)
        Me.funcionarioInicialTextBox.MaxLength = 8
        Me.funcionarioInicialTextBox.Name = "funcionarioInicialTextBox"
        Me.funcionarioInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioInicialTextBox.TabIndex = 1
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(5, 13)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(92, 13)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Funcionário Inicial"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(5, 57)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(87, 13)
        Me.label2.TabIndex = 3
        Me.label2.Text = "Funcionário Final"
        '
        'descricaoFinalTextBox
        '
        Me.descricaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFinalTextBox.Location = New System.Drawing.Point(72, 75)
        Me.descricaoFinalTextBox.MaxLength = 255
        Me.descricaoFinalTextBox.Name = "descricaoFinalTextBox"
        Me.descricaoFinalTextBox.ReadOnly = True
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(332, 21)
        Me.descricaoFinalTextBox.TabIndex = 5
        '
        'funcionarioFinalTextBox
        '
        Me.funcionarioFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioFinalTextBox.Location = New System.Drawing.Point(8, 75)
        Me.funcionarioFinalTextBox.MaxLength = 8
        Me.funcionarioFinalTextBox.Name = "funcionarioFinalTextBox"
        Me.funcionarioFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioFinalTextBox.TabIndex = 4
        '
        'descricaoInicialTextBox
        '
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(72, 31)
        Me.descricaoInicialTextBox.MaxLength = 255
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(332, 21)
        Me.descricaoInicialTextBox.TabIndex = 2
        '
        'naoRelacionarDemitidosRadioButton
        '
        Me.naoRelacionarDemitidosRadioButton.AutoSize = True
        Me.naoRelacionarDemitidosRadioButton.Checked = True
        Me.naoRelacionarDemitidosRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.naoRelacionarDemitidosRadioButton.Location = New System.Drawing.Point(6, 40)
        Me.naoRelacionarDemitidosRadioButton.Name = "naoRelacionarDemitidosRadioButton"
        Me.naoRelacionarDemitidosRadioButton.Size = New System.Drawing.Size(143, 17)
        Me.naoRelacionarDemitidosRadioButton.TabIndex = 1
        Me.naoRelacionarDemitidosRadioButton.TabStop = True
        Me.naoRelacionarDemitidosRadioButton.Text = "Não relacionar Demitidos"
        Me.naoRelacionarDemitidosRadioButton.UseVisualStyleBackColor = True
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.toolStripSeparator1, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.botoesToolStrip.Size = New System.Drawing.Size(875, 25)
        Me.botoesToolStrip.TabIndex = 2
        '
        'selecaoButton
        '
        Me.selecaoButton.Image = My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "&Seleção"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.mesAniversarianteGroupBox)
        Me.principalPanel.Controls.Add(Me.vencimentoCNHGroupBox)
        Me.principalPanel.Controls.Add(Me.rhControleGroupBox)
        Me.principalPanel.Controls.Add(Me.categoriaGroupBox)
        Me.principalPanel.Controls.Add(Me.rhResponsavelGroupBox)
        Me.principalPanel.Controls.Add(Me.admissaoGroupBox)
        Me.principalPanel.Controls.Add(Me.vinculoGroupBox)
        Me.principalPanel.Controls.Add(Me.TabPrincipal)
        Me.principalPanel.Controls.Add(Me.especialidadeGroupBox)
        Me.principalPanel.Controls.Add(Me.funcaoGroupBox)
        Me.principalPanel.Controls.Add(Me.imprimirGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox4)
        Me.principalPanel.Controls.Add(Me.secaoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 30)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(851, 676)
        Me.principalPanel.TabIndex = 3
        '
        'mesAniversarianteGroupBox
        '
        Me.mesAniversarianteGroupBox.Controls.Add(Me.anualCheckBox)
        Me.mesAniversarianteGroupBox.Controls.Add(Me.mesAniversarianteComboBox)
        Me.mesAniversarianteGroupBox.Enabled = False
        Me.mesAniversarianteGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesAniversarianteGroupBox.Location = New System.Drawing.Point(665, 360)
        Me.mesAniversarianteGroupBox.Name = "mesAniversarianteGroupBox"
        Me.mesAniversarianteGroupBox.Size = New System.Drawing.Size(176, 48)
        Me.mesAniversarianteGroupBox.TabIndex = 4
        Me.mesAniversarianteGroupBox.TabStop = False
        Me.mesAniversarianteGroupBox.Text = "Mês Aniversariantes"
        '
        'anualCheckBox
        '
        Me.anualCheckBox.AutoSize = True
        Me.anualCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anualCheckBox.Location = New System.Drawing.Point(110, 20)
        Me.anualCheckBox.Name = "anualCheckBox"
        Me.anualCheckBox.Size = New System.Drawing.Size(53, 17)
        Me.anualCheckBox.TabIndex = 4
        Me.anualCheckBox.Text = "Anual"
        Me.anualCheckBox.UseVisualStyleBackColor = True
        '
        'mesAniversarianteComboBox
        '
        Me.mesAniversarianteComboBox.DropDownHeight = 90
        Me.mesAniversarianteComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mesAniversarianteComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesAniversarianteComboBox.FormattingEnabled = True
        Me.mesAniversarianteComboBox.IntegralHeight = False
        Me.mesAniversarianteComboBox.Items.AddRange(New Object() {"1 - Janeiro", "2 - Fevereiro", "3 - Março", "4 - Abril", "5 - Maio", "6 - Junho", "7 - Julho", "8 - Agosto", "9 - Setembro", "10 - Outubro", "11 - Novembro", "12 - Dezembro"})
        Me.mesAniversarianteComboBox.Location = New System.Drawing.Point(9, 17)
        Me.mesAniversarianteComboBox.Name = "mesAniversarianteComboBox"
        Me.mesAniversarianteComboBox.Size = New System.Drawing.Size(95, 21)
        Me.mesAniversarianteComboBox.TabIndex = 4
        '
        'vencimentoCNHGroupBox
        '
        Me.vencimentoCNHGroupBox.Controls.Add(Me.Label17)
        Me.vencimentoCNHGroupBox.Controls.Add(Me.dataFinalVencTextBox)
        Me.vencimentoCNHGroupBox.Controls.Add(Me.Label18)
        Me.vencimentoCNHGroupBox.Controls.Add(Me.dataInicialVencTextBox)
        Me.vencimentoCNHGroupBox.Enabled = False
        Me.vencimentoCNHGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vencimentoCNHGroupBox.Location = New System.Drawing.Point(665, 289)
        Me.vencimentoCNHGroupBox.Name = "vencimentoCNHGroupBox"
        Me.vencimentoCNHGroupBox.Size = New System.Drawing.Size(176, 68)
        Me.vencimentoCNHGroupBox.TabIndex = 5
        Me.vencimentoCNHGroupBox.TabStop = False
        Me.vencimentoCNHGroupBox.Text = "Vencimento CNH"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(80, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(55, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Data Final"
        '
        'dataFinalVencTextBox
        '
        Me.dataFinalVencTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFinalVencTextBox.Location = New System.Drawing.Point(83, 38)
        Me.dataFinalVencTextBox.MaxLength = 10
        Me.dataFinalVencTextBox.Name = "dataFinalVencTextBox"
        Me.dataFinalVencTextBox.Size = New System.Drawing.Size(65, 21)
        Me.dataFinalVencTextBox.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Data Inicial"
        '
        'dataInicialVencTextBox
        '
        Me.dataInicialVencTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicialVencTextBox.Location = New System.Drawing.Point(12, 38)
        Me.dataInicialVencTextBox.MaxLength = 10
        Me.dataInicialVencTextBox.Name = "dataInicialVencTextBox"
        Me.dataInicialVencTextBox.Size = New System.Drawing.Size(65, 21)
        Me.dataInicialVencTextBox.TabIndex = 1
        '
        'rhControleGroupBox
        '
        Me.rhControleGroupBox.Controls.Add(Me.rhControleTextBox)
        Me.rhControleGroupBox.Controls.Add(Me.descricaoRhControleTextBox)
        Me.rhControleGroupBox.Controls.Add(Me.Label9)
        Me.rhControleGroupBox.Location = New System.Drawing.Point(502, 408)
        Me.rhControleGroupBox.Name = "rhControleGroupBox"
        Me.rhControleGroupBox.Size = New System.Drawing.Size(339, 58)
        Me.rhControleGroupBox.TabIndex = 11
        Me.rhControleGroupBox.TabStop = False
        '
        'rhControleTextBox
        '
        Me.rhControleTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rhControleTextBox.Location = New System.Drawing.Point(8, 31)
        Me.rhControleTextBox.MaxLength = 8
        Me.rhControleTextBox.Name = "rhControleTextBox"
        Me.rhControleTextBox.Size = New System.Drawing.Size(61, 21)
        Me.rhControleTextBox.TabIndex = 4
        '
        'descricaoRhControleTextBox
        '
        Me.descricaoRhControleTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoRhControleTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoRhControleTextBox.Location = New System.Drawing.Point(72, 31)
        Me.descricaoRhControleTextBox.MaxLength = 255
        Me.descricaoRhControleTextBox.Name = "descricaoRhControleTextBox"
        Me.descricaoRhControleTextBox.ReadOnly = True
        Me.descricaoRhControleTextBox.Size = New System.Drawing.Size(258, 21)
        Me.descricaoRhControleTextBox.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "RH Controle"
        '
        'rhResponsavelGroupBox
        '
        Me.rhResponsavelGroupBox.Controls.Add(Me.rhResponsavelTextBox)
        Me.rhResponsavelGroupBox.Controls.Add(Me.Label8)
        Me.rhResponsavelGroupBox.Controls.Add(Me.descricaoRhResponsavelTextBox)
        Me.rhResponsavelGroupBox.Location = New System.Drawing.Point(153, 408)
        Me.rhResponsavelGroupBox.Name = "rhResponsavelGroupBox"
        Me.rhResponsavelGroupBox.Size = New System.Drawing.Size(343, 58)
        Me.rhResponsavelGroupBox.TabIndex = 10
        Me.rhResponsavelGroupBox.TabStop = False
        '
        'rhResponsavelTextBox
        '
        Me.rhResponsavelTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rhResponsavelTextBox.Location = New System.Drawing.Point(8, 31)
        Me.rhResponsavelTextBox.MaxLength = 8
        Me.rhResponsavelTextBox.Name = "rhResponsavelTextBox"
        Me.rhResponsavelTextBox.Size = New System.Drawing.Size(61, 21)
        Me.rhResponsavelTextBox.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "RH Responsável"
        '
        'descricaoRhResponsavelTextBox
        '
        Me.descricaoRhResponsavelTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoRhResponsavelTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoRhResponsavelTextBox.Location = New System.Drawing.Point(72, 31)
        Me.descricaoRhResponsavelTextBox.MaxLength = 255
        Me.descricaoRhResponsavelTextBox.Name = "descricaoRhResponsavelTextBox"
        Me.descricaoRhResponsavelTextBox.ReadOnly = True
        Me.descricaoRhResponsavelTextBox.Size = New System.Drawing.Size(261, 21)
        Me.descricaoRhResponsavelTextBox.TabIndex = 2
        '
        'admissaoGroupBox
        '
        Me.admissaoGroupBox.Controls.Add(Me.Label15)
        Me.admissaoGroupBox.Controls.Add(Me.dataFinalAdmTextBox)
        Me.admissaoGroupBox.Controls.Add(Me.Label16)
        Me.admissaoGroupBox.Controls.Add(Me.dataInicialAdmTextBox)
        Me.admissaoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.admissaoGroupBox.Location = New System.Drawing.Point(665, 156)
        Me.admissaoGroupBox.Name = "admissaoGroupBox"
        Me.admissaoGroupBox.Size = New System.Drawing.Size(176, 67)
        Me.admissaoGroupBox.TabIndex = 5
        Me.admissaoGroupBox.TabStop = False
        Me.admissaoGroupBox.Text = "Admissão"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(80, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Data Final"
        '
        'dataFinalAdmTextBox
        '
        Me.dataFinalAdmTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFinalAdmTextBox.Location = New System.Drawing.Point(83, 38)
        Me.dataFinalAdmTextBox.MaxLength = 10
        Me.dataFinalAdmTextBox.Name = "dataFinalAdmTextBox"
        Me.dataFinalAdmTextBox.Size = New System.Drawing.Size(65, 21)
        Me.dataFinalAdmTextBox.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Data Inicial"
        '
        'dataInicialAdmTextBox
        '
        Me.dataInicialAdmTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicialAdmTextBox.Location = New System.Drawing.Point(12, 38)
        Me.dataInicialAdmTextBox.MaxLength = 10
        Me.dataInicialAdmTextBox.Name = "dataInicialAdmTextBox"
        Me.dataInicialAdmTextBox.Size = New System.Drawing.Size(65, 21)
        Me.dataInicialAdmTextBox.TabIndex = 1
        '
        'vinculoGroupBox
        '
        Me.vinculoGroupBox.Controls.Add(Me.Label14)
        Me.vinculoGroupBox.Controls.Add(Me.vinculoTextBox)
        Me.vinculoGroupBox.Location = New System.Drawing.Point(758, 223)
        Me.vinculoGroupBox.Name = "vinculoGroupBox"
        Me.vinculoGroupBox.Size = New System.Drawing.Size(83, 65)
        Me.vinculoGroupBox.TabIndex = 4
        Me.vinculoGroupBox.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Vínculo"
        '
        'vinculoTextBox
        '
        Me.vinculoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculoTextBox.Location = New System.Drawing.Point(12, 35)
        Me.vinculoTextBox.MaxLength = 10
        Me.vinculoTextBox.Name = "vinculoTextBox"
        Me.vinculoTextBox.Size = New System.Drawing.Size(51, 21)
        Me.vinculoTextBox.TabIndex = 1
        Me.vinculoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPrincipal
        '
        Me.TabPrincipal.Controls.Add(Me.TabPage1)
        Me.TabPrincipal.Controls.Add(Me.TabPage2)
        Me.TabPrincipal.Location = New System.Drawing.Point(153, 3)
        Me.TabPrincipal.Name = "TabPrincipal"
        Me.TabPrincipal.SelectedIndex = 0
        Me.TabPrincipal.Size = New System.Drawing.Size(506, 405)
        Me.TabPrincipal.TabIndex = 10
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.MediaIdadeRadioButton)
        Me.TabPage1.Controls.Add(Me.faixaSalarialNomeRadioButton)
        Me.TabPage1.Controls.Add(Me.outrosFiltrosCheckBox)
        Me.TabPage1.Controls.Add(Me.nomeCpfAssinaturaRadioButton)
        Me.TabPage1.Controls.Add(Me.nomCpfAdmDemRadioButton)
        Me.TabPage1.Controls.Add(Me.listarDependentedCheckBox)
        Me.TabPage1.Controls.Add(Me.servFuncSecEscoRadioButton)
        Me.TabPage1.Controls.Add(Me.CNHRadioButton)
        Me.TabPage1.Controls.Add(Me.nomeCPFRadioButton)
        Me.TabPage1.Controls.Add(Me.categoriaRadioButton)
        Me.TabPage1.Controls.Add(Me.funcionarioRadioButton)
        Me.TabPage1.Controls.Add(Me.dadosPessoaisRadioButton)
        Me.TabPage1.Controls.Add(Me.dadosPagamentoRadioButton)
        Me.TabPage1.Controls.Add(Me.dadosCadastraisRadioButton)
        Me.TabPage1.Controls.Add(Me.separadoFuncaoRadioButton)
        Me.TabPage1.Controls.Add(Me.nascAdmCpfRgPisMaeRadioButton)
        Me.TabPage1.Controls.Add(Me.nascAdmCpfRgPisSecaoRadioButton)
        Me.TabPage1.Controls.Add(Me.NascAdmCpfRgPisRadioButton)
        Me.TabPage1.Controls.Add(Me.separadoSecaoRadioButton)
        Me.TabPage1.Controls.Add(Me.emailRadioButton)
        Me.TabPage1.Controls.Add(Me.desligadosRadioButton)
        Me.TabPage1.Controls.Add(Me.filtroEscolaridadeRadioButton)
        Me.TabPage1.Controls.Add(Me.enderecoRadioButton)
        Me.TabPage1.Controls.Add(Me.enderecoSecaoRadioButton)
        Me.TabPage1.Controls.Add(Me.aniversariantesRadioButton)
        Me.TabPage1.Controls.Add(Me.fichaRegistroRadioButton)
        Me.TabPage1.Controls.Add(Me.permResuConjugeRadioButton)
        Me.TabPage1.Controls.Add(Me.permResumidoRadioButton)
        Me.TabPage1.Controls.Add(Me.inforPermanentesRadioButton)
        Me.TabPage1.Controls.Add(Me.inforCalculoRadioButton)
        Me.TabPage1.Controls.Add(Me.SeparatorControl1)
        Me.TabPage1.Controls.Add(Me.anualFucaoCheckBox)
        Me.TabPage1.Controls.Add(Me.SeparatorControl2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(498, 379)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Filtro1"
        '
        'MediaIdadeRadioButton
        '
        Me.MediaIdadeRadioButton.AutoSize = True
        Me.MediaIdadeRadioButton.Location = New System.Drawing.Point(248, 256)
        Me.MediaIdadeRadioButton.Name = "MediaIdadeRadioButton"
        Me.MediaIdadeRadioButton.Size = New System.Drawing.Size(99, 17)
        Me.MediaIdadeRadioButton.TabIndex = 45
        Me.MediaIdadeRadioButton.TabStop = True
        Me.MediaIdadeRadioButton.Text = "Média de Idade"
        Me.MediaIdadeRadioButton.UseVisualStyleBackColor = True
        '
        'faixaSalarialNomeRadioButton
        '
        Me.faixaSalarialNomeRadioButton.AutoSize = True
        Me.faixaSalarialNomeRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.faixaSalarialNomeRadioButton.Location = New System.Drawing.Point(248, 233)
        Me.faixaSalarialNomeRadioButton.Name = "faixaSalarialNomeRadioButton"
        Me.faixaSalarialNomeRadioButton.Size = New System.Drawing.Size(122, 17)
        Me.faixaSalarialNomeRadioButton.TabIndex = 44
        Me.faixaSalarialNomeRadioButton.Text = "Faixa Salarial, Nome"
        Me.faixaSalarialNomeRadioButton.UseVisualStyleBackColor = True
        '
        'outrosFiltrosCheckBox
        '
        Me.outrosFiltrosCheckBox.AutoSize = True
        Me.outrosFiltrosCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.outrosFiltrosCheckBox.Location = New System.Drawing.Point(274, 283)
        Me.outrosFiltrosCheckBox.Name = "outrosFiltrosCheckBox"
        Me.outrosFiltrosCheckBox.Size = New System.Drawing.Size(102, 17)
        Me.outrosFiltrosCheckBox.TabIndex = 43
        Me.outrosFiltrosCheckBox.Text = "Outros Filtros"
        Me.outrosFiltrosCheckBox.UseVisualStyleBackColor = True
        '
        'nomeCpfAssinaturaRadioButton
        '
        Me.nomeCpfAssinaturaRadioButton.AutoSize = True
        Me.nomeCpfAssinaturaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeCpfAssinaturaRadioButton.Location = New System.Drawing.Point(248, 213)
        Me.nomeCpfAssinaturaRadioButton.Name = "nomeCpfAssinaturaRadioButton"
        Me.nomeCpfAssinaturaRadioButton.Size = New System.Drawing.Size(188, 17)
        Me.nomeCpfAssinaturaRadioButton.TabIndex = 39
        Me.nomeCpfAssinaturaRadioButton.Text = "Nome, CPF, Local para Assinatura"
        Me.nomeCpfAssinaturaRadioButton.UseVisualStyleBackColor = True
        '
        'nomCpfAdmDemRadioButton
        '
        Me.nomCpfAdmDemRadioButton.AutoSize = True
        Me.nomCpfAdmDemRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomCpfAdmDemRadioButton.Location = New System.Drawing.Point(248, 190)
        Me.nomCpfAdmDemRadioButton.Name = "nomCpfAdmDemRadioButton"
        Me.nomCpfAdmDemRadioButton.Size = New System.Drawing.Size(218, 17)
        Me.nomCpfAdmDemRadioButton.TabIndex = 38
        Me.nomCpfAdmDemRadioButton.Text = "Nome, CPF, Dt. Admissão, Dt. Demissão"
        Me.nomCpfAdmDemRadioButton.UseVisualStyleBackColor = True
        '
        'listarDependentedCheckBox
        '
        Me.listarDependentedCheckBox.AutoSize = True
        Me.listarDependentedCheckBox.Enabled = False
        Me.listarDependentedCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listarDependentedCheckBox.Location = New System.Drawing.Point(123, 98)
        Me.listarDependentedCheckBox.Name = "listarDependentedCheckBox"
        Me.listarDependentedCheckBox.Size = New System.Drawing.Size(119, 17)
        Me.listarDependentedCheckBox.TabIndex = 3
        Me.listarDependentedCheckBox.Text = "Listar Dependentes"
        Me.listarDependentedCheckBox.UseVisualStyleBackColor = True
        '
        'servFuncSecEscoRadioButton
        '
        Me.servFuncSecEscoRadioButton.AutoSize = True
        Me.servFuncSecEscoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.servFuncSecEscoRadioButton.Location = New System.Drawing.Point(248, 167)
        Me.servFuncSecEscoRadioButton.Name = "servFuncSecEscoRadioButton"
        Me.servFuncSecEscoRadioButton.Size = New System.Drawing.Size(210, 17)
        Me.servFuncSecEscoRadioButton.TabIndex = 37
        Me.servFuncSecEscoRadioButton.Text = "Servidor, Função, Seção, Escolaridade"
        Me.servFuncSecEscoRadioButton.UseVisualStyleBackColor = True
        '
        'CNHRadioButton
        '
        Me.CNHRadioButton.AutoSize = True
        Me.CNHRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNHRadioButton.Location = New System.Drawing.Point(248, 144)
        Me.CNHRadioButton.Name = "CNHRadioButton"
        Me.CNHRadioButton.Size = New System.Drawing.Size(46, 17)
        Me.CNHRadioButton.TabIndex = 36
        Me.CNHRadioButton.Text = "CNH"
        Me.CNHRadioButton.UseVisualStyleBackColor = True
        '
        'nomeCPFRadioButton
        '
        Me.nomeCPFRadioButton.AutoSize = True
        Me.nomeCPFRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeCPFRadioButton.Location = New System.Drawing.Point(248, 121)
        Me.nomeCPFRadioButton.Name = "nomeCPFRadioButton"
        Me.nomeCPFRadioButton.Size = New System.Drawing.Size(83, 17)
        Me.nomeCPFRadioButton.TabIndex = 35
        Me.nomeCPFRadioButton.Text = "Nome e CPF"
        Me.nomeCPFRadioButton.UseVisualStyleBackColor = True
        '
        'categoriaRadioButton
        '
        Me.categoriaRadioButton.AutoSize = True
        Me.categoriaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.categoriaRadioButton.Location = New System.Drawing.Point(248, 98)
        Me.categoriaRadioButton.Name = "categoriaRadioButton"
        Me.categoriaRadioButton.Size = New System.Drawing.Size(72, 17)
        Me.categoriaRadioButton.TabIndex = 34
        Me.categoriaRadioButton.Text = "Categoria"
        Me.categoriaRadioButton.UseVisualStyleBackColor = True
        '
        'funcionarioRadioButton
        '
        Me.funcionarioRadioButton.AutoSize = True
        Me.funcionarioRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioRadioButton.Location = New System.Drawing.Point(248, 75)
        Me.funcionarioRadioButton.Name = "funcionarioRadioButton"
        Me.funcionarioRadioButton.Size = New System.Drawing.Size(85, 17)
        Me.funcionarioRadioButton.TabIndex = 33
        Me.funcionarioRadioButton.Text = "Funcionários"
        Me.funcionarioRadioButton.UseVisualStyleBackColor = True
        '
        'dadosPessoaisRadioButton
        '
        Me.dadosPessoaisRadioButton.AutoSize = True
        Me.dadosPessoaisRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dadosPessoaisRadioButton.Location = New System.Drawing.Point(248, 52)
        Me.dadosPessoaisRadioButton.Name = "dadosPessoaisRadioButton"
        Me.dadosPessoaisRadioButton.Size = New System.Drawing.Size(114, 17)
        Me.dadosPessoaisRadioButton.TabIndex = 32
        Me.dadosPessoaisRadioButton.Text = "Dados de Pessoais"
        Me.dadosPessoaisRadioButton.UseVisualStyleBackColor = True
        '
        'dadosPagamentoRadioButton
        '
        Me.dadosPagamentoRadioButton.AutoSize = True
        Me.dadosPagamentoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dadosPagamentoRadioButton.Location = New System.Drawing.Point(248, 29)
        Me.dadosPagamentoRadioButton.Name = "dadosPagamentoRadioButton"
        Me.dadosPagamentoRadioButton.Size = New System.Drawing.Size(127, 17)
        Me.dadosPagamentoRadioButton.TabIndex = 31
        Me.dadosPagamentoRadioButton.Text = "Dados de Pagamento"
        Me.dadosPagamentoRadioButton.UseVisualStyleBackColor = True
        '
        'dadosCadastraisRadioButton
        '
        Me.dadosCadastraisRadioButton.AutoSize = True
        Me.dadosCadastraisRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dadosCadastraisRadioButton.Location = New System.Drawing.Point(248, 6)
        Me.dadosCadastraisRadioButton.Name = "dadosCadastraisRadioButton"
        Me.dadosCadastraisRadioButton.Size = New System.Drawing.Size(109, 17)
        Me.dadosCadastraisRadioButton.TabIndex = 30
        Me.dadosCadastraisRadioButton.Text = "Dados Cadastrais"
        Me.dadosCadastraisRadioButton.UseVisualStyleBackColor = True
        '
        'separadoFuncaoRadioButton
        '
        Me.separadoFuncaoRadioButton.AutoSize = True
        Me.separadoFuncaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.separadoFuncaoRadioButton.Location = New System.Drawing.Point(9, 351)
        Me.separadoFuncaoRadioButton.Name = "separadoFuncaoRadioButton"
        Me.separadoFuncaoRadioButton.Size = New System.Drawing.Size(128, 17)
        Me.separadoFuncaoRadioButton.TabIndex = 29
        Me.separadoFuncaoRadioButton.Text = "Separado por Função"
        Me.separadoFuncaoRadioButton.UseVisualStyleBackColor = True
        '
        'nascAdmCpfRgPisMaeRadioButton
        '
        Me.nascAdmCpfRgPisMaeRadioButton.AutoSize = True
        Me.nascAdmCpfRgPisMaeRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nascAdmCpfRgPisMaeRadioButton.Location = New System.Drawing.Point(9, 328)
        Me.nascAdmCpfRgPisMaeRadioButton.Name = "nascAdmCpfRgPisMaeRadioButton"
        Me.nascAdmCpfRgPisMaeRadioButton.Size = New System.Drawing.Size(268, 17)
        Me.nascAdmCpfRgPisMaeRadioButton.TabIndex = 28
        Me.nascAdmCpfRgPisMaeRadioButton.Text = "Dt. Nasc, Dt. Admissão, CPF, RG e PIS, Nome Mãe"
        Me.nascAdmCpfRgPisMaeRadioButton.UseVisualStyleBackColor = True
        '
        'nascAdmCpfRgPisSecaoRadioButton
        '
        Me.nascAdmCpfRgPisSecaoRadioButton.AutoSize = True
        Me.nascAdmCpfRgPisSecaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nascAdmCpfRgPisSecaoRadioButton.Location = New System.Drawing.Point(9, 282)
        Me.nascAdmCpfRgPisSecaoRadioButton.Name = "nascAdmCpfRgPisSecaoRadioButton"
        Me.nascAdmCpfRgPisSecaoRadioButton.Size = New System.Drawing.Size(257, 17)
        Me.nascAdmCpfRgPisSecaoRadioButton.TabIndex = 27
        Me.nascAdmCpfRgPisSecaoRadioButton.Text = "Nascimento, Admissão, CPF, RG e PIS por seção"
        Me.nascAdmCpfRgPisSecaoRadioButton.UseVisualStyleBackColor = True
        '
        'NascAdmCpfRgPisRadioButton
        '
        Me.NascAdmCpfRgPisRadioButton.AutoSize = True
        Me.NascAdmCpfRgPisRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NascAdmCpfRgPisRadioButton.Location = New System.Drawing.Point(9, 259)
        Me.NascAdmCpfRgPisRadioButton.Name = "NascAdmCpfRgPisRadioButton"
        Me.NascAdmCpfRgPisRadioButton.Size = New System.Drawing.Size(207, 17)
        Me.NascAdmCpfRgPisRadioButton.TabIndex = 26
        Me.NascAdmCpfRgPisRadioButton.Text = "Nascimento, Admissão, CPF, RG e PIS"
        Me.NascAdmCpfRgPisRadioButton.UseVisualStyleBackColor = True
        '
        'separadoSecaoRadioButton
        '
        Me.separadoSecaoRadioButton.AutoSize = True
        Me.separadoSecaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.separadoSecaoRadioButton.Location = New System.Drawing.Point(9, 236)
        Me.separadoSecaoRadioButton.Name = "separadoSecaoRadioButton"
        Me.separadoSecaoRadioButton.Size = New System.Drawing.Size(122, 17)
        Me.separadoSecaoRadioButton.TabIndex = 25
        Me.separadoSecaoRadioButton.Text = "Separado por Seção"
        Me.separadoSecaoRadioButton.UseVisualStyleBackColor = True
        '
        'emailRadioButton
        '
        Me.emailRadioButton.AutoSize = True
        Me.emailRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.emailRadioButton.Location = New System.Drawing.Point(9, 305)
        Me.emailRadioButton.Name = "emailRadioButton"
        Me.emailRadioButton.Size = New System.Drawing.Size(289, 17)
        Me.emailRadioButton.TabIndex = 24
        Me.emailRadioButton.Text = "Nome, CPF, Função, Provimento, Email, Tel, Endereço."
        Me.emailRadioButton.UseVisualStyleBackColor = True
        '
        'desligadosRadioButton
        '
        Me.desligadosRadioButton.AutoSize = True
        Me.desligadosRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desligadosRadioButton.Location = New System.Drawing.Point(9, 213)
        Me.desligadosRadioButton.Name = "desligadosRadioButton"
        Me.desligadosRadioButton.Size = New System.Drawing.Size(76, 17)
        Me.desligadosRadioButton.TabIndex = 23
        Me.desligadosRadioButton.Text = "Desligados"
        Me.desligadosRadioButton.UseVisualStyleBackColor = True
        '
        'filtroEscolaridadeRadioButton
        '
        Me.filtroEscolaridadeRadioButton.AutoSize = True
        Me.filtroEscolaridadeRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filtroEscolaridadeRadioButton.Location = New System.Drawing.Point(9, 190)
        Me.filtroEscolaridadeRadioButton.Name = "filtroEscolaridadeRadioButton"
        Me.filtroEscolaridadeRadioButton.Size = New System.Drawing.Size(85, 17)
        Me.filtroEscolaridadeRadioButton.TabIndex = 22
        Me.filtroEscolaridadeRadioButton.Text = "Escolaridade"
        Me.filtroEscolaridadeRadioButton.UseVisualStyleBackColor = True
        '
        'enderecoRadioButton
        '
        Me.enderecoRadioButton.AutoSize = True
        Me.enderecoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enderecoRadioButton.Location = New System.Drawing.Point(9, 167)
        Me.enderecoRadioButton.Name = "enderecoRadioButton"
        Me.enderecoRadioButton.Size = New System.Drawing.Size(70, 17)
        Me.enderecoRadioButton.TabIndex = 21
        Me.enderecoRadioButton.Text = "Endereço"
        Me.enderecoRadioButton.UseVisualStyleBackColor = True
        '
        'enderecoSecaoRadioButton
        '
        Me.enderecoSecaoRadioButton.AutoSize = True
        Me.enderecoSecaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enderecoSecaoRadioButton.Location = New System.Drawing.Point(9, 144)
        Me.enderecoSecaoRadioButton.Name = "enderecoSecaoRadioButton"
        Me.enderecoSecaoRadioButton.Size = New System.Drawing.Size(111, 17)
        Me.enderecoSecaoRadioButton.TabIndex = 20
        Me.enderecoSecaoRadioButton.Text = "Endereço e Seção"
        Me.enderecoSecaoRadioButton.UseVisualStyleBackColor = True
        '
        'aniversariantesRadioButton
        '
        Me.aniversariantesRadioButton.AutoSize = True
        Me.aniversariantesRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aniversariantesRadioButton.Location = New System.Drawing.Point(9, 121)
        Me.aniversariantesRadioButton.Name = "aniversariantesRadioButton"
        Me.aniversariantesRadioButton.Size = New System.Drawing.Size(100, 17)
        Me.aniversariantesRadioButton.TabIndex = 19
        Me.aniversariantesRadioButton.Text = "Aniversariantes"
        Me.aniversariantesRadioButton.UseVisualStyleBackColor = True
        '
        'fichaRegistroRadioButton
        '
        Me.fichaRegistroRadioButton.AutoSize = True
        Me.fichaRegistroRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fichaRegistroRadioButton.Location = New System.Drawing.Point(9, 98)
        Me.fichaRegistroRadioButton.Name = "fichaRegistroRadioButton"
        Me.fichaRegistroRadioButton.Size = New System.Drawing.Size(108, 17)
        Me.fichaRegistroRadioButton.TabIndex = 18
        Me.fichaRegistroRadioButton.Text = "Ficha de Registro"
        Me.fichaRegistroRadioButton.UseVisualStyleBackColor = True
        '
        'permResuConjugeRadioButton
        '
        Me.permResuConjugeRadioButton.AutoSize = True
        Me.permResuConjugeRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.permResuConjugeRadioButton.Location = New System.Drawing.Point(9, 75)
        Me.permResuConjugeRadioButton.Name = "permResuConjugeRadioButton"
        Me.permResuConjugeRadioButton.Size = New System.Drawing.Size(192, 17)
        Me.permResuConjugeRadioButton.TabIndex = 17
        Me.permResuConjugeRadioButton.Text = "Permanentes Resumido c/ Cônjuge"
        Me.permResuConjugeRadioButton.UseVisualStyleBackColor = True
        '
        'permResumidoRadioButton
        '
        Me.permResumidoRadioButton.AutoSize = True
        Me.permResumidoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.permResumidoRadioButton.Location = New System.Drawing.Point(9, 52)
        Me.permResumidoRadioButton.Name = "permResumidoRadioButton"
        Me.permResumidoRadioButton.Size = New System.Drawing.Size(137, 17)
        Me.permResumidoRadioButton.TabIndex = 16
        Me.permResumidoRadioButton.Text = "Permanentes Resumido"
        Me.permResumidoRadioButton.UseVisualStyleBackColor = True
        '
        'inforPermanentesRadioButton
        '
        Me.inforPermanentesRadioButton.AutoSize = True
        Me.inforPermanentesRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inforPermanentesRadioButton.Location = New System.Drawing.Point(9, 29)
        Me.inforPermanentesRadioButton.Name = "inforPermanentesRadioButton"
        Me.inforPermanentesRadioButton.Size = New System.Drawing.Size(151, 17)
        Me.inforPermanentesRadioButton.TabIndex = 15
        Me.inforPermanentesRadioButton.Text = "Informações Permanentes"
        Me.inforPermanentesRadioButton.UseVisualStyleBackColor = True
        '
        'inforCalculoRadioButton
        '
        Me.inforCalculoRadioButton.AutoSize = True
        Me.inforCalculoRadioButton.Checked = True
        Me.inforCalculoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inforCalculoRadioButton.Location = New System.Drawing.Point(9, 6)
        Me.inforCalculoRadioButton.Name = "inforCalculoRadioButton"
        Me.inforCalculoRadioButton.Size = New System.Drawing.Size(147, 17)
        Me.inforCalculoRadioButton.TabIndex = 14
        Me.inforCalculoRadioButton.TabStop = True
        Me.inforCalculoRadioButton.Text = "Informações para Cálculo"
        Me.inforCalculoRadioButton.UseVisualStyleBackColor = True
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.BackColor = System.Drawing.SystemColors.Control
        Me.SeparatorControl1.LineColor = System.Drawing.Color.Transparent
        Me.SeparatorControl1.Location = New System.Drawing.Point(9, 144)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(173, 25)
        Me.SeparatorControl1.TabIndex = 41
        '
        'anualFucaoCheckBox
        '
        Me.anualFucaoCheckBox.AutoSize = True
        Me.anualFucaoCheckBox.Enabled = False
        Me.anualFucaoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anualFucaoCheckBox.Location = New System.Drawing.Point(143, 352)
        Me.anualFucaoCheckBox.Name = "anualFucaoCheckBox"
        Me.anualFucaoCheckBox.Size = New System.Drawing.Size(53, 17)
        Me.anualFucaoCheckBox.TabIndex = 40
        Me.anualFucaoCheckBox.Text = "Anual"
        Me.anualFucaoCheckBox.UseVisualStyleBackColor = True
        '
        'SeparatorControl2
        '
        Me.SeparatorControl2.BackColor = System.Drawing.SystemColors.Control
        Me.SeparatorControl2.LineColor = System.Drawing.Color.Transparent
        Me.SeparatorControl2.Location = New System.Drawing.Point(117, 209)
        Me.SeparatorControl2.Name = "SeparatorControl2"
        Me.SeparatorControl2.Size = New System.Drawing.Size(373, 18)
        Me.SeparatorControl2.TabIndex = 42
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage2.Controls.Add(Me.nomFuncFuncComProvAtivLotHistRadioButton)
        Me.TabPage2.Controls.Add(Me.periodoCovidRadioButton)
        Me.TabPage2.Controls.Add(Me.anualCargoFuncaoCheckBox)
        Me.TabPage2.Controls.Add(Me.cargoFuncaoGroupBox)
        Me.TabPage2.Controls.Add(Me.SeparFunTodosRadioButton)
        Me.TabPage2.Controls.Add(Me.nomFuncFuncComProvAtivRadioButton)
        Me.TabPage2.Controls.Add(Me.nomFuncAdmFuncInstFormRadioButton)
        Me.TabPage2.Controls.Add(Me.nomAtivSecaoRadioButton)
        Me.TabPage2.Controls.Add(Me.nomFuncAtivSecaoRadioButton)
        Me.TabPage2.Controls.Add(Me.informacoesCTPSRadioButton)
        Me.TabPage2.Controls.Add(Me.tempoAnteriorRadioButton)
        Me.TabPage2.Controls.Add(Me.servAdmNascSecrCarFunSecRadioButton)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(498, 379)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Filtro2"
        '
        'periodoCovidRadioButton
        '
        Me.periodoCovidRadioButton.AutoSize = True
        Me.periodoCovidRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoCovidRadioButton.Location = New System.Drawing.Point(9, 190)
        Me.periodoCovidRadioButton.Name = "periodoCovidRadioButton"
        Me.periodoCovidRadioButton.Size = New System.Drawing.Size(234, 17)
        Me.periodoCovidRadioButton.TabIndex = 42
        Me.periodoCovidRadioButton.Text = "Funcionário Tempo Serviço período Covid19"
        Me.periodoCovidRadioButton.UseVisualStyleBackColor = True
        '
        'anualCargoFuncaoCheckBox
        '
        Me.anualCargoFuncaoCheckBox.AutoSize = True
        Me.anualCargoFuncaoCheckBox.Enabled = False
        Me.anualCargoFuncaoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anualCargoFuncaoCheckBox.Location = New System.Drawing.Point(234, 214)
        Me.anualCargoFuncaoCheckBox.Name = "anualCargoFuncaoCheckBox"
        Me.anualCargoFuncaoCheckBox.Size = New System.Drawing.Size(53, 17)
        Me.anualCargoFuncaoCheckBox.TabIndex = 41
        Me.anualCargoFuncaoCheckBox.Text = "Anual"
        Me.anualCargoFuncaoCheckBox.UseVisualStyleBackColor = True
        '
        'cargoFuncaoGroupBox
        '
        Me.cargoFuncaoGroupBox.Controls.Add(Me.provimentoComboBox)
        Me.cargoFuncaoGroupBox.Controls.Add(Me.audespCheckBox)
        Me.cargoFuncaoGroupBox.Controls.Add(Me.Label19)
        Me.cargoFuncaoGroupBox.Controls.Add(Me.funcoesAtivasCheckBox)
        Me.cargoFuncaoGroupBox.Location = New System.Drawing.Point(9, 230)
        Me.cargoFuncaoGroupBox.Name = "cargoFuncaoGroupBox"
        Me.cargoFuncaoGroupBox.Size = New System.Drawing.Size(479, 64)
        Me.cargoFuncaoGroupBox.TabIndex = 35
        Me.cargoFuncaoGroupBox.TabStop = False
        Me.cargoFuncaoGroupBox.Visible = False
        '
        'provimentoComboBox
        '
        Me.provimentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.provimentoComboBox.FormattingEnabled = True
        Me.provimentoComboBox.Items.AddRange(New Object() {"1 - Comissão", "2 - Efetivo", "3 - Agente Político", "4 - Aposentado/Pensionista", "5 - Contrato com Prazo Determinado", "6 - Conselheiro Tutelar", "7 - Estagiário"})
        Me.provimentoComboBox.Location = New System.Drawing.Point(12, 33)
        Me.provimentoComboBox.Name = "provimentoComboBox"
        Me.provimentoComboBox.Size = New System.Drawing.Size(202, 21)
        Me.provimentoComboBox.TabIndex = 34
        '
        'audespCheckBox
        '
        Me.audespCheckBox.AutoSize = True
        Me.audespCheckBox.Location = New System.Drawing.Point(220, 36)
        Me.audespCheckBox.Name = "audespCheckBox"
        Me.audespCheckBox.Size = New System.Drawing.Size(62, 17)
        Me.audespCheckBox.TabIndex = 31
        Me.audespCheckBox.Text = "Audesp"
        Me.audespCheckBox.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(115, 13)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "Forma de Provimento*"
        '
        'funcoesAtivasCheckBox
        '
        Me.funcoesAtivasCheckBox.AutoSize = True
        Me.funcoesAtivasCheckBox.Location = New System.Drawing.Point(288, 36)
        Me.funcoesAtivasCheckBox.Name = "funcoesAtivasCheckBox"
        Me.funcoesAtivasCheckBox.Size = New System.Drawing.Size(141, 17)
        Me.funcoesAtivasCheckBox.TabIndex = 32
        Me.funcoesAtivasCheckBox.Text = "Somente funções ativas"
        Me.funcoesAtivasCheckBox.UseVisualStyleBackColor = True
        '
        'SeparFunTodosRadioButton
        '
        Me.SeparFunTodosRadioButton.AutoSize = True
        Me.SeparFunTodosRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeparFunTodosRadioButton.Location = New System.Drawing.Point(9, 213)
        Me.SeparFunTodosRadioButton.Name = "SeparFunTodosRadioButton"
        Me.SeparFunTodosRadioButton.Size = New System.Drawing.Size(216, 17)
        Me.SeparFunTodosRadioButton.TabIndex = 30
        Me.SeparFunTodosRadioButton.Text = "Separado por Função todos Funcionário"
        Me.SeparFunTodosRadioButton.UseVisualStyleBackColor = True
        '
        'nomFuncFuncComProvAtivRadioButton
        '
        Me.nomFuncFuncComProvAtivRadioButton.AutoSize = True
        Me.nomFuncFuncComProvAtivRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomFuncFuncComProvAtivRadioButton.Location = New System.Drawing.Point(9, 144)
        Me.nomFuncFuncComProvAtivRadioButton.Name = "nomFuncFuncComProvAtivRadioButton"
        Me.nomFuncFuncComProvAtivRadioButton.Size = New System.Drawing.Size(375, 17)
        Me.nomFuncFuncComProvAtivRadioButton.TabIndex = 14
        Me.nomFuncFuncComProvAtivRadioButton.Text = "Nome, Função, Função Comissão, Forma Provimento, Exercício Atividade"
        Me.nomFuncFuncComProvAtivRadioButton.UseVisualStyleBackColor = True
        '
        'nomFuncAdmFuncInstFormRadioButton
        '
        Me.nomFuncAdmFuncInstFormRadioButton.AutoSize = True
        Me.nomFuncAdmFuncInstFormRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomFuncAdmFuncInstFormRadioButton.Location = New System.Drawing.Point(9, 121)
        Me.nomFuncAdmFuncInstFormRadioButton.Name = "nomFuncAdmFuncInstFormRadioButton"
        Me.nomFuncAdmFuncInstFormRadioButton.Size = New System.Drawing.Size(321, 17)
        Me.nomFuncAdmFuncInstFormRadioButton.TabIndex = 13
        Me.nomFuncAdmFuncInstFormRadioButton.Text = "Nome, Função, Data Admissão, Função, Instrução, Formação"
        Me.nomFuncAdmFuncInstFormRadioButton.UseVisualStyleBackColor = True
        '
        'nomAtivSecaoRadioButton
        '
        Me.nomAtivSecaoRadioButton.AutoSize = True
        Me.nomAtivSecaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomAtivSecaoRadioButton.Location = New System.Drawing.Point(9, 98)
        Me.nomAtivSecaoRadioButton.Name = "nomAtivSecaoRadioButton"
        Me.nomAtivSecaoRadioButton.Size = New System.Drawing.Size(162, 17)
        Me.nomAtivSecaoRadioButton.TabIndex = 12
        Me.nomAtivSecaoRadioButton.Text = "Nome, Atividade - Por Seção"
        Me.nomAtivSecaoRadioButton.UseVisualStyleBackColor = True
        '
        'nomFuncAtivSecaoRadioButton
        '
        Me.nomFuncAtivSecaoRadioButton.AutoSize = True
        Me.nomFuncAtivSecaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomFuncAtivSecaoRadioButton.Location = New System.Drawing.Point(9, 75)
        Me.nomFuncAtivSecaoRadioButton.Name = "nomFuncAtivSecaoRadioButton"
        Me.nomFuncAtivSecaoRadioButton.Size = New System.Drawing.Size(204, 17)
        Me.nomFuncAtivSecaoRadioButton.TabIndex = 11
        Me.nomFuncAtivSecaoRadioButton.Text = "Nome, Função, Atividade - Por Seção"
        Me.nomFuncAtivSecaoRadioButton.UseVisualStyleBackColor = True
        '
        'informacoesCTPSRadioButton
        '
        Me.informacoesCTPSRadioButton.AutoSize = True
        Me.informacoesCTPSRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.informacoesCTPSRadioButton.Location = New System.Drawing.Point(9, 52)
        Me.informacoesCTPSRadioButton.Name = "informacoesCTPSRadioButton"
        Me.informacoesCTPSRadioButton.Size = New System.Drawing.Size(113, 17)
        Me.informacoesCTPSRadioButton.TabIndex = 10
        Me.informacoesCTPSRadioButton.Text = "Informações CTPS"
        Me.informacoesCTPSRadioButton.UseVisualStyleBackColor = True
        '
        'tempoAnteriorRadioButton
        '
        Me.tempoAnteriorRadioButton.AutoSize = True
        Me.tempoAnteriorRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tempoAnteriorRadioButton.Location = New System.Drawing.Point(9, 29)
        Me.tempoAnteriorRadioButton.Name = "tempoAnteriorRadioButton"
        Me.tempoAnteriorRadioButton.Size = New System.Drawing.Size(99, 17)
        Me.tempoAnteriorRadioButton.TabIndex = 9
        Me.tempoAnteriorRadioButton.Text = "Tempo Anterior"
        Me.tempoAnteriorRadioButton.UseVisualStyleBackColor = True
        '
        'servAdmNascSecrCarFunSecRadioButton
        '
        Me.servAdmNascSecrCarFunSecRadioButton.AutoSize = True
        Me.servAdmNascSecrCarFunSecRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.servAdmNascSecrCarFunSecRadioButton.Location = New System.Drawing.Point(9, 6)
        Me.servAdmNascSecrCarFunSecRadioButton.Name = "servAdmNascSecrCarFunSecRadioButton"
        Me.servAdmNascSecrCarFunSecRadioButton.Size = New System.Drawing.Size(375, 17)
        Me.servAdmNascSecrCarFunSecRadioButton.TabIndex = 8
        Me.servAdmNascSecrCarFunSecRadioButton.Text = "Servidor, Admissão, Nascimento, Secretaria, Cargo e Função - Por seção"
        Me.servAdmNascSecrCarFunSecRadioButton.UseVisualStyleBackColor = True
        '
        'especialidadeGroupBox
        '
        Me.especialidadeGroupBox.Controls.Add(Me.especialidadeInicialTextBox)
        Me.especialidadeGroupBox.Controls.Add(Me.Label6)
        Me.especialidadeGroupBox.Controls.Add(Me.Label7)
        Me.especialidadeGroupBox.Controls.Add(Me.descricaoEspecialidadeFinalTextBox)
        Me.especialidadeGroupBox.Controls.Add(Me.especialidadeFinalTextBox)
        Me.especialidadeGroupBox.Controls.Add(Me.descricaoEspecialidadeInicialTextBox)
        Me.especialidadeGroupBox.Enabled = False
        Me.especialidadeGroupBox.Location = New System.Drawing.Point(428, 565)
        Me.especialidadeGroupBox.Name = "especialidadeGroupBox"
        Me.especialidadeGroupBox.Size = New System.Drawing.Size(413, 102)
        Me.especialidadeGroupBox.TabIndex = 8
        Me.especialidadeGroupBox.TabStop = False
        '
        'especialidadeInicialTextBox
        '
        Me.especialidadeInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.especialidadeInicialTextBox.Location = New System.Drawing.Point(8, 31)
        Me.especialidadeInicialTextBox.MaxLength = 8
        Me.especialidadeInicialTextBox.Name = "especialidadeInicialTextBox"
        Me.especialidadeInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.especialidadeInicialTextBox.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Especialidade Inicial"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Especialidade Final"
        '
        'descricaoEspecialidadeFinalTextBox
        '
        Me.descricaoEspecialidadeFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoEspecialidadeFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoEspecialidadeFinalTextBox.Location = New System.Drawing.Point(72, 74)
        Me.descricaoEspecialidadeFinalTextBox.MaxLength = 255
        Me.descricaoEspecialidadeFinalTextBox.Name = "descricaoEspecialidadeFinalTextBox"
        Me.descricaoEspecialidadeFinalTextBox.ReadOnly = True
        Me.descricaoEspecialidadeFinalTextBox.Size = New System.Drawing.Size(332, 21)
        Me.descricaoEspecialidadeFinalTextBox.TabIndex = 5
        '
        'especialidadeFinalTextBox
        '
        Me.especialidadeFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.especialidadeFinalTextBox.Location = New System.Drawing.Point(8, 74)
        Me.especialidadeFinalTextBox.MaxLength = 8
        Me.especialidadeFinalTextBox.Name = "especialidadeFinalTextBox"
        Me.especialidadeFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.especialidadeFinalTextBox.TabIndex = 4
        '
        'descricaoEspecialidadeInicialTextBox
        '
        Me.descricaoEspecialidadeInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoEspecialidadeInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoEspecialidadeInicialTextBox.Location = New System.Drawing.Point(72, 31)
        Me.descricaoEspecialidadeInicialTextBox.MaxLength = 255
        Me.descricaoEspecialidadeInicialTextBox.Name = "descricaoEspecialidadeInicialTextBox"
        Me.descricaoEspecialidadeInicialTextBox.ReadOnly = True
        Me.descricaoEspecialidadeInicialTextBox.Size = New System.Drawing.Size(332, 21)
        Me.descricaoEspecialidadeInicialTextBox.TabIndex = 2
        '
        'funcaoGroupBox
        '
        Me.funcaoGroupBox.Controls.Add(Me.funcaoInicialTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.Label10)
        Me.funcaoGroupBox.Controls.Add(Me.Label12)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoFuncaoFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.funcaoFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoFuncaoInicialTextBox)
        Me.funcaoGroupBox.Location = New System.Drawing.Point(7, 565)
        Me.funcaoGroupBox.Name = "funcaoGroupBox"
        Me.funcaoGroupBox.Size = New System.Drawing.Size(414, 102)
        Me.funcaoGroupBox.TabIndex = 9
        Me.funcaoGroupBox.TabStop = False
        '
        'funcaoInicialTextBox
        '
        Me.funcaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoInicialTextBox.Location = New System.Drawing.Point(8, 31)
        Me.funcaoInicialTextBox.MaxLength = 8
        Me.funcaoInicialTextBox.Name = "funcaoInicialTextBox"
        Me.funcaoInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcaoInicialTextBox.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Função Inicial"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Função Final"
        '
        'descricaoFuncaoFinalTextBox
        '
        Me.descricaoFuncaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoFinalTextBox.Location = New System.Drawing.Point(72, 74)
        Me.descricaoFuncaoFinalTextBox.MaxLength = 255
        Me.descricaoFuncaoFinalTextBox.Name = "descricaoFuncaoFinalTextBox"
        Me.descricaoFuncaoFinalTextBox.ReadOnly = True
        Me.descricaoFuncaoFinalTextBox.Size = New System.Drawing.Size(332, 21)
        Me.descricaoFuncaoFinalTextBox.TabIndex = 5
        '
        'funcaoFinalTextBox
        '
        Me.funcaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoFinalTextBox.Location = New System.Drawing.Point(8, 74)
        Me.funcaoFinalTextBox.MaxLength = 8
        Me.funcaoFinalTextBox.Name = "funcaoFinalTextBox"
        Me.funcaoFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcaoFinalTextBox.TabIndex = 4
        '
        'descricaoFuncaoInicialTextBox
        '
        Me.descricaoFuncaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoInicialTextBox.Location = New System.Drawing.Point(72, 31)
        Me.descricaoFuncaoInicialTextBox.MaxLength = 255
        Me.descricaoFuncaoInicialTextBox.Name = "descricaoFuncaoInicialTextBox"
        Me.descricaoFuncaoInicialTextBox.ReadOnly = True
        Me.descricaoFuncaoInicialTextBox.Size = New System.Drawing.Size(332, 21)
        Me.descricaoFuncaoInicialTextBox.TabIndex = 2
        '
        'imprimirGroupBox
        '
        Me.imprimirGroupBox.Controls.Add(Me.dadosCalculoCheckBox)
        Me.imprimirGroupBox.Controls.Add(Me.bancoPagamentoCheckBox)
        Me.imprimirGroupBox.Controls.Add(Me.informacoesRAISCheckBox)
        Me.imprimirGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imprimirGroupBox.Location = New System.Drawing.Point(665, 3)
        Me.imprimirGroupBox.Name = "imprimirGroupBox"
        Me.imprimirGroupBox.Size = New System.Drawing.Size(176, 88)
        Me.imprimirGroupBox.TabIndex = 4
        Me.imprimirGroupBox.TabStop = False
        Me.imprimirGroupBox.Text = "Imprimir"
        '
        'dadosCalculoCheckBox
        '
        Me.dadosCalculoCheckBox.AutoSize = True
        Me.dadosCalculoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dadosCalculoCheckBox.Location = New System.Drawing.Point(8, 17)
        Me.dadosCalculoCheckBox.Name = "dadosCalculoCheckBox"
        Me.dadosCalculoCheckBox.Size = New System.Drawing.Size(108, 17)
        Me.dadosCalculoCheckBox.TabIndex = 0
        Me.dadosCalculoCheckBox.Text = "Dados de Cálculo"
        Me.dadosCalculoCheckBox.UseVisualStyleBackColor = True
        '
        'bancoPagamentoCheckBox
        '
        Me.bancoPagamentoCheckBox.AutoSize = True
        Me.bancoPagamentoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bancoPagamentoCheckBox.Location = New System.Drawing.Point(8, 40)
        Me.bancoPagamentoCheckBox.Name = "bancoPagamentoCheckBox"
        Me.bancoPagamentoCheckBox.Size = New System.Drawing.Size(162, 17)
        Me.bancoPagamentoCheckBox.TabIndex = 1
        Me.bancoPagamentoCheckBox.Text = "FGTS / Banco de Pagamento"
        Me.bancoPagamentoCheckBox.UseVisualStyleBackColor = True
        '
        'informacoesRAISCheckBox
        '
        Me.informacoesRAISCheckBox.AutoSize = True
        Me.informacoesRAISCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.informacoesRAISCheckBox.Location = New System.Drawing.Point(8, 63)
        Me.informacoesRAISCheckBox.Name = "informacoesRAISCheckBox"
        Me.informacoesRAISCheckBox.Size = New System.Drawing.Size(138, 17)
        Me.informacoesRAISCheckBox.TabIndex = 2
        Me.informacoesRAISCheckBox.Text = "Informações para RAIS"
        Me.informacoesRAISCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.naoRelacionarDemitidosRadioButton)
        Me.GroupBox4.Controls.Add(Me.todosRadioButton)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(665, 92)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(176, 64)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Funcionário(s)"
        '
        'outrosFiltrosGroupBox
        '
        Me.outrosFiltrosGroupBox.Controls.Add(Me.outrosFiltDemissaoGroupBox)
        Me.outrosFiltrosGroupBox.Controls.Add(Me.tipoAgenteGroupBox)
        Me.outrosFiltrosGroupBox.Controls.Add(Me.tempoContratoGroupBox)
        Me.outrosFiltrosGroupBox.Controls.Add(Me.regimeJuridicoGroupBox)
        Me.outrosFiltrosGroupBox.Enabled = False
        Me.outrosFiltrosGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.outrosFiltrosGroupBox.Location = New System.Drawing.Point(8, 8)
        Me.outrosFiltrosGroupBox.Name = "outrosFiltrosGroupBox"
        Me.outrosFiltrosGroupBox.Size = New System.Drawing.Size(159, 354)
        Me.outrosFiltrosGroupBox.TabIndex = 5
        Me.outrosFiltrosGroupBox.TabStop = False
        '
        'outrosFiltDemissaoGroupBox
        '
        Me.outrosFiltDemissaoGroupBox.Controls.Add(Me.demissaoTextBox)
        Me.outrosFiltDemissaoGroupBox.Controls.Add(Me.maiorQueRadioButton)
        Me.outrosFiltDemissaoGroupBox.Controls.Add(Me.igualARadioButton)
        Me.outrosFiltDemissaoGroupBox.Controls.Add(Me.menorQueRadioButton)
        Me.outrosFiltDemissaoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.outrosFiltDemissaoGroupBox.Location = New System.Drawing.Point(8, 222)
        Me.outrosFiltDemissaoGroupBox.Name = "outrosFiltDemissaoGroupBox"
        Me.outrosFiltDemissaoGroupBox.Size = New System.Drawing.Size(142, 123)
        Me.outrosFiltDemissaoGroupBox.TabIndex = 13
        Me.outrosFiltDemissaoGroupBox.TabStop = False
        Me.outrosFiltDemissaoGroupBox.Text = "Demissão"
        '
        'demissaoTextBox
        '
        Me.demissaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.demissaoTextBox.Location = New System.Drawing.Point(8, 89)
        Me.demissaoTextBox.MaxLength = 10
        Me.demissaoTextBox.Name = "demissaoTextBox"
        Me.demissaoTextBox.Size = New System.Drawing.Size(77, 21)
        Me.demissaoTextBox.TabIndex = 23
        Me.demissaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'maiorQueRadioButton
        '
        Me.maiorQueRadioButton.AutoSize = True
        Me.maiorQueRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.maiorQueRadioButton.Location = New System.Drawing.Point(8, 66)
        Me.maiorQueRadioButton.Name = "maiorQueRadioButton"
        Me.maiorQueRadioButton.Size = New System.Drawing.Size(72, 17)
        Me.maiorQueRadioButton.TabIndex = 22
        Me.maiorQueRadioButton.Text = "Maior que"
        Me.maiorQueRadioButton.UseVisualStyleBackColor = True
        '
        'igualARadioButton
        '
        Me.igualARadioButton.AutoSize = True
        Me.igualARadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.igualARadioButton.Location = New System.Drawing.Point(9, 43)
        Me.igualARadioButton.Name = "igualARadioButton"
        Me.igualARadioButton.Size = New System.Drawing.Size(58, 17)
        Me.igualARadioButton.TabIndex = 21
        Me.igualARadioButton.Text = "Igual a"
        Me.igualARadioButton.UseVisualStyleBackColor = True
        '
        'menorQueRadioButton
        '
        Me.menorQueRadioButton.AutoSize = True
        Me.menorQueRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menorQueRadioButton.Location = New System.Drawing.Point(9, 20)
        Me.menorQueRadioButton.Name = "menorQueRadioButton"
        Me.menorQueRadioButton.Size = New System.Drawing.Size(76, 17)
        Me.menorQueRadioButton.TabIndex = 20
        Me.menorQueRadioButton.Text = "Menor que"
        Me.menorQueRadioButton.UseVisualStyleBackColor = True
        '
        'tipoAgenteGroupBox
        '
        Me.tipoAgenteGroupBox.Controls.Add(Me.politicoCheckBox)
        Me.tipoAgenteGroupBox.Controls.Add(Me.naoPoliticoCheckBox)
        Me.tipoAgenteGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoAgenteGroupBox.Location = New System.Drawing.Point(8, 151)
        Me.tipoAgenteGroupBox.Name = "tipoAgenteGroupBox"
        Me.tipoAgenteGroupBox.Size = New System.Drawing.Size(142, 65)
        Me.tipoAgenteGroupBox.TabIndex = 12
        Me.tipoAgenteGroupBox.TabStop = False
        Me.tipoAgenteGroupBox.Text = "Tipo de Agente"
        '
        'politicoCheckBox
        '
        Me.politicoCheckBox.AutoSize = True
        Me.politicoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.politicoCheckBox.Location = New System.Drawing.Point(8, 17)
        Me.politicoCheckBox.Name = "politicoCheckBox"
        Me.politicoCheckBox.Size = New System.Drawing.Size(59, 17)
        Me.politicoCheckBox.TabIndex = 0
        Me.politicoCheckBox.Text = "Político"
        Me.politicoCheckBox.UseVisualStyleBackColor = True
        '
        'naoPoliticoCheckBox
        '
        Me.naoPoliticoCheckBox.AutoSize = True
        Me.naoPoliticoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.naoPoliticoCheckBox.Location = New System.Drawing.Point(8, 40)
        Me.naoPoliticoCheckBox.Name = "naoPoliticoCheckBox"
        Me.naoPoliticoCheckBox.Size = New System.Drawing.Size(81, 17)
        Me.naoPoliticoCheckBox.TabIndex = 1
        Me.naoPoliticoCheckBox.Text = "Não Político"
        Me.naoPoliticoCheckBox.UseVisualStyleBackColor = True
        '
        'tempoContratoGroupBox
        '
        Me.tempoContratoGroupBox.Controls.Add(Me.determinadoCheckBox)
        Me.tempoContratoGroupBox.Controls.Add(Me.indeterminadoCheckBox)
        Me.tempoContratoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tempoContratoGroupBox.Location = New System.Drawing.Point(8, 80)
        Me.tempoContratoGroupBox.Name = "tempoContratoGroupBox"
        Me.tempoContratoGroupBox.Size = New System.Drawing.Size(142, 65)
        Me.tempoContratoGroupBox.TabIndex = 12
        Me.tempoContratoGroupBox.TabStop = False
        Me.tempoContratoGroupBox.Text = "Tempo de Contrato"
        '
        'determinadoCheckBox
        '
        Me.determinadoCheckBox.AutoSize = True
        Me.determinadoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.determinadoCheckBox.Location = New System.Drawing.Point(8, 17)
        Me.determinadoCheckBox.Name = "determinadoCheckBox"
        Me.determinadoCheckBox.Size = New System.Drawing.Size(87, 17)
        Me.determinadoCheckBox.TabIndex = 0
        Me.determinadoCheckBox.Text = "Determinado"
        Me.determinadoCheckBox.UseVisualStyleBackColor = True
        '
        'indeterminadoCheckBox
        '
        Me.indeterminadoCheckBox.AutoSize = True
        Me.indeterminadoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.indeterminadoCheckBox.Location = New System.Drawing.Point(8, 40)
        Me.indeterminadoCheckBox.Name = "indeterminadoCheckBox"
        Me.indeterminadoCheckBox.Size = New System.Drawing.Size(96, 17)
        Me.indeterminadoCheckBox.TabIndex = 1
        Me.indeterminadoCheckBox.Text = "Indeterminado"
        Me.indeterminadoCheckBox.UseVisualStyleBackColor = True
        '
        'regimeJuridicoGroupBox
        '
        Me.regimeJuridicoGroupBox.Controls.Add(Me.estatutarioCheckBox)
        Me.regimeJuridicoGroupBox.Controls.Add(Me.celetistaCheckBox)
        Me.regimeJuridicoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.regimeJuridicoGroupBox.Location = New System.Drawing.Point(8, 9)
        Me.regimeJuridicoGroupBox.Name = "regimeJuridicoGroupBox"
        Me.regimeJuridicoGroupBox.Size = New System.Drawing.Size(142, 65)
        Me.regimeJuridicoGroupBox.TabIndex = 11
        Me.regimeJuridicoGroupBox.TabStop = False
        Me.regimeJuridicoGroupBox.Text = "Regime Jurídico"
        '
        'estatutarioCheckBox
        '
        Me.estatutarioCheckBox.AutoSize = True
        Me.estatutarioCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.estatutarioCheckBox.Location = New System.Drawing.Point(8, 17)
        Me.estatutarioCheckBox.Name = "estatutarioCheckBox"
        Me.estatutarioCheckBox.Size = New System.Drawing.Size(79, 17)
        Me.estatutarioCheckBox.TabIndex = 0
        Me.estatutarioCheckBox.Text = "Estatutário"
        Me.estatutarioCheckBox.UseVisualStyleBackColor = True
        '
        'celetistaCheckBox
        '
        Me.celetistaCheckBox.AutoSize = True
        Me.celetistaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.celetistaCheckBox.Location = New System.Drawing.Point(8, 40)
        Me.celetistaCheckBox.Name = "celetistaCheckBox"
        Me.celetistaCheckBox.Size = New System.Drawing.Size(68, 17)
        Me.celetistaCheckBox.TabIndex = 1
        Me.celetistaCheckBox.Text = "Celetista"
        Me.celetistaCheckBox.UseVisualStyleBackColor = True
        '
        'demissaoGroupBox
        '
        Me.demissaoGroupBox.Controls.Add(Me.Label11)
        Me.demissaoGroupBox.Controls.Add(Me.dataFinalDemTextBox)
        Me.demissaoGroupBox.Controls.Add(Me.Label13)
        Me.demissaoGroupBox.Controls.Add(Me.dataInicialDemTextBox)
        Me.demissaoGroupBox.Enabled = False
        Me.demissaoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.demissaoGroupBox.Location = New System.Drawing.Point(8, 8)
        Me.demissaoGroupBox.Name = "demissaoGroupBox"
        Me.demissaoGroupBox.Size = New System.Drawing.Size(156, 62)
        Me.demissaoGroupBox.TabIndex = 4
        Me.demissaoGroupBox.TabStop = False
        Me.demissaoGroupBox.Text = "Demissão"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(77, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Data Final"
        '
        'dataFinalDemTextBox
        '
        Me.dataFinalDemTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFinalDemTextBox.Location = New System.Drawing.Point(80, 35)
        Me.dataFinalDemTextBox.MaxLength = 10
        Me.dataFinalDemTextBox.Name = "dataFinalDemTextBox"
        Me.dataFinalDemTextBox.Size = New System.Drawing.Size(65, 21)
        Me.dataFinalDemTextBox.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Data Inicial"
        '
        'dataInicialDemTextBox
        '
        Me.dataInicialDemTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicialDemTextBox.Location = New System.Drawing.Point(9, 35)
        Me.dataInicialDemTextBox.MaxLength = 10
        Me.dataInicialDemTextBox.Name = "dataInicialDemTextBox"
        Me.dataInicialDemTextBox.Size = New System.Drawing.Size(65, 21)
        Me.dataInicialDemTextBox.TabIndex = 1
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel1.Appearance.Options.UseBackColor = True
        Me.FlyoutPanel1.Controls.Add(Me.principalFlyoutPanel)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(893, 40)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.OptionsBeakPanel.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel1.OwnerControl = Me.SeparatorControl1
        Me.FlyoutPanel1.Size = New System.Drawing.Size(173, 132)
        Me.FlyoutPanel1.TabIndex = 18
        '
        'principalFlyoutPanel
        '
        Me.principalFlyoutPanel.Controls.Add(Me.Panel1)
        Me.principalFlyoutPanel.Controls.Add(Me.ToolStrip1)
        Me.principalFlyoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.principalFlyoutPanel.FlyoutPanel = Me.FlyoutPanel1
        Me.principalFlyoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.principalFlyoutPanel.Name = "principalFlyoutPanel"
        Me.principalFlyoutPanel.Size = New System.Drawing.Size(173, 132)
        Me.principalFlyoutPanel.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox18)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(2, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(169, 103)
        Me.Panel1.TabIndex = 2
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.localTrabalhoRadioButton)
        Me.GroupBox18.Controls.Add(Me.naoOrdenaRadioButton)
        Me.GroupBox18.Controls.Add(Me.rhControleRadioButton)
        Me.GroupBox18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(153, 90)
        Me.GroupBox18.TabIndex = 26
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Ordenar Por"
        '
        'localTrabalhoRadioButton
        '
        Me.localTrabalhoRadioButton.AutoSize = True
        Me.localTrabalhoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.localTrabalhoRadioButton.Location = New System.Drawing.Point(9, 42)
        Me.localTrabalhoRadioButton.Name = "localTrabalhoRadioButton"
        Me.localTrabalhoRadioButton.Size = New System.Drawing.Size(91, 17)
        Me.localTrabalhoRadioButton.TabIndex = 24
        Me.localTrabalhoRadioButton.Text = "LocalTrabalho"
        Me.localTrabalhoRadioButton.UseVisualStyleBackColor = True
        '
        'naoOrdenaRadioButton
        '
        Me.naoOrdenaRadioButton.AutoSize = True
        Me.naoOrdenaRadioButton.Checked = True
        Me.naoOrdenaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.naoOrdenaRadioButton.Location = New System.Drawing.Point(9, 65)
        Me.naoOrdenaRadioButton.Name = "naoOrdenaRadioButton"
        Me.naoOrdenaRadioButton.Size = New System.Drawing.Size(87, 17)
        Me.naoOrdenaRadioButton.TabIndex = 23
        Me.naoOrdenaRadioButton.TabStop = True
        Me.naoOrdenaRadioButton.Text = "Não Ordenar"
        Me.naoOrdenaRadioButton.UseVisualStyleBackColor = True
        '
        'rhControleRadioButton
        '
        Me.rhControleRadioButton.AutoSize = True
        Me.rhControleRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rhControleRadioButton.Location = New System.Drawing.Point(9, 19)
        Me.rhControleRadioButton.Name = "rhControleRadioButton"
        Me.rhControleRadioButton.Size = New System.Drawing.Size(79, 17)
        Me.rhControleRadioButton.TabIndex = 22
        Me.rhControleRadioButton.Text = "RhControle"
        Me.rhControleRadioButton.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.continuarButton, Me.ToolStripSeparator13, Me.voltarRelatorioButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(169, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'continuarButton
        '
        Me.continuarButton.Image = My.Resources.Resources.imprimirButton
        Me.continuarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.continuarButton.Name = "continuarButton"
        Me.continuarButton.Size = New System.Drawing.Size(74, 22)
        Me.continuarButton.Text = "&Continuar"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'voltarRelatorioButton
        '
        Me.voltarRelatorioButton.Image = My.Resources.Resources.go_back
        Me.voltarRelatorioButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.voltarRelatorioButton.Name = "voltarRelatorioButton"
        Me.voltarRelatorioButton.Size = New System.Drawing.Size(55, 22)
        Me.voltarRelatorioButton.Text = "&Voltar"
        '
        'FlyoutPanel2
        '
        Me.FlyoutPanel2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel2.Appearance.Options.UseBackColor = True
        Me.FlyoutPanel2.Controls.Add(Me.FlyoutPanelControl1)
        Me.FlyoutPanel2.Location = New System.Drawing.Point(895, 452)
        Me.FlyoutPanel2.Name = "FlyoutPanel2"
        Me.FlyoutPanel2.OptionsBeakPanel.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel2.OwnerControl = Me.SeparatorControl2
        Me.FlyoutPanel2.Size = New System.Drawing.Size(373, 153)
        Me.FlyoutPanel2.TabIndex = 19
        '
        'FlyoutPanelControl1
        '
        Me.FlyoutPanelControl1.Controls.Add(Me.Panel2)
        Me.FlyoutPanelControl1.Controls.Add(Me.ToolStrip2)
        Me.FlyoutPanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl1.FlyoutPanel = Me.FlyoutPanel2
        Me.FlyoutPanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl1.Name = "FlyoutPanelControl1"
        Me.FlyoutPanelControl1.Size = New System.Drawing.Size(373, 153)
        Me.FlyoutPanelControl1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.demissaoGroupBox)
        Me.Panel2.Controls.Add(Me.motivoDesligamentoGroupBox)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(2, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(369, 124)
        Me.Panel2.TabIndex = 2
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.desligadosVoltarButton})
        Me.ToolStrip2.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(369, 25)
        Me.ToolStrip2.TabIndex = 1
        '
        'desligadosVoltarButton
        '
        Me.desligadosVoltarButton.Image = My.Resources.Resources.go_back
        Me.desligadosVoltarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.desligadosVoltarButton.Name = "desligadosVoltarButton"
        Me.desligadosVoltarButton.Size = New System.Drawing.Size(55, 22)
        Me.desligadosVoltarButton.Text = "&Voltar"
        '
        'FlyoutPanel3
        '
        Me.FlyoutPanel3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel3.Appearance.Options.UseBackColor = True
        Me.FlyoutPanel3.Controls.Add(Me.FlyoutPanelControl2)
        Me.FlyoutPanel3.Location = New System.Drawing.Point(1070, 42)
        Me.FlyoutPanel3.Name = "FlyoutPanel3"
        Me.FlyoutPanel3.OptionsBeakPanel.BackColor = System.Drawing.Color.Transparent
        Me.FlyoutPanel3.OwnerControl = Me.imprimirGroupBox
        Me.FlyoutPanel3.Size = New System.Drawing.Size(182, 401)
        Me.FlyoutPanel3.TabIndex = 20
        '
        'FlyoutPanelControl2
        '
        Me.FlyoutPanelControl2.Controls.Add(Me.Panel3)
        Me.FlyoutPanelControl2.Controls.Add(Me.ToolStrip3)
        Me.FlyoutPanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl2.FlyoutPanel = Me.FlyoutPanel3
        Me.FlyoutPanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl2.Name = "FlyoutPanelControl2"
        Me.FlyoutPanelControl2.Size = New System.Drawing.Size(182, 401)
        Me.FlyoutPanelControl2.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.outrosFiltrosGroupBox)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(2, 27)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(178, 372)
        Me.Panel3.TabIndex = 2
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.nomCpfAdmDemVoltarButton})
        Me.ToolStrip3.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(178, 25)
        Me.ToolStrip3.TabIndex = 1
        '
        'nomCpfAdmDemVoltarButton
        '
        Me.nomCpfAdmDemVoltarButton.Image = My.Resources.Resources.go_back
        Me.nomCpfAdmDemVoltarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.nomCpfAdmDemVoltarButton.Name = "nomCpfAdmDemVoltarButton"
        Me.nomCpfAdmDemVoltarButton.Size = New System.Drawing.Size(55, 22)
        Me.nomCpfAdmDemVoltarButton.Text = "&Voltar"
        '
        'nomFuncFuncComProvAtivLotHistRadioButton
        '
        Me.nomFuncFuncComProvAtivLotHistRadioButton.AutoSize = True
        Me.nomFuncFuncComProvAtivLotHistRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomFuncFuncComProvAtivLotHistRadioButton.Location = New System.Drawing.Point(9, 167)
        Me.nomFuncFuncComProvAtivLotHistRadioButton.Name = "nomFuncFuncComProvAtivLotHistRadioButton"
        Me.nomFuncFuncComProvAtivLotHistRadioButton.Size = New System.Drawing.Size(465, 17)
        Me.nomFuncFuncComProvAtivLotHistRadioButton.TabIndex = 43
        Me.nomFuncFuncComProvAtivLotHistRadioButton.Text = "Nome, Função, Função Comissão, Forma Provimento, Exercício Atividade, Lotação/Hi" & _
            "stórico"
        Me.nomFuncFuncComProvAtivLotHistRadioButton.UseVisualStyleBackColor = True
        '
        'RelatorioGeralFuncionarioForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(875, 719)
        Me.Controls.Add(Me.FlyoutPanel3)
        Me.Controls.Add(Me.FlyoutPanel2)
        Me.Controls.Add(Me.FlyoutPanel1)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "RelatorioGeralFuncionarioForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório Geral do Cadastro de Funcionário  [RelatorioGeralFuncionarioForm]"
        Me.secaoGroupBox.ResumeLayout(False)
        Me.secaoGroupBox.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.categoriaGroupBox.ResumeLayout(False)
        Me.categoriaGroupBox.PerformLayout()
        Me.motivoDesligamentoGroupBox.ResumeLayout(False)
        Me.motivoDesligamentoGroupBox.PerformLayout()
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.mesAniversarianteGroupBox.ResumeLayout(False)
        Me.mesAniversarianteGroupBox.PerformLayout()
        Me.vencimentoCNHGroupBox.ResumeLayout(False)
        Me.vencimentoCNHGroupBox.PerformLayout()
        Me.rhControleGroupBox.ResumeLayout(False)
        Me.rhControleGroupBox.PerformLayout()
        Me.rhResponsavelGroupBox.ResumeLayout(False)
        Me.rhResponsavelGroupBox.PerformLayout()
        Me.admissaoGroupBox.ResumeLayout(False)
        Me.admissaoGroupBox.PerformLayout()
        Me.vinculoGroupBox.ResumeLayout(False)
        Me.vinculoGroupBox.PerformLayout()
        Me.TabPrincipal.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeparatorControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.cargoFuncaoGroupBox.ResumeLayout(False)
        Me.cargoFuncaoGroupBox.PerformLayout()
        Me.especialidadeGroupBox.ResumeLayout(False)
        Me.especialidadeGroupBox.PerformLayout()
        Me.funcaoGroupBox.ResumeLayout(False)
        Me.funcaoGroupBox.PerformLayout()
        Me.imprimirGroupBox.ResumeLayout(False)
        Me.imprimirGroupBox.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.outrosFiltrosGroupBox.ResumeLayout(False)
        Me.outrosFiltDemissaoGroupBox.ResumeLayout(False)
        Me.outrosFiltDemissaoGroupBox.PerformLayout()
        Me.tipoAgenteGroupBox.ResumeLayout(False)
        Me.tipoAgenteGroupBox.PerformLayout()
        Me.tempoContratoGroupBox.ResumeLayout(False)
        Me.tempoContratoGroupBox.PerformLayout()
        Me.regimeJuridicoGroupBox.ResumeLayout(False)
        Me.regimeJuridicoGroupBox.PerformLayout()
        Me.demissaoGroupBox.ResumeLayout(False)
        Me.demissaoGroupBox.PerformLayout()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.principalFlyoutPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalFlyoutPanel.ResumeLayout(False)
        Me.principalFlyoutPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.FlyoutPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel2.ResumeLayout(False)
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl1.ResumeLayout(False)
        Me.FlyoutPanelControl1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.FlyoutPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel3.ResumeLayout(False)
        CType(Me.FlyoutPanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl2.ResumeLayout(False)
        Me.FlyoutPanelControl2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

Partial Class CadastroAutonomoForm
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

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CadastroAutonomoForm))
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.novoButton = New System.Windows.Forms.ToolStripButton()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.excluirButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.ultimoButton = New System.Windows.Forms.ToolStripButton()
        Me.proximoButton = New System.Windows.Forms.ToolStripButton()
        Me.anteriorButton = New System.Windows.Forms.ToolStripButton()
        Me.primeiroButton = New System.Windows.Forms.ToolStripButton()
        Me.pesquisarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripSeparator()
        Me.INSSOutrasButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.calcularButton = New System.Windows.Forms.ToolStripButton()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.dadosPessoaisTabPage = New System.Windows.Forms.TabPage()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.tipoInstrucaoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.numeroInscricaoTextBox = New System.Windows.Forms.TextBox()
        Me.tipoInscricaoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.ufCarteiraComboBox = New System.Windows.Forms.ComboBox()
        Me.numeroCarteiraTextBox = New System.Windows.Forms.TextBox()
        Me.serieTextBox = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.RGTextBox = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CEPTextBox = New System.Windows.Forms.TextBox()
        Me.CEPComplementoTextBox = New System.Windows.Forms.TextBox()
        Me.DDDTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoCidadeEnderecoTextBox = New System.Windows.Forms.TextBox()
        Me.codigoCidadeEnderecoTextBox = New System.Windows.Forms.TextBox()
        Me.ufEnderecoTextBox = New System.Windows.Forms.TextBox()
        Me.numeroEnderecoTextBox = New System.Windows.Forms.TextBox()
        Me.telefoneTextBox = New System.Windows.Forms.TextBox()
        Me.bairroTextBox = New System.Windows.Forms.TextBox()
        Me.complementoTextBox = New System.Windows.Forms.TextBox()
        Me.enderecoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoLogadouroTextBox = New System.Windows.Forms.TextBox()
        Me.codigoLogadouroTextBox = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.nomeMaeTextBox = New System.Windows.Forms.TextBox()
        Me.nomePaiTextBox = New System.Windows.Forms.TextBox()
        Me.anoChegadaTextBox = New System.Windows.Forms.TextBox()
        Me.nacionalidadeComboBox = New System.Windows.Forms.ComboBox()
        Me.descricaoNaturalidadeTextBox = New System.Windows.Forms.TextBox()
        Me.ufNaturalidadeTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoPaisTextBox = New System.Windows.Forms.TextBox()
        Me.codigoNaturalidadeTextBox = New System.Windows.Forms.TextBox()
        Me.codigoPaisTextBox = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.naturalidadeLabel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tipoCaracteristicasComboBox = New System.Windows.Forms.ComboBox()
        Me.deficienteFisicoComboBox = New System.Windows.Forms.ComboBox()
        Me.alvaraComboBox = New System.Windows.Forms.ComboBox()
        Me.corComboBox = New System.Windows.Forms.ComboBox()
        Me.sexoComboBox = New System.Windows.Forms.ComboBox()
        Me.estadoCivilComboBox = New System.Windows.Forms.ComboBox()
        Me.tipoLabel = New System.Windows.Forms.Label()
        Me.deficienteFisicoLabel = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dadosContratuaisTabPage = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.geraSefipCheckBox = New System.Windows.Forms.CheckBox()
        Me.descricaoRetDirfTextBoxTextBox = New System.Windows.Forms.TextBox()
        Me.codigoRetDirfTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoCBOTextBox = New System.Windows.Forms.TextBox()
        Me.CBOTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFuncaoTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoLocalTrabalhoTextBox = New System.Windows.Forms.TextBox()
        Me.localTrabalhoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecretariaTextBox = New System.Windows.Forms.TextBox()
        Me.secretariaTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecaoTextBox = New System.Windows.Forms.TextBox()
        Me.secaoTextBox = New System.Windows.Forms.TextBox()
        Me.ISSTextBox = New System.Windows.Forms.TextBox()
        Me.dataDesligamentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.dataContratacaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.tipoDadosContratuaisComboBox = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.atividadeComboBox = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.dataInicioAtividadeTextBox = New System.Windows.Forms.TextBox()
        Me.CPFTextBox = New System.Windows.Forms.TextBox()
        Me.dataNascimentoTextBox = New System.Windows.Forms.TextBox()
        Me.ativoCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.digitoTextBox = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.NaoGeraEsocialCheckBox = New System.Windows.Forms.CheckBox()
        Me.principalFrame2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.dadosPessoaisTabPage.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.dadosContratuaisTabPage.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'nomeTextBox
        '
        Me.nomeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.nomeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeTextBox.Location = New System.Drawing.Point(62, 23)
        Me.nomeTextBox.MaxLength = 50
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.Size = New System.Drawing.Size(404, 21)
        Me.nomeTextBox.TabIndex = 4
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.codigoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.Location = New System.Drawing.Point(10, 23)
        Me.codigoTextBox.MaxLength = 6
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.Size = New System.Drawing.Size(46, 21)
        Me.codigoTextBox.TabIndex = 2
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.novoButton, Me.alterarButton, Me.salvarButton, Me.excluirButton, Me.cancelarButton, Me.toolStripSeparator1, Me.ultimoButton, Me.proximoButton, Me.anteriorButton, Me.primeiroButton, Me.pesquisarButton, Me.imprimirButton, Me.ToolStripButton1, Me.INSSOutrasButton, Me.ToolStripSeparator2, Me.calcularButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(944, 25)
        Me.botoesToolStrip.TabIndex = 0
        '
        'novoButton
        '
        Me.novoButton.Image = My.Resources.Resources.novoButton
        Me.novoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.novoButton.Name = "novoButton"
        Me.novoButton.Size = New System.Drawing.Size(52, 22)
        Me.novoButton.Text = "&Novo"
        '
        'alterarButton
        '
        Me.alterarButton.Image = My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'excluirButton
        '
        Me.excluirButton.Image = My.Resources.Resources.excluirButton
        Me.excluirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.excluirButton.Name = "excluirButton"
        Me.excluirButton.Size = New System.Drawing.Size(58, 22)
        Me.excluirButton.Text = "&Excluir"
        '
        'cancelarButton
        '
        Me.cancelarButton.Image = My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        '
        'ultimoButton
        '
        Me.ultimoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ultimoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ultimoButton.Image = My.Resources.Resources.ultimoButton
        Me.ultimoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ultimoButton.Name = "ultimoButton"
        Me.ultimoButton.Size = New System.Drawing.Size(23, 22)
        Me.ultimoButton.Text = "Último Registro"
        '
        'proximoButton
        '
        Me.proximoButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.proximoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.proximoButton.Image = My.Resources.Resources.proximoButton
        Me.proximoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.proximoButton.Name = "proximoButton"
        Me.proximoButton.Size = New System.Drawing.Size(23, 22)
        Me.proximoButton.Text = "Próximo Registro"
        '
        'anteriorButton
        '
        Me.anteriorButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.anteriorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.anteriorButton.Image = My.Resources.Resources.anteriorButton
        Me.anteriorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.anteriorButton.Name = "anteriorButton"
        Me.anteriorButton.Size = New System.Drawing.Size(23, 22)
        Me.anteriorButton.Text = "Registro Anterior"
        '
        'primeiroButton
        '
        Me.primeiroButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.primeiroButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.primeiroButton.Image = My.Resources.Resources.primeiroButton
        Me.primeiroButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.primeiroButton.Name = "primeiroButton"
        Me.primeiroButton.Size = New System.Drawing.Size(23, 22)
        Me.primeiroButton.Text = "Primeiro Registro"
        '
        'pesquisarButton
        '
        Me.pesquisarButton.Image = My.Resources.Resources.pesquisarButton
        Me.pesquisarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pesquisarButton.Name = "pesquisarButton"
        Me.pesquisarButton.Size = New System.Drawing.Size(73, 22)
        Me.pesquisarButton.Text = "&Pesquisar"
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        Me.imprimirButton.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(6, 25)
        '
        'INSSOutrasButton
        '
        Me.INSSOutrasButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.INSSOutrasButton.Image = CType(resources.GetObject("INSSOutrasButton.Image"), System.Drawing.Image)
        Me.INSSOutrasButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.INSSOutrasButton.Name = "INSSOutrasButton"
        Me.INSSOutrasButton.Size = New System.Drawing.Size(186, 22)
        Me.INSSOutrasButton.Text = "&Cadastrar INSS Outras Empresas"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'calcularButton
        '
        Me.calcularButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.calcularButton.Image = CType(resources.GetObject("calcularButton.Image"), System.Drawing.Image)
        Me.calcularButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.calcularButton.Name = "calcularButton"
        Me.calcularButton.Size = New System.Drawing.Size(117, 22)
        Me.calcularButton.Text = "&Calcular Autonomo"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(7, 6)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(46, 13)
        Me.label1.TabIndex = 1
        Me.label1.Text = "Código*"
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(59, 6)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(40, 13)
        Me.label3.TabIndex = 3
        Me.label3.Text = "Nome*"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.TabControl)
        Me.principalPanel.Controls.Add(Me.Label44)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.dataInicioAtividadeTextBox)
        Me.principalPanel.Controls.Add(Me.CPFTextBox)
        Me.principalPanel.Controls.Add(Me.dataNascimentoTextBox)
        Me.principalPanel.Controls.Add(Me.ativoCheckBox)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.codigoTextBox)
        Me.principalPanel.Controls.Add(Me.Label9)
        Me.principalPanel.Controls.Add(Me.digitoTextBox)
        Me.principalPanel.Controls.Add(Me.Label26)
        Me.principalPanel.Controls.Add(Me.Label25)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.label3)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(918, 541)
        Me.principalPanel.TabIndex = 15
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.dadosPessoaisTabPage)
        Me.TabControl.Controls.Add(Me.dadosContratuaisTabPage)
        Me.TabControl.Location = New System.Drawing.Point(10, 50)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(898, 469)
        Me.TabControl.TabIndex = 10
        '
        'dadosPessoaisTabPage
        '
        Me.dadosPessoaisTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dadosPessoaisTabPage.Controls.Add(Me.ShapeContainer2)
        Me.dadosPessoaisTabPage.Controls.Add(Me.GroupBox3)
        Me.dadosPessoaisTabPage.Controls.Add(Me.GroupBox8)
        Me.dadosPessoaisTabPage.Controls.Add(Me.GroupBox7)
        Me.dadosPessoaisTabPage.Controls.Add(Me.GroupBox6)
        Me.dadosPessoaisTabPage.Controls.Add(Me.GroupBox5)
        Me.dadosPessoaisTabPage.Controls.Add(Me.GroupBox4)
        Me.dadosPessoaisTabPage.Controls.Add(Me.GroupBox1)
        Me.dadosPessoaisTabPage.Location = New System.Drawing.Point(4, 22)
        Me.dadosPessoaisTabPage.Name = "dadosPessoaisTabPage"
        Me.dadosPessoaisTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.dadosPessoaisTabPage.Size = New System.Drawing.Size(890, 443)
        Me.dadosPessoaisTabPage.TabIndex = 0
        Me.dadosPessoaisTabPage.Text = "Dados Pessoais"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(882, 435)
        Me.ShapeContainer2.TabIndex = 7
        Me.ShapeContainer2.TabStop = False
        '
        'principalFrame1
        '
        Me.principalFrame1.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Location = New System.Drawing.Point(-1, -1)
        Me.principalFrame1.Name = "principalFrame1"
        Me.principalFrame1.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame1.Size = New System.Drawing.Size(883, 436)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.tipoInstrucaoComboBox)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(9, 76)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(869, 66)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Instrução*"
        '
        'tipoInstrucaoComboBox
        '
        Me.tipoInstrucaoComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.tipoInstrucaoComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.tipoInstrucaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoInstrucaoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoInstrucaoComboBox.ForeColor = System.Drawing.Color.Black
        Me.tipoInstrucaoComboBox.Items.AddRange(New Object() {"01 - Analfabeto", "02 - Até o 5º ano incompleto do Ensino Fundamental (antiga 4ª serie)", "03 - 5º ano completo do Ensino Fundamental", "04 - Do 6º ao 9º ano do Ensino Fundamental incompleto (antiga 5ª 8ª serie)", "05 - Ensino Fundamental completo", "06 - Ensino médio incompleto", "07 - Ensino médio completo", "12 - Ensino técnico", "08 - Educação superior incompleta", "09 - Educação superior completa", "10 - Mestrado completo", "11 - Doutorado completo", "13 - Pós-Doutorado", "14 - Especialização"})
        Me.tipoInstrucaoComboBox.Location = New System.Drawing.Point(10, 34)
        Me.tipoInstrucaoComboBox.Name = "tipoInstrucaoComboBox"
        Me.tipoInstrucaoComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tipoInstrucaoComboBox.Size = New System.Drawing.Size(556, 21)
        Me.tipoInstrucaoComboBox.TabIndex = 29
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(7, 17)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(33, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Tipo*"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.numeroInscricaoTextBox)
        Me.GroupBox8.Controls.Add(Me.tipoInscricaoComboBox)
        Me.GroupBox8.Controls.Add(Me.Label41)
        Me.GroupBox8.Controls.Add(Me.Label38)
        Me.GroupBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(378, 369)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(195, 64)
        Me.GroupBox8.TabIndex = 6
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Tipo de Inscrição*"
        '
        'numeroInscricaoTextBox
        '
        Me.numeroInscricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroInscricaoTextBox.Location = New System.Drawing.Point(103, 33)
        Me.numeroInscricaoTextBox.MaxLength = 11
        Me.numeroInscricaoTextBox.Name = "numeroInscricaoTextBox"
        Me.numeroInscricaoTextBox.Size = New System.Drawing.Size(75, 21)
        Me.numeroInscricaoTextBox.TabIndex = 3
        '
        'tipoInscricaoComboBox
        '
        Me.tipoInscricaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoInscricaoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoInscricaoComboBox.FormattingEnabled = True
        Me.tipoInscricaoComboBox.Items.AddRange(New Object() {"PASEP", "NIT"})
        Me.tipoInscricaoComboBox.Location = New System.Drawing.Point(10, 33)
        Me.tipoInscricaoComboBox.Name = "tipoInscricaoComboBox"
        Me.tipoInscricaoComboBox.Size = New System.Drawing.Size(87, 21)
        Me.tipoInscricaoComboBox.TabIndex = 1
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(100, 16)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(50, 13)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "Número*"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(7, 16)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(33, 13)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Tipo*"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ufCarteiraComboBox)
        Me.GroupBox7.Controls.Add(Me.numeroCarteiraTextBox)
        Me.GroupBox7.Controls.Add(Me.serieTextBox)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(136, 369)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(236, 64)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Carteira de Trabalho"
        '
        'ufCarteiraComboBox
        '
        Me.ufCarteiraComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ufCarteiraComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ufCarteiraComboBox.FormattingEnabled = True
        Me.ufCarteiraComboBox.Items.AddRange(New Object() {"AC", "AL", "AP", "AM", "BA", "CE", "DF", "ES", "GO", "MA", "MT", "MS", "MG", "PA", "PB", "PR", "PE", "PI", "RJ", "RN", "RS", "RO", "RR", "SC", "SP", "SE", "TO"})
        Me.ufCarteiraComboBox.Location = New System.Drawing.Point(172, 34)
        Me.ufCarteiraComboBox.Name = "ufCarteiraComboBox"
        Me.ufCarteiraComboBox.Size = New System.Drawing.Size(51, 21)
        Me.ufCarteiraComboBox.TabIndex = 5
        '
        'numeroCarteiraTextBox
        '
        Me.numeroCarteiraTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.numeroCarteiraTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroCarteiraTextBox.Location = New System.Drawing.Point(10, 34)
        Me.numeroCarteiraTextBox.MaxLength = 250
        Me.numeroCarteiraTextBox.Name = "numeroCarteiraTextBox"
        Me.numeroCarteiraTextBox.Size = New System.Drawing.Size(75, 21)
        Me.numeroCarteiraTextBox.TabIndex = 1
        '
        'serieTextBox
        '
        Me.serieTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.serieTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.serieTextBox.Location = New System.Drawing.Point(91, 34)
        Me.serieTextBox.MaxLength = 250
        Me.serieTextBox.Name = "serieTextBox"
        Me.serieTextBox.Size = New System.Drawing.Size(75, 21)
        Me.serieTextBox.TabIndex = 3
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(169, 17)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(20, 13)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "UF"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(88, 17)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(31, 13)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "Série"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(7, 17)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(44, 13)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Número"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.RGTextBox)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(9, 369)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(121, 64)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Documentos"
        '
        'RGTextBox
        '
        Me.RGTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RGTextBox.Location = New System.Drawing.Point(10, 34)
        Me.RGTextBox.MaxLength = 10
        Me.RGTextBox.Name = "RGTextBox"
        Me.RGTextBox.Size = New System.Drawing.Size(100, 21)
        Me.RGTextBox.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "RG"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CEPTextBox)
        Me.GroupBox5.Controls.Add(Me.CEPComplementoTextBox)
        Me.GroupBox5.Controls.Add(Me.DDDTextBox)
        Me.GroupBox5.Controls.Add(Me.descricaoCidadeEnderecoTextBox)
        Me.GroupBox5.Controls.Add(Me.codigoCidadeEnderecoTextBox)
        Me.GroupBox5.Controls.Add(Me.ufEnderecoTextBox)
        Me.GroupBox5.Controls.Add(Me.numeroEnderecoTextBox)
        Me.GroupBox5.Controls.Add(Me.telefoneTextBox)
        Me.GroupBox5.Controls.Add(Me.bairroTextBox)
        Me.GroupBox5.Controls.Add(Me.complementoTextBox)
        Me.GroupBox5.Controls.Add(Me.enderecoTextBox)
        Me.GroupBox5.Controls.Add(Me.descricaoLogadouroTextBox)
        Me.GroupBox5.Controls.Add(Me.codigoLogadouroTextBox)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(9, 255)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(869, 113)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Endereço"
        '
        'CEPTextBox
        '
        Me.CEPTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CEPTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEPTextBox.Location = New System.Drawing.Point(672, 80)
        Me.CEPTextBox.MaxLength = 5
        Me.CEPTextBox.Name = "CEPTextBox"
        Me.CEPTextBox.Size = New System.Drawing.Size(49, 21)
        Me.CEPTextBox.TabIndex = 17
        '
        'CEPComplementoTextBox
        '
        Me.CEPComplementoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CEPComplementoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CEPComplementoTextBox.Location = New System.Drawing.Point(727, 80)
        Me.CEPComplementoTextBox.MaxLength = 3
        Me.CEPComplementoTextBox.Name = "CEPComplementoTextBox"
        Me.CEPComplementoTextBox.Size = New System.Drawing.Size(34, 21)
        Me.CEPComplementoTextBox.TabIndex = 19
        '
        'DDDTextBox
        '
        Me.DDDTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.DDDTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DDDTextBox.Location = New System.Drawing.Point(767, 80)
        Me.DDDTextBox.MaxLength = 2
        Me.DDDTextBox.Name = "DDDTextBox"
        Me.DDDTextBox.Size = New System.Drawing.Size(21, 21)
        Me.DDDTextBox.TabIndex = 20
        '
        'descricaoCidadeEnderecoTextBox
        '
        Me.descricaoCidadeEnderecoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoCidadeEnderecoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCidadeEnderecoTextBox.Location = New System.Drawing.Point(347, 80)
        Me.descricaoCidadeEnderecoTextBox.MaxLength = 14
        Me.descricaoCidadeEnderecoTextBox.Name = "descricaoCidadeEnderecoTextBox"
        Me.descricaoCidadeEnderecoTextBox.ReadOnly = True
        Me.descricaoCidadeEnderecoTextBox.Size = New System.Drawing.Size(284, 21)
        Me.descricaoCidadeEnderecoTextBox.TabIndex = 13
        '
        'codigoCidadeEnderecoTextBox
        '
        Me.codigoCidadeEnderecoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoCidadeEnderecoTextBox.Location = New System.Drawing.Point(293, 80)
        Me.codigoCidadeEnderecoTextBox.MaxLength = 10
        Me.codigoCidadeEnderecoTextBox.Name = "codigoCidadeEnderecoTextBox"
        Me.codigoCidadeEnderecoTextBox.Size = New System.Drawing.Size(51, 21)
        Me.codigoCidadeEnderecoTextBox.TabIndex = 12
        '
        'ufEnderecoTextBox
        '
        Me.ufEnderecoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ufEnderecoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ufEnderecoTextBox.Location = New System.Drawing.Point(634, 80)
        Me.ufEnderecoTextBox.MaxLength = 8
        Me.ufEnderecoTextBox.Name = "ufEnderecoTextBox"
        Me.ufEnderecoTextBox.ReadOnly = True
        Me.ufEnderecoTextBox.Size = New System.Drawing.Size(32, 21)
        Me.ufEnderecoTextBox.TabIndex = 15
        '
        'numeroEnderecoTextBox
        '
        Me.numeroEnderecoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numeroEnderecoTextBox.Location = New System.Drawing.Point(601, 36)
        Me.numeroEnderecoTextBox.MaxLength = 10
        Me.numeroEnderecoTextBox.Name = "numeroEnderecoTextBox"
        Me.numeroEnderecoTextBox.Size = New System.Drawing.Size(69, 21)
        Me.numeroEnderecoTextBox.TabIndex = 6
        '
        'telefoneTextBox
        '
        Me.telefoneTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.telefoneTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.telefoneTextBox.Location = New System.Drawing.Point(791, 80)
        Me.telefoneTextBox.MaxLength = 8
        Me.telefoneTextBox.Name = "telefoneTextBox"
        Me.telefoneTextBox.Size = New System.Drawing.Size(69, 21)
        Me.telefoneTextBox.TabIndex = 21
        '
        'bairroTextBox
        '
        Me.bairroTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.bairroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bairroTextBox.Location = New System.Drawing.Point(10, 80)
        Me.bairroTextBox.MaxLength = 20
        Me.bairroTextBox.Name = "bairroTextBox"
        Me.bairroTextBox.Size = New System.Drawing.Size(277, 21)
        Me.bairroTextBox.TabIndex = 10
        '
        'complementoTextBox
        '
        Me.complementoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.complementoTextBox.Location = New System.Drawing.Point(676, 36)
        Me.complementoTextBox.MaxLength = 255
        Me.complementoTextBox.Name = "complementoTextBox"
        Me.complementoTextBox.Size = New System.Drawing.Size(184, 21)
        Me.complementoTextBox.TabIndex = 8
        '
        'enderecoTextBox
        '
        Me.enderecoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enderecoTextBox.Location = New System.Drawing.Point(169, 36)
        Me.enderecoTextBox.MaxLength = 50
        Me.enderecoTextBox.Name = "enderecoTextBox"
        Me.enderecoTextBox.Size = New System.Drawing.Size(426, 21)
        Me.enderecoTextBox.TabIndex = 4
        '
        'descricaoLogadouroTextBox
        '
        Me.descricaoLogadouroTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoLogadouroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoLogadouroTextBox.Location = New System.Drawing.Point(50, 36)
        Me.descricaoLogadouroTextBox.MaxLength = 14
        Me.descricaoLogadouroTextBox.Name = "descricaoLogadouroTextBox"
        Me.descricaoLogadouroTextBox.ReadOnly = True
        Me.descricaoLogadouroTextBox.Size = New System.Drawing.Size(113, 21)
        Me.descricaoLogadouroTextBox.TabIndex = 2
        '
        'codigoLogadouroTextBox
        '
        Me.codigoLogadouroTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoLogadouroTextBox.Location = New System.Drawing.Point(10, 36)
        Me.codigoLogadouroTextBox.MaxLength = 5
        Me.codigoLogadouroTextBox.Name = "codigoLogadouroTextBox"
        Me.codigoLogadouroTextBox.Size = New System.Drawing.Size(37, 21)
        Me.codigoLogadouroTextBox.TabIndex = 1
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(764, 63)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(77, 13)
        Me.Label37.TabIndex = 18
        Me.Label37.Text = "DDD/ Telefone"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(669, 63)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(32, 13)
        Me.Label36.TabIndex = 16
        Me.Label36.Text = "CEP*"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(631, 63)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(26, 13)
        Me.Label33.TabIndex = 14
        Me.Label33.Text = "UF*"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(290, 63)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(46, 13)
        Me.Label35.TabIndex = 11
        Me.Label35.Text = "Cidade*"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(598, 19)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(44, 13)
        Me.Label31.TabIndex = 5
        Me.Label31.Text = "Número"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(7, 63)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(35, 13)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "Bairro"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(673, 19)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(72, 13)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = "Complemento"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(166, 19)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(58, 13)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "Endereço  "
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(7, 19)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(100, 13)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Tipo de Logradouro"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.nomeMaeTextBox)
        Me.GroupBox4.Controls.Add(Me.nomePaiTextBox)
        Me.GroupBox4.Controls.Add(Me.anoChegadaTextBox)
        Me.GroupBox4.Controls.Add(Me.nacionalidadeComboBox)
        Me.GroupBox4.Controls.Add(Me.descricaoNaturalidadeTextBox)
        Me.GroupBox4.Controls.Add(Me.ufNaturalidadeTextBox)
        Me.GroupBox4.Controls.Add(Me.descricaoPaisTextBox)
        Me.GroupBox4.Controls.Add(Me.codigoNaturalidadeTextBox)
        Me.GroupBox4.Controls.Add(Me.codigoPaisTextBox)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.naturalidadeLabel)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(9, 143)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(869, 111)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Nascimento"
        '
        'nomeMaeTextBox
        '
        Me.nomeMaeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.nomeMaeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeMaeTextBox.Location = New System.Drawing.Point(439, 79)
        Me.nomeMaeTextBox.MaxLength = 250
        Me.nomeMaeTextBox.Name = "nomeMaeTextBox"
        Me.nomeMaeTextBox.Size = New System.Drawing.Size(421, 21)
        Me.nomeMaeTextBox.TabIndex = 15
        '
        'nomePaiTextBox
        '
        Me.nomePaiTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.nomePaiTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomePaiTextBox.Location = New System.Drawing.Point(10, 79)
        Me.nomePaiTextBox.MaxLength = 250
        Me.nomePaiTextBox.Name = "nomePaiTextBox"
        Me.nomePaiTextBox.Size = New System.Drawing.Size(423, 21)
        Me.nomePaiTextBox.TabIndex = 13
        '
        'anoChegadaTextBox
        '
        Me.anoChegadaTextBox.Enabled = False
        Me.anoChegadaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoChegadaTextBox.Location = New System.Drawing.Point(791, 36)
        Me.anoChegadaTextBox.MaxLength = 4
        Me.anoChegadaTextBox.Name = "anoChegadaTextBox"
        Me.anoChegadaTextBox.Size = New System.Drawing.Size(69, 21)
        Me.anoChegadaTextBox.TabIndex = 11
        Me.anoChegadaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nacionalidadeComboBox
        '
        Me.nacionalidadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.nacionalidadeComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nacionalidadeComboBox.FormattingEnabled = True
        Me.nacionalidadeComboBox.Items.AddRange(New Object() {"10 - Brasileiro", "20 - Naturalizado Brasileiro", "21 - Argentino", "22 - Boliviano", "23 - Chileno", "24 - Paraguaio", "25 - Uruguaio", "30 - Alemão", "31 - Belga", "32 - Britânico", "34 - Canadense", "35 - Espanhol", "36 - Norte Americano(EUA)", "37 - Francês", "38 - Suiço", "39 - Italiano", "41 - Japonês", "42 - Chinês", "43 - Coreano", "45 - Português", "48 - Outros Latino Americano", "49 - Outros Asiáticos", "50 - Outros"})
        Me.nacionalidadeComboBox.Location = New System.Drawing.Point(619, 36)
        Me.nacionalidadeComboBox.Name = "nacionalidadeComboBox"
        Me.nacionalidadeComboBox.Size = New System.Drawing.Size(166, 21)
        Me.nacionalidadeComboBox.TabIndex = 9
        '
        'descricaoNaturalidadeTextBox
        '
        Me.descricaoNaturalidadeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoNaturalidadeTextBox.Enabled = False
        Me.descricaoNaturalidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoNaturalidadeTextBox.Location = New System.Drawing.Point(356, 36)
        Me.descricaoNaturalidadeTextBox.MaxLength = 14
        Me.descricaoNaturalidadeTextBox.Name = "descricaoNaturalidadeTextBox"
        Me.descricaoNaturalidadeTextBox.ReadOnly = True
        Me.descricaoNaturalidadeTextBox.Size = New System.Drawing.Size(222, 21)
        Me.descricaoNaturalidadeTextBox.TabIndex = 5
        '
        'ufNaturalidadeTextBox
        '
        Me.ufNaturalidadeTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ufNaturalidadeTextBox.Enabled = False
        Me.ufNaturalidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ufNaturalidadeTextBox.Location = New System.Drawing.Point(581, 36)
        Me.ufNaturalidadeTextBox.MaxLength = 8
        Me.ufNaturalidadeTextBox.Name = "ufNaturalidadeTextBox"
        Me.ufNaturalidadeTextBox.ReadOnly = True
        Me.ufNaturalidadeTextBox.Size = New System.Drawing.Size(32, 21)
        Me.ufNaturalidadeTextBox.TabIndex = 7
        '
        'descricaoPaisTextBox
        '
        Me.descricaoPaisTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoPaisTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoPaisTextBox.Location = New System.Drawing.Point(64, 36)
        Me.descricaoPaisTextBox.MaxLength = 14
        Me.descricaoPaisTextBox.Name = "descricaoPaisTextBox"
        Me.descricaoPaisTextBox.ReadOnly = True
        Me.descricaoPaisTextBox.Size = New System.Drawing.Size(232, 21)
        Me.descricaoPaisTextBox.TabIndex = 2
        '
        'codigoNaturalidadeTextBox
        '
        Me.codigoNaturalidadeTextBox.Enabled = False
        Me.codigoNaturalidadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoNaturalidadeTextBox.Location = New System.Drawing.Point(302, 36)
        Me.codigoNaturalidadeTextBox.MaxLength = 10
        Me.codigoNaturalidadeTextBox.Name = "codigoNaturalidadeTextBox"
        Me.codigoNaturalidadeTextBox.Size = New System.Drawing.Size(51, 21)
        Me.codigoNaturalidadeTextBox.TabIndex = 4
        '
        'codigoPaisTextBox
        '
        Me.codigoPaisTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoPaisTextBox.Location = New System.Drawing.Point(10, 36)
        Me.codigoPaisTextBox.MaxLength = 10
        Me.codigoPaisTextBox.Name = "codigoPaisTextBox"
        Me.codigoPaisTextBox.Size = New System.Drawing.Size(51, 21)
        Me.codigoPaisTextBox.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(436, 62)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Nome da Mãe"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Nome do Pai"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(788, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Ano Chegada"
        '
        'naturalidadeLabel
        '
        Me.naturalidadeLabel.AutoSize = True
        Me.naturalidadeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.naturalidadeLabel.Location = New System.Drawing.Point(299, 19)
        Me.naturalidadeLabel.Name = "naturalidadeLabel"
        Me.naturalidadeLabel.Size = New System.Drawing.Size(229, 13)
        Me.naturalidadeLabel.TabIndex = 3
        Me.naturalidadeLabel.Text = "Naturalidade (se país de nascimento for Brasil)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(616, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Nacionalidade*"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(578, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "UF"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "País de Nascimento* "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tipoCaracteristicasComboBox)
        Me.GroupBox1.Controls.Add(Me.deficienteFisicoComboBox)
        Me.GroupBox1.Controls.Add(Me.alvaraComboBox)
        Me.GroupBox1.Controls.Add(Me.corComboBox)
        Me.GroupBox1.Controls.Add(Me.sexoComboBox)
        Me.GroupBox1.Controls.Add(Me.estadoCivilComboBox)
        Me.GroupBox1.Controls.Add(Me.tipoLabel)
        Me.GroupBox1.Controls.Add(Me.deficienteFisicoLabel)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(869, 66)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Características"
        '
        'tipoCaracteristicasComboBox
        '
        Me.tipoCaracteristicasComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoCaracteristicasComboBox.Enabled = False
        Me.tipoCaracteristicasComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoCaracteristicasComboBox.FormattingEnabled = True
        Me.tipoCaracteristicasComboBox.Items.AddRange(New Object() {"0 - Não é Portador", "1 - Física", "2 - Auditiva", "3 - Visual", "4 - Mental", "5 - Múltipla", "6 - Reabilitado"})
        Me.tipoCaracteristicasComboBox.Location = New System.Drawing.Point(572, 34)
        Me.tipoCaracteristicasComboBox.Name = "tipoCaracteristicasComboBox"
        Me.tipoCaracteristicasComboBox.Size = New System.Drawing.Size(116, 21)
        Me.tipoCaracteristicasComboBox.TabIndex = 11
        '
        'deficienteFisicoComboBox
        '
        Me.deficienteFisicoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.deficienteFisicoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deficienteFisicoComboBox.FormattingEnabled = True
        Me.deficienteFisicoComboBox.Items.AddRange(New Object() {"1 - Deficiente Físico", "2 - Não Deficiente Físico"})
        Me.deficienteFisicoComboBox.Location = New System.Drawing.Point(426, 34)
        Me.deficienteFisicoComboBox.Name = "deficienteFisicoComboBox"
        Me.deficienteFisicoComboBox.Size = New System.Drawing.Size(140, 21)
        Me.deficienteFisicoComboBox.TabIndex = 9
        '
        'alvaraComboBox
        '
        Me.alvaraComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.alvaraComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alvaraComboBox.FormattingEnabled = True
        Me.alvaraComboBox.Items.AddRange(New Object() {"1 - Possui Alvará", "2 - Não possui Alvará"})
        Me.alvaraComboBox.Location = New System.Drawing.Point(291, 34)
        Me.alvaraComboBox.Name = "alvaraComboBox"
        Me.alvaraComboBox.Size = New System.Drawing.Size(129, 21)
        Me.alvaraComboBox.TabIndex = 7
        '
        'corComboBox
        '
        Me.corComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.corComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.corComboBox.FormattingEnabled = True
        Me.corComboBox.Items.AddRange(New Object() {"0 - Indígena", "2 - Branca", "4 - Preta", "6 - Amarela", "8 - Parda"})
        Me.corComboBox.Location = New System.Drawing.Point(201, 34)
        Me.corComboBox.Name = "corComboBox"
        Me.corComboBox.Size = New System.Drawing.Size(84, 21)
        Me.corComboBox.TabIndex = 5
        '
        'sexoComboBox
        '
        Me.sexoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sexoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sexoComboBox.FormattingEnabled = True
        Me.sexoComboBox.Items.AddRange(New Object() {"Feminino", "Masculino"})
        Me.sexoComboBox.Location = New System.Drawing.Point(122, 34)
        Me.sexoComboBox.Name = "sexoComboBox"
        Me.sexoComboBox.Size = New System.Drawing.Size(73, 21)
        Me.sexoComboBox.TabIndex = 3
        '
        'estadoCivilComboBox
        '
        Me.estadoCivilComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.estadoCivilComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.estadoCivilComboBox.FormattingEnabled = True
        Me.estadoCivilComboBox.Items.AddRange(New Object() {"Solteiro (a)", "Casado (a)", "Companheiro (a)", "Viúvo (a)", "Separado (a)", "Desquitado (a)", "Divorciado (a)"})
        Me.estadoCivilComboBox.Location = New System.Drawing.Point(10, 34)
        Me.estadoCivilComboBox.Name = "estadoCivilComboBox"
        Me.estadoCivilComboBox.Size = New System.Drawing.Size(106, 21)
        Me.estadoCivilComboBox.TabIndex = 1
        '
        'tipoLabel
        '
        Me.tipoLabel.AutoSize = True
        Me.tipoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoLabel.Location = New System.Drawing.Point(569, 17)
        Me.tipoLabel.Name = "tipoLabel"
        Me.tipoLabel.Size = New System.Drawing.Size(110, 13)
        Me.tipoLabel.TabIndex = 10
        Me.tipoLabel.Text = "Tipo Deficiência Física"
        '
        'deficienteFisicoLabel
        '
        Me.deficienteFisicoLabel.AutoSize = True
        Me.deficienteFisicoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deficienteFisicoLabel.Location = New System.Drawing.Point(423, 17)
        Me.deficienteFisicoLabel.Name = "deficienteFisicoLabel"
        Me.deficienteFisicoLabel.Size = New System.Drawing.Size(84, 13)
        Me.deficienteFisicoLabel.TabIndex = 8
        Me.deficienteFisicoLabel.Text = "Deficiente Físico"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(288, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Alvará"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(198, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Raça/Cor*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(119, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Sexo*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Estado Civil"
        '
        'dadosContratuaisTabPage
        '
        Me.dadosContratuaisTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.dadosContratuaisTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dadosContratuaisTabPage.Controls.Add(Me.ShapeContainer3)
        Me.dadosContratuaisTabPage.Controls.Add(Me.GroupBox2)
        Me.dadosContratuaisTabPage.Location = New System.Drawing.Point(4, 22)
        Me.dadosContratuaisTabPage.Name = "dadosContratuaisTabPage"
        Me.dadosContratuaisTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.dadosContratuaisTabPage.Size = New System.Drawing.Size(890, 443)
        Me.dadosContratuaisTabPage.TabIndex = 1
        Me.dadosContratuaisTabPage.Text = "Dados Contratuais"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.NaoGeraEsocialCheckBox)
        Me.GroupBox2.Controls.Add(Me.geraSefipCheckBox)
        Me.GroupBox2.Controls.Add(Me.descricaoRetDirfTextBoxTextBox)
        Me.GroupBox2.Controls.Add(Me.codigoRetDirfTextBox)
        Me.GroupBox2.Controls.Add(Me.descricaoCBOTextBox)
        Me.GroupBox2.Controls.Add(Me.CBOTextBox)
        Me.GroupBox2.Controls.Add(Me.descricaoFuncaoTextBox)
        Me.GroupBox2.Controls.Add(Me.funcaoTextBox)
        Me.GroupBox2.Controls.Add(Me.descricaoLocalTrabalhoTextBox)
        Me.GroupBox2.Controls.Add(Me.localTrabalhoTextBox)
        Me.GroupBox2.Controls.Add(Me.descricaoSecretariaTextBox)
        Me.GroupBox2.Controls.Add(Me.secretariaTextBox)
        Me.GroupBox2.Controls.Add(Me.descricaoSecaoTextBox)
        Me.GroupBox2.Controls.Add(Me.secaoTextBox)
        Me.GroupBox2.Controls.Add(Me.ISSTextBox)
        Me.GroupBox2.Controls.Add(Me.dataDesligamentoTextBox)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.dataContratacaoTextBox)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.tipoDadosContratuaisComboBox)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.atividadeComboBox)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(868, 227)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados Contratuais"
        '
        'geraSefipCheckBox
        '
        Me.geraSefipCheckBox.AutoSize = True
        Me.geraSefipCheckBox.Checked = True
        Me.geraSefipCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.geraSefipCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.geraSefipCheckBox.Location = New System.Drawing.Point(10, 198)
        Me.geraSefipCheckBox.Name = "geraSefipCheckBox"
        Me.geraSefipCheckBox.Size = New System.Drawing.Size(76, 17)
        Me.geraSefipCheckBox.TabIndex = 28
        Me.geraSefipCheckBox.Text = "Gera Sefip"
        Me.geraSefipCheckBox.UseVisualStyleBackColor = True
        '
        'descricaoRetDirfTextBoxTextBox
        '
        Me.descricaoRetDirfTextBoxTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoRetDirfTextBoxTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoRetDirfTextBoxTextBox.Location = New System.Drawing.Point(67, 168)
        Me.descricaoRetDirfTextBoxTextBox.MaxLength = 14
        Me.descricaoRetDirfTextBoxTextBox.Name = "descricaoRetDirfTextBoxTextBox"
        Me.descricaoRetDirfTextBoxTextBox.ReadOnly = True
        Me.descricaoRetDirfTextBoxTextBox.Size = New System.Drawing.Size(791, 21)
        Me.descricaoRetDirfTextBoxTextBox.TabIndex = 27
        '
        'codigoRetDirfTextBox
        '
        Me.codigoRetDirfTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoRetDirfTextBox.Location = New System.Drawing.Point(10, 168)
        Me.codigoRetDirfTextBox.MaxLength = 10
        Me.codigoRetDirfTextBox.Name = "codigoRetDirfTextBox"
        Me.codigoRetDirfTextBox.Size = New System.Drawing.Size(54, 21)
        Me.codigoRetDirfTextBox.TabIndex = 26
        '
        'descricaoCBOTextBox
        '
        Me.descricaoCBOTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoCBOTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoCBOTextBox.Location = New System.Drawing.Point(488, 124)
        Me.descricaoCBOTextBox.MaxLength = 14
        Me.descricaoCBOTextBox.Name = "descricaoCBOTextBox"
        Me.descricaoCBOTextBox.ReadOnly = True
        Me.descricaoCBOTextBox.Size = New System.Drawing.Size(370, 21)
        Me.descricaoCBOTextBox.TabIndex = 16
        '
        'CBOTextBox
        '
        Me.CBOTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBOTextBox.Location = New System.Drawing.Point(431, 124)
        Me.CBOTextBox.MaxLength = 10
        Me.CBOTextBox.Name = "CBOTextBox"
        Me.CBOTextBox.Size = New System.Drawing.Size(54, 21)
        Me.CBOTextBox.TabIndex = 15
        '
        'descricaoFuncaoTextBox
        '
        Me.descricaoFuncaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoTextBox.Location = New System.Drawing.Point(67, 124)
        Me.descricaoFuncaoTextBox.MaxLength = 14
        Me.descricaoFuncaoTextBox.Name = "descricaoFuncaoTextBox"
        Me.descricaoFuncaoTextBox.ReadOnly = True
        Me.descricaoFuncaoTextBox.Size = New System.Drawing.Size(358, 21)
        Me.descricaoFuncaoTextBox.TabIndex = 13
        '
        'funcaoTextBox
        '
        Me.funcaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoTextBox.Location = New System.Drawing.Point(10, 124)
        Me.funcaoTextBox.MaxLength = 10
        Me.funcaoTextBox.Name = "funcaoTextBox"
        Me.funcaoTextBox.Size = New System.Drawing.Size(54, 21)
        Me.funcaoTextBox.TabIndex = 12
        '
        'descricaoLocalTrabalhoTextBox
        '
        Me.descricaoLocalTrabalhoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoLocalTrabalhoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoLocalTrabalhoTextBox.Location = New System.Drawing.Point(67, 80)
        Me.descricaoLocalTrabalhoTextBox.MaxLength = 14
        Me.descricaoLocalTrabalhoTextBox.Name = "descricaoLocalTrabalhoTextBox"
        Me.descricaoLocalTrabalhoTextBox.ReadOnly = True
        Me.descricaoLocalTrabalhoTextBox.Size = New System.Drawing.Size(358, 21)
        Me.descricaoLocalTrabalhoTextBox.TabIndex = 8
        '
        'localTrabalhoTextBox
        '
        Me.localTrabalhoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.localTrabalhoTextBox.Location = New System.Drawing.Point(10, 80)
        Me.localTrabalhoTextBox.MaxLength = 10
        Me.localTrabalhoTextBox.Name = "localTrabalhoTextBox"
        Me.localTrabalhoTextBox.Size = New System.Drawing.Size(54, 21)
        Me.localTrabalhoTextBox.TabIndex = 7
        '
        'descricaoSecretariaTextBox
        '
        Me.descricaoSecretariaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecretariaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecretariaTextBox.Location = New System.Drawing.Point(488, 36)
        Me.descricaoSecretariaTextBox.MaxLength = 14
        Me.descricaoSecretariaTextBox.Name = "descricaoSecretariaTextBox"
        Me.descricaoSecretariaTextBox.ReadOnly = True
        Me.descricaoSecretariaTextBox.Size = New System.Drawing.Size(370, 21)
        Me.descricaoSecretariaTextBox.TabIndex = 5
        '
        'secretariaTextBox
        '
        Me.secretariaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secretariaTextBox.Location = New System.Drawing.Point(431, 36)
        Me.secretariaTextBox.MaxLength = 10
        Me.secretariaTextBox.Name = "secretariaTextBox"
        Me.secretariaTextBox.Size = New System.Drawing.Size(54, 21)
        Me.secretariaTextBox.TabIndex = 4
        '
        'descricaoSecaoTextBox
        '
        Me.descricaoSecaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoTextBox.Location = New System.Drawing.Point(67, 36)
        Me.descricaoSecaoTextBox.MaxLength = 14
        Me.descricaoSecaoTextBox.Name = "descricaoSecaoTextBox"
        Me.descricaoSecaoTextBox.ReadOnly = True
        Me.descricaoSecaoTextBox.Size = New System.Drawing.Size(358, 21)
        Me.descricaoSecaoTextBox.TabIndex = 2
        '
        'secaoTextBox
        '
        Me.secaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoTextBox.Location = New System.Drawing.Point(10, 36)
        Me.secaoTextBox.MaxLength = 10
        Me.secaoTextBox.Name = "secaoTextBox"
        Me.secaoTextBox.Size = New System.Drawing.Size(54, 21)
        Me.secaoTextBox.TabIndex = 1
        '
        'ISSTextBox
        '
        Me.ISSTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ISSTextBox.Location = New System.Drawing.Point(431, 80)
        Me.ISSTextBox.MaxLength = 8
        Me.ISSTextBox.Name = "ISSTextBox"
        Me.ISSTextBox.Size = New System.Drawing.Size(67, 21)
        Me.ISSTextBox.TabIndex = 10
        Me.ISSTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dataDesligamentoTextBox
        '
        Me.dataDesligamentoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataDesligamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataDesligamentoTextBox.Location = New System.Drawing.Point(456, 257)
        Me.dataDesligamentoTextBox.MaxLength = 10
        Me.dataDesligamentoTextBox.Name = "dataDesligamentoTextBox"
        Me.dataDesligamentoTextBox.Size = New System.Drawing.Size(94, 21)
        Me.dataDesligamentoTextBox.TabIndex = 24
        Me.dataDesligamentoTextBox.Visible = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(453, 241)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(97, 13)
        Me.Label43.TabIndex = 23
        Me.Label43.Text = "Data Desligamento"
        Me.Label43.Visible = False
        '
        'dataContratacaoTextBox
        '
        Me.dataContratacaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataContratacaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataContratacaoTextBox.Location = New System.Drawing.Point(356, 257)
        Me.dataContratacaoTextBox.MaxLength = 10
        Me.dataContratacaoTextBox.Name = "dataContratacaoTextBox"
        Me.dataContratacaoTextBox.Size = New System.Drawing.Size(94, 21)
        Me.dataContratacaoTextBox.TabIndex = 22
        Me.dataContratacaoTextBox.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(353, 241)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(93, 13)
        Me.Label42.TabIndex = 21
        Me.Label42.Text = "Data Contratação"
        Me.Label42.Visible = False
        '
        'tipoDadosContratuaisComboBox
        '
        Me.tipoDadosContratuaisComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoDadosContratuaisComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoDadosContratuaisComboBox.FormattingEnabled = True
        Me.tipoDadosContratuaisComboBox.Items.AddRange(New Object() {"1 - Emprego", "2 - Reemprego", "3 - Dispensado", "4 - Desligado", "5 - Demitido", "6 - Morte", "7 - Aposentado", "8 - Transferido", "9 - Especial", "10 - Pensionista", "11 - Doença", "12 - Serviço Militar", "13 - Licença Maternidade", "14 - Licença s/ Remuneração", "15 - Afastamento Temporário", "16 - Acidente de Trabalho", "17 - Invalidez", "18 - Tempo de Serviço", "19 - Idade", "20 - Estagiário", "21 - Compulsória"})
        Me.tipoDadosContratuaisComboBox.Location = New System.Drawing.Point(183, 257)
        Me.tipoDadosContratuaisComboBox.Name = "tipoDadosContratuaisComboBox"
        Me.tipoDadosContratuaisComboBox.Size = New System.Drawing.Size(167, 21)
        Me.tipoDadosContratuaisComboBox.TabIndex = 20
        Me.tipoDadosContratuaisComboBox.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(180, 241)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 19
        Me.Label23.Text = "Tipo"
        Me.Label23.Visible = False
        '
        'atividadeComboBox
        '
        Me.atividadeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.atividadeComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atividadeComboBox.FormattingEnabled = True
        Me.atividadeComboBox.Items.AddRange(New Object() {"0 - Ativo", "1 - Demitido", "2 - Afastado", "3 - Segurado"})
        Me.atividadeComboBox.Location = New System.Drawing.Point(10, 256)
        Me.atividadeComboBox.Name = "atividadeComboBox"
        Me.atividadeComboBox.Size = New System.Drawing.Size(167, 21)
        Me.atividadeComboBox.TabIndex = 18
        Me.atividadeComboBox.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(7, 240)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(55, 13)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "Atividade "
        Me.Label24.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 151)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(137, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Código de Retenção DIRF*"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(428, 107)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 13)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "CBO"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(7, 107)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 13)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "Código Função"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(7, 63)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(91, 13)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Local de Trabalho"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(428, 19)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 13)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Secretaria"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Seção*"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(428, 63)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 13)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "% ISS"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(795, 522)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(109, 13)
        Me.Label44.TabIndex = 25
        Me.Label44.Text = "* Campos obrigatórios"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(916, 539)
        Me.ShapeContainer1.TabIndex = 69
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(911, 41)
        '
        'dataInicioAtividadeTextBox
        '
        Me.dataInicioAtividadeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataInicioAtividadeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicioAtividadeTextBox.Location = New System.Drawing.Point(653, 23)
        Me.dataInicioAtividadeTextBox.MaxLength = 10
        Me.dataInicioAtividadeTextBox.Name = "dataInicioAtividadeTextBox"
        Me.dataInicioAtividadeTextBox.Size = New System.Drawing.Size(109, 21)
        Me.dataInicioAtividadeTextBox.TabIndex = 17
        Me.dataInicioAtividadeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CPFTextBox
        '
        Me.CPFTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CPFTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CPFTextBox.Location = New System.Drawing.Point(569, 23)
        Me.CPFTextBox.MaxLength = 11
        Me.CPFTextBox.Name = "CPFTextBox"
        Me.CPFTextBox.Size = New System.Drawing.Size(78, 21)
        Me.CPFTextBox.TabIndex = 8
        '
        'dataNascimentoTextBox
        '
        Me.dataNascimentoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataNascimentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataNascimentoTextBox.Location = New System.Drawing.Point(472, 23)
        Me.dataNascimentoTextBox.MaxLength = 10
        Me.dataNascimentoTextBox.Name = "dataNascimentoTextBox"
        Me.dataNascimentoTextBox.Size = New System.Drawing.Size(91, 21)
        Me.dataNascimentoTextBox.TabIndex = 6
        Me.dataNascimentoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ativoCheckBox
        '
        Me.ativoCheckBox.AutoSize = True
        Me.ativoCheckBox.Location = New System.Drawing.Point(768, 27)
        Me.ativoCheckBox.Name = "ativoCheckBox"
        Me.ativoCheckBox.Size = New System.Drawing.Size(51, 17)
        Me.ativoCheckBox.TabIndex = 9
        Me.ativoCheckBox.Text = "Ativo"
        Me.ativoCheckBox.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(650, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Data Início Atividade*"
        '
        'digitoTextBox
        '
        Me.digitoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.digitoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.digitoTextBox.Location = New System.Drawing.Point(825, 23)
        Me.digitoTextBox.MaxLength = 1
        Me.digitoTextBox.Name = "digitoTextBox"
        Me.digitoTextBox.Size = New System.Drawing.Size(17, 21)
        Me.digitoTextBox.TabIndex = 68
        Me.digitoTextBox.Text = "0"
        Me.digitoTextBox.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(469, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(94, 13)
        Me.Label26.TabIndex = 5
        Me.Label26.Text = "Data Nascimento*"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(566, 6)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 13)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "CPF*"
        '
        'NaoGeraEsocialCheckBox
        '
        Me.NaoGeraEsocialCheckBox.AutoSize = True
        Me.NaoGeraEsocialCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NaoGeraEsocialCheckBox.Location = New System.Drawing.Point(183, 198)
        Me.NaoGeraEsocialCheckBox.Name = "NaoGeraEsocialCheckBox"
        Me.NaoGeraEsocialCheckBox.Size = New System.Drawing.Size(115, 17)
        Me.NaoGeraEsocialCheckBox.TabIndex = 29
        Me.NaoGeraEsocialCheckBox.Text = "Não Gerar e-Social"
        Me.NaoGeraEsocialCheckBox.UseVisualStyleBackColor = True
        '
        'principalFrame2
        '
        Me.principalFrame2.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Location = New System.Drawing.Point(0, -1)
        Me.principalFrame2.Name = "principalFrame2"
        Me.principalFrame2.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame2.Size = New System.Drawing.Size(883, 436)
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame2})
        Me.ShapeContainer3.Size = New System.Drawing.Size(882, 435)
        Me.ShapeContainer3.TabIndex = 1
        Me.ShapeContainer3.TabStop = False
        '
        'CadastroAutonomoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 581)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CadastroAutonomoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Autônomos  [CadastroAutonomoForm]   [Evento S-2300]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.dadosPessoaisTabPage.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.dadosContratuaisTabPage.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

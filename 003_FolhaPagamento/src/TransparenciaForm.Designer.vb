Partial Class TransparenciaForm
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TransparenciaForm))
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.formaProvimentoComboBox = New System.Windows.Forms.ComboBox()
        Me.secaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.secaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.descricaoSecaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.secaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.valorRadioButton = New System.Windows.Forms.RadioButton()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoRelatorioGroupBox = New System.Windows.Forms.GroupBox()
        Me.TetoCheckBox = New System.Windows.Forms.CheckBox()
        Me.LiquidoCheckBox = New System.Windows.Forms.CheckBox()
        Me.tipoRelatorio14RadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoRelatorio13RadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoRelatorio12RadioButton = New System.Windows.Forms.RadioButton()
        Me.relacaoCargoSalRadioButton = New System.Windows.Forms.RadioButton()
        Me.relacaoNominalRadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoRelatorio11RadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoRelatorio10RadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoRelatorio9RadioButton = New System.Windows.Forms.RadioButton()
        Me.folhaPagamentoRadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoRelatorio5RadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoRelatorio8RadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoRelatorio7RadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoRelatorio4RadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoRelatorio3RadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoRelatorio2RadioButton = New System.Windows.Forms.RadioButton()
        Me.incluiReferenciaCheckBox = New System.Windows.Forms.CheckBox()
        Me.resumidoCheckBox = New System.Windows.Forms.CheckBox()
        Me.tipoRelatorio1RadioButton = New System.Windows.Forms.RadioButton()
        Me.efetivoComissionadoGroupBox = New System.Windows.Forms.GroupBox()
        Me.comissionadoRadioButton = New System.Windows.Forms.RadioButton()
        Me.efetivoRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tipoCalculoComboBox = New System.Windows.Forms.ComboBox()
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.gerarButton = New System.Windows.Forms.ToolStripButton()
        Me.efetivoComissionado11GroupBox = New System.Windows.Forms.GroupBox()
        Me.cargoFuncaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.funcaoComissaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.funcaoConfiancaCheckBox = New System.Windows.Forms.CheckBox()
        Me.principalPanel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.secaoGroupBox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tipoRelatorioGroupBox.SuspendLayout()
        Me.efetivoComissionadoGroupBox.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.efetivoComissionado11GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.secaoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.tipoRelatorioGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox5)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(802, 629)
        Me.principalPanel.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.formaProvimentoComboBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(422, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(193, 48)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Forma de Provimento"
        '
        'formaProvimentoComboBox
        '
        Me.formaProvimentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.formaProvimentoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.formaProvimentoComboBox.FormattingEnabled = True
        Me.formaProvimentoComboBox.Location = New System.Drawing.Point(9, 17)
        Me.formaProvimentoComboBox.Name = "formaProvimentoComboBox"
        Me.formaProvimentoComboBox.Size = New System.Drawing.Size(174, 21)
        Me.formaProvimentoComboBox.TabIndex = 0
        '
        'secaoGroupBox
        '
        Me.secaoGroupBox.Controls.Add(Me.secaoInicialTextBox)
        Me.secaoGroupBox.Controls.Add(Me.Label4)
        Me.secaoGroupBox.Controls.Add(Me.Label5)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.secaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoInicialTextBox)
        Me.secaoGroupBox.Location = New System.Drawing.Point(9, 512)
        Me.secaoGroupBox.Name = "secaoGroupBox"
        Me.secaoGroupBox.Size = New System.Drawing.Size(783, 108)
        Me.secaoGroupBox.TabIndex = 7
        Me.secaoGroupBox.TabStop = False
        '
        'secaoInicialTextBox
        '
        Me.secaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoInicialTextBox.Location = New System.Drawing.Point(8, 34)
        Me.secaoInicialTextBox.MaxLength = 8
        Me.secaoInicialTextBox.Name = "secaoInicialTextBox"
        Me.secaoInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.secaoInicialTextBox.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Seção Inicial (Centro de Custo)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Seção Final (Centro de Custo)"
        '
        'descricaoSecaoFinalTextBox
        '
        Me.descricaoSecaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoFinalTextBox.Location = New System.Drawing.Point(72, 79)
        Me.descricaoSecaoFinalTextBox.MaxLength = 255
        Me.descricaoSecaoFinalTextBox.Name = "descricaoSecaoFinalTextBox"
        Me.descricaoSecaoFinalTextBox.ReadOnly = True
        Me.descricaoSecaoFinalTextBox.Size = New System.Drawing.Size(701, 21)
        Me.descricaoSecaoFinalTextBox.TabIndex = 5
        '
        'secaoFinalTextBox
        '
        Me.secaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoFinalTextBox.Location = New System.Drawing.Point(8, 79)
        Me.secaoFinalTextBox.MaxLength = 8
        Me.secaoFinalTextBox.Name = "secaoFinalTextBox"
        Me.secaoFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.secaoFinalTextBox.TabIndex = 4
        '
        'descricaoSecaoInicialTextBox
        '
        Me.descricaoSecaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoInicialTextBox.Location = New System.Drawing.Point(72, 34)
        Me.descricaoSecaoInicialTextBox.MaxLength = 255
        Me.descricaoSecaoInicialTextBox.Name = "descricaoSecaoInicialTextBox"
        Me.descricaoSecaoInicialTextBox.ReadOnly = True
        Me.descricaoSecaoInicialTextBox.Size = New System.Drawing.Size(701, 21)
        Me.descricaoSecaoInicialTextBox.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.valorRadioButton)
        Me.GroupBox2.Controls.Add(Me.alfabeticaRadioButton)
        Me.GroupBox2.Controls.Add(Me.numericaRadioButton)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(164, 48)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ordem"
        '
        'valorRadioButton
        '
        Me.valorRadioButton.AutoSize = True
        Me.valorRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.valorRadioButton.Location = New System.Drawing.Point(164, 18)
        Me.valorRadioButton.Name = "valorRadioButton"
        Me.valorRadioButton.Size = New System.Drawing.Size(49, 17)
        Me.valorRadioButton.TabIndex = 3
        Me.valorRadioButton.Text = "Valor"
        Me.valorRadioButton.UseVisualStyleBackColor = True
        Me.valorRadioButton.Visible = False
        '
        'alfabeticaRadioButton
        '
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.Checked = True
        Me.alfabeticaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(85, 18)
        Me.alfabeticaRadioButton.Name = "alfabeticaRadioButton"
        Me.alfabeticaRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.alfabeticaRadioButton.TabIndex = 1
        Me.alfabeticaRadioButton.TabStop = True
        Me.alfabeticaRadioButton.Text = "Alfabética"
        Me.alfabeticaRadioButton.UseVisualStyleBackColor = True
        '
        'numericaRadioButton
        '
        Me.numericaRadioButton.AutoSize = True
        Me.numericaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numericaRadioButton.Location = New System.Drawing.Point(10, 17)
        Me.numericaRadioButton.Name = "numericaRadioButton"
        Me.numericaRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.numericaRadioButton.TabIndex = 0
        Me.numericaRadioButton.Text = "Numérica"
        Me.numericaRadioButton.UseVisualStyleBackColor = True
        '
        'tipoRelatorioGroupBox
        '
        Me.tipoRelatorioGroupBox.Controls.Add(Me.efetivoComissionado11GroupBox)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.TetoCheckBox)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.LiquidoCheckBox)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.tipoRelatorio14RadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.tipoRelatorio13RadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.tipoRelatorio12RadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.relacaoCargoSalRadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.relacaoNominalRadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.tipoRelatorio11RadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.tipoRelatorio10RadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.tipoRelatorio9RadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.folhaPagamentoRadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.tipoRelatorio5RadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.tipoRelatorio8RadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.tipoRelatorio7RadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.tipoRelatorio4RadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.tipoRelatorio3RadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.tipoRelatorio2RadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.incluiReferenciaCheckBox)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.resumidoCheckBox)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.tipoRelatorio1RadioButton)
        Me.tipoRelatorioGroupBox.Controls.Add(Me.efetivoComissionadoGroupBox)
        Me.tipoRelatorioGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorioGroupBox.Location = New System.Drawing.Point(9, 51)
        Me.tipoRelatorioGroupBox.Name = "tipoRelatorioGroupBox"
        Me.tipoRelatorioGroupBox.Size = New System.Drawing.Size(783, 350)
        Me.tipoRelatorioGroupBox.TabIndex = 3
        Me.tipoRelatorioGroupBox.TabStop = False
        Me.tipoRelatorioGroupBox.Text = "Tipo de Relatório"
        '
        'TetoCheckBox
        '
        Me.TetoCheckBox.AutoSize = True
        Me.TetoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TetoCheckBox.Location = New System.Drawing.Point(604, 67)
        Me.TetoCheckBox.Name = "TetoCheckBox"
        Me.TetoCheckBox.Size = New System.Drawing.Size(169, 17)
        Me.TetoCheckBox.TabIndex = 28
        Me.TetoCheckBox.Text = "Deduzir Redutor Sal. do Bruto"
        Me.TetoCheckBox.UseVisualStyleBackColor = True
        '
        'LiquidoCheckBox
        '
        Me.LiquidoCheckBox.AutoSize = True
        Me.LiquidoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiquidoCheckBox.Location = New System.Drawing.Point(429, 67)
        Me.LiquidoCheckBox.Name = "LiquidoCheckBox"
        Me.LiquidoCheckBox.Size = New System.Drawing.Size(166, 17)
        Me.LiquidoCheckBox.TabIndex = 26
        Me.LiquidoCheckBox.Text = "Não relacionar Salário Líquido"
        Me.LiquidoCheckBox.UseVisualStyleBackColor = True
        '
        'tipoRelatorio14RadioButton
        '
        Me.tipoRelatorio14RadioButton.AutoSize = True
        Me.tipoRelatorio14RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorio14RadioButton.Location = New System.Drawing.Point(9, 324)
        Me.tipoRelatorio14RadioButton.Name = "tipoRelatorio14RadioButton"
        Me.tipoRelatorio14RadioButton.Size = New System.Drawing.Size(298, 17)
        Me.tipoRelatorio14RadioButton.TabIndex = 25
        Me.tipoRelatorio14RadioButton.Text = "14 - Código, Nome, Cargo, Salário Bruto e Salário Líquido"
        Me.tipoRelatorio14RadioButton.UseVisualStyleBackColor = True
        '
        'tipoRelatorio13RadioButton
        '
        Me.tipoRelatorio13RadioButton.AutoSize = True
        Me.tipoRelatorio13RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorio13RadioButton.Location = New System.Drawing.Point(9, 301)
        Me.tipoRelatorio13RadioButton.Name = "tipoRelatorio13RadioButton"
        Me.tipoRelatorio13RadioButton.Size = New System.Drawing.Size(214, 17)
        Me.tipoRelatorio13RadioButton.TabIndex = 24
        Me.tipoRelatorio13RadioButton.Text = "13 - Cargo, Referência Salalárial, Valor "
        Me.tipoRelatorio13RadioButton.UseVisualStyleBackColor = True
        '
        'tipoRelatorio12RadioButton
        '
        Me.tipoRelatorio12RadioButton.AutoSize = True
        Me.tipoRelatorio12RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorio12RadioButton.Location = New System.Drawing.Point(9, 278)
        Me.tipoRelatorio12RadioButton.Name = "tipoRelatorio12RadioButton"
        Me.tipoRelatorio12RadioButton.Size = New System.Drawing.Size(248, 17)
        Me.tipoRelatorio12RadioButton.TabIndex = 23
        Me.tipoRelatorio12RadioButton.Text = "12 - Nome, Cargo, Referência Salalárial, Valor "
        Me.tipoRelatorio12RadioButton.UseVisualStyleBackColor = True
        '
        'relacaoCargoSalRadioButton
        '
        Me.relacaoCargoSalRadioButton.AutoSize = True
        Me.relacaoCargoSalRadioButton.Enabled = False
        Me.relacaoCargoSalRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.relacaoCargoSalRadioButton.Location = New System.Drawing.Point(397, 20)
        Me.relacaoCargoSalRadioButton.Name = "relacaoCargoSalRadioButton"
        Me.relacaoCargoSalRadioButton.Size = New System.Drawing.Size(154, 17)
        Me.relacaoCargoSalRadioButton.TabIndex = 22
        Me.relacaoCargoSalRadioButton.Text = "Relação de Cargo e Salario"
        Me.relacaoCargoSalRadioButton.UseVisualStyleBackColor = True
        '
        'relacaoNominalRadioButton
        '
        Me.relacaoNominalRadioButton.AutoSize = True
        Me.relacaoNominalRadioButton.Enabled = False
        Me.relacaoNominalRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.relacaoNominalRadioButton.Location = New System.Drawing.Point(288, 20)
        Me.relacaoNominalRadioButton.Name = "relacaoNominalRadioButton"
        Me.relacaoNominalRadioButton.Size = New System.Drawing.Size(103, 17)
        Me.relacaoNominalRadioButton.TabIndex = 21
        Me.relacaoNominalRadioButton.Text = "Relação Nominal"
        Me.relacaoNominalRadioButton.UseVisualStyleBackColor = True
        '
        'tipoRelatorio11RadioButton
        '
        Me.tipoRelatorio11RadioButton.AutoSize = True
        Me.tipoRelatorio11RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorio11RadioButton.Location = New System.Drawing.Point(9, 255)
        Me.tipoRelatorio11RadioButton.Name = "tipoRelatorio11RadioButton"
        Me.tipoRelatorio11RadioButton.Size = New System.Drawing.Size(595, 17)
        Me.tipoRelatorio11RadioButton.TabIndex = 20
        Me.tipoRelatorio11RadioButton.Text = "11 - Código, Nome, Cargo, Salário Bruto, Vantagens, 1/3 férias, Desc. Obrigatório" & _
            "s, Desc. Facultativos, Salário Líquido"
        Me.tipoRelatorio11RadioButton.UseVisualStyleBackColor = True
        '
        'tipoRelatorio10RadioButton
        '
        Me.tipoRelatorio10RadioButton.AutoSize = True
        Me.tipoRelatorio10RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorio10RadioButton.Location = New System.Drawing.Point(9, 232)
        Me.tipoRelatorio10RadioButton.Name = "tipoRelatorio10RadioButton"
        Me.tipoRelatorio10RadioButton.Size = New System.Drawing.Size(360, 17)
        Me.tipoRelatorio10RadioButton.TabIndex = 19
        Me.tipoRelatorio10RadioButton.Text = "10 - Código, Nome,Salário Líquido, Cargo, Salário Bruto, Indenizações"
        Me.tipoRelatorio10RadioButton.UseVisualStyleBackColor = True
        '
        'tipoRelatorio9RadioButton
        '
        Me.tipoRelatorio9RadioButton.AutoSize = True
        Me.tipoRelatorio9RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorio9RadioButton.Location = New System.Drawing.Point(9, 208)
        Me.tipoRelatorio9RadioButton.Name = "tipoRelatorio9RadioButton"
        Me.tipoRelatorio9RadioButton.Size = New System.Drawing.Size(364, 17)
        Me.tipoRelatorio9RadioButton.TabIndex = 18
        Me.tipoRelatorio9RadioButton.Text = "9 - Estagiários - Nome, Função, Unidade, carga horária e remuneração"
        Me.tipoRelatorio9RadioButton.UseVisualStyleBackColor = True
        '
        'folhaPagamentoRadioButton
        '
        Me.folhaPagamentoRadioButton.AutoSize = True
        Me.folhaPagamentoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.folhaPagamentoRadioButton.Location = New System.Drawing.Point(9, 138)
        Me.folhaPagamentoRadioButton.Name = "folhaPagamentoRadioButton"
        Me.folhaPagamentoRadioButton.Size = New System.Drawing.Size(139, 17)
        Me.folhaPagamentoRadioButton.TabIndex = 17
        Me.folhaPagamentoRadioButton.Text = "6 - Folha de Pagamento"
        Me.folhaPagamentoRadioButton.UseVisualStyleBackColor = True
        '
        'tipoRelatorio5RadioButton
        '
        Me.tipoRelatorio5RadioButton.AutoSize = True
        Me.tipoRelatorio5RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorio5RadioButton.Location = New System.Drawing.Point(9, 114)
        Me.tipoRelatorio5RadioButton.Name = "tipoRelatorio5RadioButton"
        Me.tipoRelatorio5RadioButton.Size = New System.Drawing.Size(461, 17)
        Me.tipoRelatorio5RadioButton.TabIndex = 16
        Me.tipoRelatorio5RadioButton.Text = "5 - Código, Nome, Cargo, Salário Bruto, Indenizações, Total de Descontos e Salári" & _
            "o Líquido"
        Me.tipoRelatorio5RadioButton.UseVisualStyleBackColor = True
        '
        'tipoRelatorio8RadioButton
        '
        Me.tipoRelatorio8RadioButton.AutoSize = True
        Me.tipoRelatorio8RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorio8RadioButton.Location = New System.Drawing.Point(9, 185)
        Me.tipoRelatorio8RadioButton.Name = "tipoRelatorio8RadioButton"
        Me.tipoRelatorio8RadioButton.Size = New System.Drawing.Size(521, 17)
        Me.tipoRelatorio8RadioButton.TabIndex = 15
        Me.tipoRelatorio8RadioButton.Text = "8 - Chapa, Nome, Cargo, Função Comissão, Carga horária, lotação, Nomeação, Estáve" & _
            "l, Data Exercício"
        Me.tipoRelatorio8RadioButton.UseVisualStyleBackColor = True
        '
        'tipoRelatorio7RadioButton
        '
        Me.tipoRelatorio7RadioButton.AutoSize = True
        Me.tipoRelatorio7RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorio7RadioButton.Location = New System.Drawing.Point(9, 161)
        Me.tipoRelatorio7RadioButton.Name = "tipoRelatorio7RadioButton"
        Me.tipoRelatorio7RadioButton.Size = New System.Drawing.Size(284, 17)
        Me.tipoRelatorio7RadioButton.TabIndex = 14
        Me.tipoRelatorio7RadioButton.Text = "7 - Nome, Seção, Função, Referência Salarial (código)"
        Me.tipoRelatorio7RadioButton.UseVisualStyleBackColor = True
        '
        'tipoRelatorio4RadioButton
        '
        Me.tipoRelatorio4RadioButton.AutoSize = True
        Me.tipoRelatorio4RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorio4RadioButton.Location = New System.Drawing.Point(9, 91)
        Me.tipoRelatorio4RadioButton.Name = "tipoRelatorio4RadioButton"
        Me.tipoRelatorio4RadioButton.Size = New System.Drawing.Size(436, 17)
        Me.tipoRelatorio4RadioButton.TabIndex = 13
        Me.tipoRelatorio4RadioButton.Text = "4 - Código, Nome, Admissão, Seção, Função, Referência Salarial (valor) e Tipo Sal" & _
            "ário"
        Me.tipoRelatorio4RadioButton.UseVisualStyleBackColor = True
        '
        'tipoRelatorio3RadioButton
        '
        Me.tipoRelatorio3RadioButton.AutoSize = True
        Me.tipoRelatorio3RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorio3RadioButton.Location = New System.Drawing.Point(9, 67)
        Me.tipoRelatorio3RadioButton.Name = "tipoRelatorio3RadioButton"
        Me.tipoRelatorio3RadioButton.Size = New System.Drawing.Size(411, 17)
        Me.tipoRelatorio3RadioButton.TabIndex = 12
        Me.tipoRelatorio3RadioButton.Text = "3 - Código, Nome, Cargo, Salário Bruto, Descontos Obrigatórios e Salário Líquido"
        Me.tipoRelatorio3RadioButton.UseVisualStyleBackColor = True
        '
        'tipoRelatorio2RadioButton
        '
        Me.tipoRelatorio2RadioButton.AutoSize = True
        Me.tipoRelatorio2RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorio2RadioButton.Location = New System.Drawing.Point(9, 44)
        Me.tipoRelatorio2RadioButton.Name = "tipoRelatorio2RadioButton"
        Me.tipoRelatorio2RadioButton.Size = New System.Drawing.Size(529, 17)
        Me.tipoRelatorio2RadioButton.TabIndex = 11
        Me.tipoRelatorio2RadioButton.Text = "2 - Código, Nome, Cargo, Salário Bruto, Descontos Obrigatórios, Descontos Facultat" & _
            "ivos e Salário Líquido"
        Me.tipoRelatorio2RadioButton.UseVisualStyleBackColor = True
        '
        'incluiReferenciaCheckBox
        '
        Me.incluiReferenciaCheckBox.AutoSize = True
        Me.incluiReferenciaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.incluiReferenciaCheckBox.Location = New System.Drawing.Point(520, 114)
        Me.incluiReferenciaCheckBox.Name = "incluiReferenciaCheckBox"
        Me.incluiReferenciaCheckBox.Size = New System.Drawing.Size(182, 17)
        Me.incluiReferenciaCheckBox.TabIndex = 10
        Me.incluiReferenciaCheckBox.Text = "Incluir Referência Salarial (valor)"
        Me.incluiReferenciaCheckBox.UseVisualStyleBackColor = True
        '
        'resumidoCheckBox
        '
        Me.resumidoCheckBox.AutoSize = True
        Me.resumidoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.resumidoCheckBox.Location = New System.Drawing.Point(210, 21)
        Me.resumidoCheckBox.Name = "resumidoCheckBox"
        Me.resumidoCheckBox.Size = New System.Drawing.Size(72, 17)
        Me.resumidoCheckBox.TabIndex = 9
        Me.resumidoCheckBox.Text = "Resumido"
        Me.resumidoCheckBox.UseVisualStyleBackColor = True
        '
        'tipoRelatorio1RadioButton
        '
        Me.tipoRelatorio1RadioButton.AutoSize = True
        Me.tipoRelatorio1RadioButton.Checked = True
        Me.tipoRelatorio1RadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoRelatorio1RadioButton.Location = New System.Drawing.Point(9, 20)
        Me.tipoRelatorio1RadioButton.Name = "tipoRelatorio1RadioButton"
        Me.tipoRelatorio1RadioButton.Size = New System.Drawing.Size(195, 17)
        Me.tipoRelatorio1RadioButton.TabIndex = 10
        Me.tipoRelatorio1RadioButton.TabStop = True
        Me.tipoRelatorio1RadioButton.Text = "1 - Relação Nominal Cargo e Salário"
        Me.tipoRelatorio1RadioButton.UseVisualStyleBackColor = True
        '
        'efetivoComissionadoGroupBox
        '
        Me.efetivoComissionadoGroupBox.Controls.Add(Me.comissionadoRadioButton)
        Me.efetivoComissionadoGroupBox.Controls.Add(Me.efetivoRadioButton)
        Me.efetivoComissionadoGroupBox.Enabled = False
        Me.efetivoComissionadoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.efetivoComissionadoGroupBox.Location = New System.Drawing.Point(548, 172)
        Me.efetivoComissionadoGroupBox.Name = "efetivoComissionadoGroupBox"
        Me.efetivoComissionadoGroupBox.Size = New System.Drawing.Size(173, 37)
        Me.efetivoComissionadoGroupBox.TabIndex = 5
        Me.efetivoComissionadoGroupBox.TabStop = False
        '
        'comissionadoRadioButton
        '
        Me.comissionadoRadioButton.AutoSize = True
        Me.comissionadoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comissionadoRadioButton.Location = New System.Drawing.Point(76, 13)
        Me.comissionadoRadioButton.Name = "comissionadoRadioButton"
        Me.comissionadoRadioButton.Size = New System.Drawing.Size(90, 17)
        Me.comissionadoRadioButton.TabIndex = 23
        Me.comissionadoRadioButton.Text = "Comissionado"
        Me.comissionadoRadioButton.UseVisualStyleBackColor = True
        '
        'efetivoRadioButton
        '
        Me.efetivoRadioButton.AutoSize = True
        Me.efetivoRadioButton.Checked = True
        Me.efetivoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.efetivoRadioButton.Location = New System.Drawing.Point(6, 13)
        Me.efetivoRadioButton.Name = "efetivoRadioButton"
        Me.efetivoRadioButton.Size = New System.Drawing.Size(64, 17)
        Me.efetivoRadioButton.TabIndex = 22
        Me.efetivoRadioButton.TabStop = True
        Me.efetivoRadioButton.Text = "Efetivos"
        Me.efetivoRadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.tipoCalculoComboBox)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(178, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(238, 48)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tipo de Cálculo"
        '
        'tipoCalculoComboBox
        '
        Me.tipoCalculoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tipoCalculoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoCalculoComboBox.FormattingEnabled = True
        Me.tipoCalculoComboBox.Location = New System.Drawing.Point(9, 17)
        Me.tipoCalculoComboBox.Name = "tipoCalculoComboBox"
        Me.tipoCalculoComboBox.Size = New System.Drawing.Size(220, 21)
        Me.tipoCalculoComboBox.TabIndex = 0
        '
        'funcionarioGroupBox
        '
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.label1)
        Me.funcionarioGroupBox.Controls.Add(Me.label2)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoInicialTextBox)
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(9, 404)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(783, 108)
        Me.funcionarioGroupBox.TabIndex = 8
        Me.funcionarioGroupBox.TabStop = False
        '
        'funcionarioInicialTextBox
        '
        Me.funcionarioInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioInicialTextBox.Location = New System.Drawing.Point(8, 34)
        Me.funcionarioInicialTextBox.MaxLength = 8
        Me.funcionarioInicialTextBox.Name = "funcionarioInicialTextBox"
        Me.funcionarioInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioInicialTextBox.TabIndex = 1
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(5, 16)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(92, 13)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Funcionário Inicial"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(5, 61)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(87, 13)
        Me.label2.TabIndex = 3
        Me.label2.Text = "Funcionário Final"
        '
        'descricaoFinalTextBox
        '
        Me.descricaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFinalTextBox.Location = New System.Drawing.Point(72, 79)
        Me.descricaoFinalTextBox.MaxLength = 255
        Me.descricaoFinalTextBox.Name = "descricaoFinalTextBox"
        Me.descricaoFinalTextBox.ReadOnly = True
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(701, 21)
        Me.descricaoFinalTextBox.TabIndex = 5
        '
        'funcionarioFinalTextBox
        '
        Me.funcionarioFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioFinalTextBox.Location = New System.Drawing.Point(8, 79)
        Me.funcionarioFinalTextBox.MaxLength = 8
        Me.funcionarioFinalTextBox.Name = "funcionarioFinalTextBox"
        Me.funcionarioFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioFinalTextBox.TabIndex = 4
        '
        'descricaoInicialTextBox
        '
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(72, 34)
        Me.descricaoInicialTextBox.MaxLength = 255
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(701, 21)
        Me.descricaoInicialTextBox.TabIndex = 2
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.toolStripSeparator1, Me.gerarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(826, 25)
        Me.botoesToolStrip.TabIndex = 4
        '
        'selecaoButton
        '
        Me.selecaoButton.Image = My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "&Seleção"
        '
        'gerarButton
        '
        Me.gerarButton.Image = My.Resources.Resources.gerador
        Me.gerarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.gerarButton.Name = "gerarButton"
        Me.gerarButton.Size = New System.Drawing.Size(54, 22)
        Me.gerarButton.Text = "&Gerar"
        '
        'efetivoComissionado11GroupBox
        '
        Me.efetivoComissionado11GroupBox.Controls.Add(Me.funcaoConfiancaCheckBox)
        Me.efetivoComissionado11GroupBox.Controls.Add(Me.funcaoComissaoCheckBox)
        Me.efetivoComissionado11GroupBox.Controls.Add(Me.cargoFuncaoCheckBox)
        Me.efetivoComissionado11GroupBox.Enabled = False
        Me.efetivoComissionado11GroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.efetivoComissionado11GroupBox.Location = New System.Drawing.Point(613, 218)
        Me.efetivoComissionado11GroupBox.Name = "efetivoComissionado11GroupBox"
        Me.efetivoComissionado11GroupBox.Size = New System.Drawing.Size(137, 93)
        Me.efetivoComissionado11GroupBox.TabIndex = 24
        Me.efetivoComissionado11GroupBox.TabStop = False
        '
        'cargoFuncaoCheckBox
        '
        Me.cargoFuncaoCheckBox.AutoSize = True
        Me.cargoFuncaoCheckBox.Location = New System.Drawing.Point(9, 20)
        Me.cargoFuncaoCheckBox.Name = "cargoFuncaoCheckBox"
        Me.cargoFuncaoCheckBox.Size = New System.Drawing.Size(94, 17)
        Me.cargoFuncaoCheckBox.TabIndex = 24
        Me.cargoFuncaoCheckBox.Text = "Cargo/Função"
        Me.cargoFuncaoCheckBox.UseVisualStyleBackColor = True
        '
        'funcaoComissaoCheckBox
        '
        Me.funcaoComissaoCheckBox.AutoSize = True
        Me.funcaoComissaoCheckBox.Location = New System.Drawing.Point(9, 43)
        Me.funcaoComissaoCheckBox.Name = "funcaoComissaoCheckBox"
        Me.funcaoComissaoCheckBox.Size = New System.Drawing.Size(109, 17)
        Me.funcaoComissaoCheckBox.TabIndex = 25
        Me.funcaoComissaoCheckBox.Text = "Função Comissão"
        Me.funcaoComissaoCheckBox.UseVisualStyleBackColor = True
        '
        'funcaoConfiancaCheckBox
        '
        Me.funcaoConfiancaCheckBox.AutoSize = True
        Me.funcaoConfiancaCheckBox.Location = New System.Drawing.Point(9, 66)
        Me.funcaoConfiancaCheckBox.Name = "funcaoConfiancaCheckBox"
        Me.funcaoConfiancaCheckBox.Size = New System.Drawing.Size(112, 17)
        Me.funcaoConfiancaCheckBox.TabIndex = 26
        Me.funcaoConfiancaCheckBox.Text = "Função Confiança"
        Me.funcaoConfiancaCheckBox.UseVisualStyleBackColor = True
        '
        'TransparenciaForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 669)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "TransparenciaForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Portal da Transparência  [TransparenciaForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.secaoGroupBox.ResumeLayout(False)
        Me.secaoGroupBox.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tipoRelatorioGroupBox.ResumeLayout(False)
        Me.tipoRelatorioGroupBox.PerformLayout()
        Me.efetivoComissionadoGroupBox.ResumeLayout(False)
        Me.efetivoComissionadoGroupBox.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.efetivoComissionado11GroupBox.ResumeLayout(False)
        Me.efetivoComissionado11GroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

Partial Class FichaFinanceiraForm
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FichaFinanceiraForm))
        Me.vinculo2TextBox = New System.Windows.Forms.TextBox()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.funcaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.descricaoFuncaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFuncaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioExercicioGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcionarioExercicioCheckBox = New System.Windows.Forms.CheckBox()
        Me.geraZeradoCheckBox = New System.Windows.Forms.CheckBox()
        Me.afastadosCheckBox = New System.Windows.Forms.CheckBox()
        Me.naoSaltarPaginaFuncionarioCheckBox = New System.Windows.Forms.CheckBox()
        Me.todosItensCheckBox = New System.Windows.Forms.CheckBox()
        Me.separarPorCodigoCheckBox = New System.Windows.Forms.CheckBox()
        Me.detalharHoraCheckBox = New System.Windows.Forms.CheckBox()
        Me.basesCheckBox = New System.Windows.Forms.CheckBox()
        Me.tipoVinculoGroupBox = New System.Windows.Forms.GroupBox()
        Me.autonomoRadioButton = New System.Windows.Forms.RadioButton()
        Me.funcionarioRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tipoCalculoCheckedListBoxControl = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.motivoAfastGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.motivoAfastamentoTextBox = New System.Windows.Forms.TextBox()
        Me.exercicioGroupBox = New System.Windows.Forms.GroupBox()
        Me.exercicioFinalComboBox = New System.Windows.Forms.ComboBox()
        Me.exercicioInicialComboBox = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.vinculoGroupBox = New System.Windows.Forms.GroupBox()
        Me.vinculo5TextBox = New System.Windows.Forms.TextBox()
        Me.vinculo4TextBox = New System.Windows.Forms.TextBox()
        Me.vinculo3TextBox = New System.Windows.Forms.TextBox()
        Me.vinculo1TextBox = New System.Windows.Forms.TextBox()
        Me.secaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.secaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.descricaoSecaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.secaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.outrasOpcoesGroupBox = New System.Windows.Forms.GroupBox()
        Me.DezCheckBox = New System.Windows.Forms.CheckBox()
        Me.NovCheckBox = New System.Windows.Forms.CheckBox()
        Me.OutCheckBox = New System.Windows.Forms.CheckBox()
        Me.JanCheckBox = New System.Windows.Forms.CheckBox()
        Me.SetCheckBox = New System.Windows.Forms.CheckBox()
        Me.AgoCheckBox = New System.Windows.Forms.CheckBox()
        Me.JulCheckBox = New System.Windows.Forms.CheckBox()
        Me.JunCheckBox = New System.Windows.Forms.CheckBox()
        Me.MaiCheckBox = New System.Windows.Forms.CheckBox()
        Me.AbrCheckBox = New System.Windows.Forms.CheckBox()
        Me.MarCheckBox = New System.Windows.Forms.CheckBox()
        Me.FevCheckBox = New System.Windows.Forms.CheckBox()
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.modelo2Button = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripSeparator()
        Me.modelo1Button = New System.Windows.Forms.ToolStripButton()
        Me.pagamentosRetroativoCheckBox = New System.Windows.Forms.CheckBox()
        Me.principalPanel.SuspendLayout()
        Me.funcaoGroupBox.SuspendLayout()
        Me.funcionarioExercicioGroupBox.SuspendLayout()
        Me.tipoVinculoGroupBox.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.tipoCalculoCheckedListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.motivoAfastGroupBox.SuspendLayout()
        Me.exercicioGroupBox.SuspendLayout()
        Me.vinculoGroupBox.SuspendLayout()
        Me.secaoGroupBox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.outrasOpcoesGroupBox.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        'vinculo2TextBox
        Me.vinculo2TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculo2TextBox.Location = New System.Drawing.Point(44, 24)
        Me.vinculo2TextBox.MaxLength = 10
        Me.vinculo2TextBox.Name = "vinculo2TextBox"
        Me.vinculo2TextBox.Size = New System.Drawing.Size(26, 21)
        Me.vinculo2TextBox.TabIndex = 3
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'principalPanel
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.pagamentosRetroativoCheckBox)
        Me.principalPanel.Controls.Add(Me.funcaoGroupBox)
        Me.principalPanel.Controls.Add(Me.funcionarioExercicioGroupBox)
        Me.principalPanel.Controls.Add(Me.geraZeradoCheckBox)
        Me.principalPanel.Controls.Add(Me.afastadosCheckBox)
        Me.principalPanel.Controls.Add(Me.naoSaltarPaginaFuncionarioCheckBox)
        Me.principalPanel.Controls.Add(Me.todosItensCheckBox)
        Me.principalPanel.Controls.Add(Me.separarPorCodigoCheckBox)
        Me.principalPanel.Controls.Add(Me.detalharHoraCheckBox)
        Me.principalPanel.Controls.Add(Me.basesCheckBox)
        Me.principalPanel.Controls.Add(Me.tipoVinculoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox5)
        Me.principalPanel.Controls.Add(Me.motivoAfastGroupBox)
        Me.principalPanel.Controls.Add(Me.exercicioGroupBox)
        Me.principalPanel.Controls.Add(Me.vinculoGroupBox)
        Me.principalPanel.Controls.Add(Me.secaoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.outrasOpcoesGroupBox)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(511, 612)
        Me.principalPanel.TabIndex = 5
        'funcaoGroupBox
        Me.funcaoGroupBox.Controls.Add(Me.funcaoInicialTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.Label10)
        Me.funcaoGroupBox.Controls.Add(Me.Label12)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoFuncaoFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.funcaoFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoFuncaoInicialTextBox)
        Me.funcaoGroupBox.Location = New System.Drawing.Point(8, 497)
        Me.funcaoGroupBox.Name = "funcaoGroupBox"
        Me.funcaoGroupBox.Size = New System.Drawing.Size(494, 104)
        Me.funcaoGroupBox.TabIndex = 9
        Me.funcaoGroupBox.TabStop = False
        'funcaoInicialTextBox
        Me.funcaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoInicialTextBox.Location = New System.Drawing.Point(8, 31)
        Me.funcaoInicialTextBox.MaxLength = 8
        Me.funcaoInicialTextBox.Name = "funcaoInicialTextBox"
        Me.funcaoInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcaoInicialTextBox.TabIndex = 1
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Função Inicial"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Função Final"
        'descricaoFuncaoFinalTextBox
        Me.descricaoFuncaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoFinalTextBox.Location = New System.Drawing.Point(72, 76)
        Me.descricaoFuncaoFinalTextBox.MaxLength = 255
        Me.descricaoFuncaoFinalTextBox.Name = "descricaoFuncaoFinalTextBox"
        Me.descricaoFuncaoFinalTextBox.ReadOnly = True
        Me.descricaoFuncaoFinalTextBox.Size = New System.Drawing.Size(415, 21)
        Me.descricaoFuncaoFinalTextBox.TabIndex = 5
        'funcaoFinalTextBox
        Me.funcaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoFinalTextBox.Location = New System.Drawing.Point(8, 76)
        Me.funcaoFinalTextBox.MaxLength = 8
        Me.funcaoFinalTextBox.Name = "funcaoFinalTextBox"
        Me.funcaoFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcaoFinalTextBox.TabIndex = 4
        'descricaoFuncaoInicialTextBox
        Me.descricaoFuncaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoInicialTextBox.Location = New System.Drawing.Point(72, 31)
        Me.descricaoFuncaoInicialTextBox.MaxLength = 255
        Me.descricaoFuncaoInicialTextBox.Name = "descricaoFuncaoInicialTextBox"
        Me.descricaoFuncaoInicialTextBox.ReadOnly = True
        Me.descricaoFuncaoInicialTextBox.Size = New System.Drawing.Size(415, 21)
        Me.descricaoFuncaoInicialTextBox.TabIndex = 2
        'funcionarioExercicioGroupBox
        Me.funcionarioExercicioGroupBox.Controls.Add(Me.funcionarioExercicioCheckBox)
        Me.funcionarioExercicioGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioExercicioGroupBox.Location = New System.Drawing.Point(392, 211)
        Me.funcionarioExercicioGroupBox.Name = "funcionarioExercicioGroupBox"
        Me.funcionarioExercicioGroupBox.Size = New System.Drawing.Size(110, 57)
        Me.funcionarioExercicioGroupBox.TabIndex = 14
        Me.funcionarioExercicioGroupBox.TabStop = False
        Me.funcionarioExercicioGroupBox.Text = "Agrupar"
        'funcionarioExercicioCheckBox
        Me.funcionarioExercicioCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioExercicioCheckBox.Location = New System.Drawing.Point(9, 16)
        Me.funcionarioExercicioCheckBox.Name = "funcionarioExercicioCheckBox"
        Me.funcionarioExercicioCheckBox.Size = New System.Drawing.Size(82, 37)
        Me.funcionarioExercicioCheckBox.TabIndex = 3
        Me.funcionarioExercicioCheckBox.Text = "Funcionário Exercício"
        Me.funcionarioExercicioCheckBox.UseVisualStyleBackColor = True
        'geraZeradoCheckBox
        Me.geraZeradoCheckBox.AutoSize = True
        Me.geraZeradoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.geraZeradoCheckBox.Location = New System.Drawing.Point(8, 240)
        Me.geraZeradoCheckBox.Name = "geraZeradoCheckBox"
        Me.geraZeradoCheckBox.Size = New System.Drawing.Size(86, 17)
        Me.geraZeradoCheckBox.TabIndex = 13
        Me.geraZeradoCheckBox.Text = "Gera Zerado"
        Me.geraZeradoCheckBox.UseVisualStyleBackColor = True
        'afastadosCheckBox
        Me.afastadosCheckBox.AutoSize = True
        Me.afastadosCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.afastadosCheckBox.Location = New System.Drawing.Point(8, 217)
        Me.afastadosCheckBox.Name = "afastadosCheckBox"
        Me.afastadosCheckBox.Size = New System.Drawing.Size(75, 17)
        Me.afastadosCheckBox.TabIndex = 2
        Me.afastadosCheckBox.Text = "Afastados"
        Me.afastadosCheckBox.UseVisualStyleBackColor = True
        'naoSaltarPaginaFuncionarioCheckBox
        Me.naoSaltarPaginaFuncionarioCheckBox.AutoSize = True
        Me.naoSaltarPaginaFuncionarioCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.naoSaltarPaginaFuncionarioCheckBox.Location = New System.Drawing.Point(100, 240)
        Me.naoSaltarPaginaFuncionarioCheckBox.Name = "naoSaltarPaginaFuncionarioCheckBox"
        Me.naoSaltarPaginaFuncionarioCheckBox.Size = New System.Drawing.Size(187, 17)
        Me.naoSaltarPaginaFuncionarioCheckBox.TabIndex = 12
        Me.naoSaltarPaginaFuncionarioCheckBox.Text = "Não saltar página por Funcionário"
        Me.naoSaltarPaginaFuncionarioCheckBox.UseVisualStyleBackColor = True
        'todosItensCheckBox
        Me.todosItensCheckBox.AutoSize = True
        Me.todosItensCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.todosItensCheckBox.Location = New System.Drawing.Point(526, 323)
        Me.todosItensCheckBox.Name = "todosItensCheckBox"
        Me.todosItensCheckBox.Size = New System.Drawing.Size(97, 17)
        Me.todosItensCheckBox.TabIndex = 10
        Me.todosItensCheckBox.Text = "Todos os Itens"
        Me.todosItensCheckBox.UseVisualStyleBackColor = True
        Me.todosItensCheckBox.Visible = False
        'separarPorCodigoCheckBox
        Me.separarPorCodigoCheckBox.AutoSize = True
        Me.separarPorCodigoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.separarPorCodigoCheckBox.Location = New System.Drawing.Point(100, 217)
        Me.separarPorCodigoCheckBox.Name = "separarPorCodigoCheckBox"
        Me.separarPorCodigoCheckBox.Size = New System.Drawing.Size(119, 17)
        Me.separarPorCodigoCheckBox.TabIndex = 11
        Me.separarPorCodigoCheckBox.Text = "Separar por Código"
        Me.separarPorCodigoCheckBox.UseVisualStyleBackColor = True
        'detalharHoraCheckBox
        Me.detalharHoraCheckBox.AutoSize = True
        Me.detalharHoraCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.detalharHoraCheckBox.Location = New System.Drawing.Point(293, 217)
        Me.detalharHoraCheckBox.Name = "detalharHoraCheckBox"
        Me.detalharHoraCheckBox.Size = New System.Drawing.Size(93, 17)
        Me.detalharHoraCheckBox.TabIndex = 9
        Me.detalharHoraCheckBox.Text = "Detalhar Hora"
        Me.detalharHoraCheckBox.UseVisualStyleBackColor = True
        'basesCheckBox
        Me.basesCheckBox.AutoSize = True
        Me.basesCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.basesCheckBox.Location = New System.Drawing.Point(293, 240)
        Me.basesCheckBox.Name = "basesCheckBox"
        Me.basesCheckBox.Size = New System.Drawing.Size(54, 17)
        Me.basesCheckBox.TabIndex = 8
        Me.basesCheckBox.Text = "Bases"
        Me.basesCheckBox.UseVisualStyleBackColor = True
        'tipoVinculoGroupBox
        Me.tipoVinculoGroupBox.Controls.Add(Me.autonomoRadioButton)
        Me.tipoVinculoGroupBox.Controls.Add(Me.funcionarioRadioButton)
        Me.tipoVinculoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoVinculoGroupBox.Location = New System.Drawing.Point(111, 3)
        Me.tipoVinculoGroupBox.Name = "tipoVinculoGroupBox"
        Me.tipoVinculoGroupBox.Size = New System.Drawing.Size(141, 67)
        Me.tipoVinculoGroupBox.TabIndex = 5
        Me.tipoVinculoGroupBox.TabStop = False
        Me.tipoVinculoGroupBox.Text = "Tipo de Vínculo"
        'autonomoRadioButton
        Me.autonomoRadioButton.AutoSize = True
        Me.autonomoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.autonomoRadioButton.Location = New System.Drawing.Point(11, 41)
        Me.autonomoRadioButton.Name = "autonomoRadioButton"
        Me.autonomoRadioButton.Size = New System.Drawing.Size(74, 17)
        Me.autonomoRadioButton.TabIndex = 1
        Me.autonomoRadioButton.Text = "Autônomo"
        Me.autonomoRadioButton.UseVisualStyleBackColor = True
        'funcionarioRadioButton
        Me.funcionarioRadioButton.AutoSize = True
        Me.funcionarioRadioButton.Checked = True
        Me.funcionarioRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioRadioButton.Location = New System.Drawing.Point(11, 18)
        Me.funcionarioRadioButton.Name = "funcionarioRadioButton"
        Me.funcionarioRadioButton.Size = New System.Drawing.Size(80, 17)
        Me.funcionarioRadioButton.TabIndex = 0
        Me.funcionarioRadioButton.TabStop = True
        Me.funcionarioRadioButton.Text = "Funcionário"
        Me.funcionarioRadioButton.UseVisualStyleBackColor = True
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.tipoCalculoCheckedListBoxControl)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(258, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(244, 138)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tipo de Cálculo"
        'tipoCalculoCheckedListBoxControl
        Me.tipoCalculoCheckedListBoxControl.Appearance.BackColor = System.Drawing.Color.White
        Me.tipoCalculoCheckedListBoxControl.Appearance.ForeColor = System.Drawing.Color.Black
        Me.tipoCalculoCheckedListBoxControl.Appearance.Options.UseBackColor = True
        Me.tipoCalculoCheckedListBoxControl.Appearance.Options.UseForeColor = True
        Me.tipoCalculoCheckedListBoxControl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.tipoCalculoCheckedListBoxControl.CheckOnClick = True
        Me.tipoCalculoCheckedListBoxControl.Cursor = System.Windows.Forms.Cursors.Default
        Me.tipoCalculoCheckedListBoxControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tipoCalculoCheckedListBoxControl.Location = New System.Drawing.Point(3, 17)
        Me.tipoCalculoCheckedListBoxControl.Name = "tipoCalculoCheckedListBoxControl"
        Me.tipoCalculoCheckedListBoxControl.Size = New System.Drawing.Size(238, 118)
        Me.tipoCalculoCheckedListBoxControl.TabIndex = 0
        'motivoAfastGroupBox
        Me.motivoAfastGroupBox.Controls.Add(Me.Label7)
        Me.motivoAfastGroupBox.Controls.Add(Me.motivoAfastamentoTextBox)
        Me.motivoAfastGroupBox.Enabled = False
        Me.motivoAfastGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.motivoAfastGroupBox.Location = New System.Drawing.Point(8, 69)
        Me.motivoAfastGroupBox.Name = "motivoAfastGroupBox"
        Me.motivoAfastGroupBox.Size = New System.Drawing.Size(97, 72)
        Me.motivoAfastGroupBox.TabIndex = 6
        Me.motivoAfastGroupBox.TabStop = False
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Motivo Afast"
        'motivoAfastamentoTextBox
        Me.motivoAfastamentoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.motivoAfastamentoTextBox.Location = New System.Drawing.Point(11, 36)
        Me.motivoAfastamentoTextBox.MaxLength = 10
        Me.motivoAfastamentoTextBox.Name = "motivoAfastamentoTextBox"
        Me.motivoAfastamentoTextBox.Size = New System.Drawing.Size(65, 21)
        Me.motivoAfastamentoTextBox.TabIndex = 6
        'exercicioGroupBox
        Me.exercicioGroupBox.Controls.Add(Me.exercicioFinalComboBox)
        Me.exercicioGroupBox.Controls.Add(Me.exercicioInicialComboBox)
        Me.exercicioGroupBox.Controls.Add(Me.Label6)
        Me.exercicioGroupBox.Controls.Add(Me.Label3)
        Me.exercicioGroupBox.Controls.Add(Me.Label9)
        Me.exercicioGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exercicioGroupBox.Location = New System.Drawing.Point(111, 69)
        Me.exercicioGroupBox.Name = "exercicioGroupBox"
        Me.exercicioGroupBox.Size = New System.Drawing.Size(141, 72)
        Me.exercicioGroupBox.TabIndex = 5
        Me.exercicioGroupBox.TabStop = False
        Me.exercicioGroupBox.Text = "Exercício"
        'exercicioFinalComboBox
        Me.exercicioFinalComboBox.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.exercicioFinalComboBox.DropDownHeight = 90
        Me.exercicioFinalComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.exercicioFinalComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exercicioFinalComboBox.FormattingEnabled = True
        Me.exercicioFinalComboBox.IntegralHeight = False
        Me.exercicioFinalComboBox.Location = New System.Drawing.Point(83, 36)
        Me.exercicioFinalComboBox.Name = "exercicioFinalComboBox"
        Me.exercicioFinalComboBox.Size = New System.Drawing.Size(49, 21)
        Me.exercicioFinalComboBox.TabIndex = 3
        'exercicioInicialComboBox
        Me.exercicioInicialComboBox.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.exercicioInicialComboBox.DropDownHeight = 90
        Me.exercicioInicialComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.exercicioInicialComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exercicioInicialComboBox.FormattingEnabled = True
        Me.exercicioInicialComboBox.IntegralHeight = False
        Me.exercicioInicialComboBox.Location = New System.Drawing.Point(11, 36)
        Me.exercicioInicialComboBox.Name = "exercicioInicialComboBox"
        Me.exercicioInicialComboBox.Size = New System.Drawing.Size(49, 21)
        Me.exercicioInicialComboBox.TabIndex = 1
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Inicial"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(80, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Final"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(65, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "a"
        'vinculoGroupBox
        Me.vinculoGroupBox.Controls.Add(Me.vinculo5TextBox)
        Me.vinculoGroupBox.Controls.Add(Me.vinculo4TextBox)
        Me.vinculoGroupBox.Controls.Add(Me.vinculo3TextBox)
        Me.vinculoGroupBox.Controls.Add(Me.vinculo2TextBox)
        Me.vinculoGroupBox.Controls.Add(Me.vinculo1TextBox)
        Me.vinculoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculoGroupBox.Location = New System.Drawing.Point(8, 141)
        Me.vinculoGroupBox.Name = "vinculoGroupBox"
        Me.vinculoGroupBox.Size = New System.Drawing.Size(179, 68)
        Me.vinculoGroupBox.TabIndex = 1
        Me.vinculoGroupBox.TabStop = False
        Me.vinculoGroupBox.Text = "Vínculo"
        'vinculo5TextBox
        Me.vinculo5TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculo5TextBox.Location = New System.Drawing.Point(140, 24)
        Me.vinculo5TextBox.MaxLength = 10
        Me.vinculo5TextBox.Name = "vinculo5TextBox"
        Me.vinculo5TextBox.Size = New System.Drawing.Size(26, 21)
        Me.vinculo5TextBox.TabIndex = 6
        'vinculo4TextBox
        Me.vinculo4TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculo4TextBox.Location = New System.Drawing.Point(108, 24)
        Me.vinculo4TextBox.MaxLength = 10
        Me.vinculo4TextBox.Name = "vinculo4TextBox"
        Me.vinculo4TextBox.Size = New System.Drawing.Size(26, 21)
        Me.vinculo4TextBox.TabIndex = 5
        'vinculo3TextBox
        Me.vinculo3TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculo3TextBox.Location = New System.Drawing.Point(76, 24)
        Me.vinculo3TextBox.MaxLength = 10
        Me.vinculo3TextBox.Name = "vinculo3TextBox"
        Me.vinculo3TextBox.Size = New System.Drawing.Size(26, 21)
        Me.vinculo3TextBox.TabIndex = 4
        'vinculo1TextBox
        Me.vinculo1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculo1TextBox.Location = New System.Drawing.Point(12, 24)
        Me.vinculo1TextBox.MaxLength = 10
        Me.vinculo1TextBox.Name = "vinculo1TextBox"
        Me.vinculo1TextBox.Size = New System.Drawing.Size(26, 21)
        Me.vinculo1TextBox.TabIndex = 2
        'secaoGroupBox
        Me.secaoGroupBox.Controls.Add(Me.secaoInicialTextBox)
        Me.secaoGroupBox.Controls.Add(Me.Label4)
        Me.secaoGroupBox.Controls.Add(Me.Label5)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.secaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoInicialTextBox)
        Me.secaoGroupBox.Location = New System.Drawing.Point(8, 390)
        Me.secaoGroupBox.Name = "secaoGroupBox"
        Me.secaoGroupBox.Size = New System.Drawing.Size(494, 104)
        Me.secaoGroupBox.TabIndex = 7
        Me.secaoGroupBox.TabStop = False
        'secaoInicialTextBox
        Me.secaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoInicialTextBox.Location = New System.Drawing.Point(8, 31)
        Me.secaoInicialTextBox.MaxLength = 8
        Me.secaoInicialTextBox.Name = "secaoInicialTextBox"
        Me.secaoInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.secaoInicialTextBox.TabIndex = 1
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Seção Inicial (Centro de Custo)"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Seção Final (Centro de Custo)"
        'descricaoSecaoFinalTextBox
        Me.descricaoSecaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoFinalTextBox.Location = New System.Drawing.Point(72, 76)
        Me.descricaoSecaoFinalTextBox.MaxLength = 255
        Me.descricaoSecaoFinalTextBox.Name = "descricaoSecaoFinalTextBox"
        Me.descricaoSecaoFinalTextBox.ReadOnly = True
        Me.descricaoSecaoFinalTextBox.Size = New System.Drawing.Size(415, 21)
        Me.descricaoSecaoFinalTextBox.TabIndex = 5
        'secaoFinalTextBox
        Me.secaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoFinalTextBox.Location = New System.Drawing.Point(8, 76)
        Me.secaoFinalTextBox.MaxLength = 8
        Me.secaoFinalTextBox.Name = "secaoFinalTextBox"
        Me.secaoFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.secaoFinalTextBox.TabIndex = 4
        'descricaoSecaoInicialTextBox
        Me.descricaoSecaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoInicialTextBox.Location = New System.Drawing.Point(72, 31)
        Me.descricaoSecaoInicialTextBox.MaxLength = 255
        Me.descricaoSecaoInicialTextBox.Name = "descricaoSecaoInicialTextBox"
        Me.descricaoSecaoInicialTextBox.ReadOnly = True
        Me.descricaoSecaoInicialTextBox.Size = New System.Drawing.Size(415, 21)
        Me.descricaoSecaoInicialTextBox.TabIndex = 2
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.alfabeticaRadioButton)
        Me.GroupBox2.Controls.Add(Me.numericaRadioButton)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(97, 67)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ordem"
        'alfabeticaRadioButton
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(11, 41)
        Me.alfabeticaRadioButton.Name = "alfabeticaRadioButton"
        Me.alfabeticaRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.alfabeticaRadioButton.TabIndex = 1
        Me.alfabeticaRadioButton.Text = "Alfabética"
        Me.alfabeticaRadioButton.UseVisualStyleBackColor = True
        'numericaRadioButton
        Me.numericaRadioButton.AutoSize = True
        Me.numericaRadioButton.Checked = True
        Me.numericaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numericaRadioButton.Location = New System.Drawing.Point(11, 18)
        Me.numericaRadioButton.Name = "numericaRadioButton"
        Me.numericaRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.numericaRadioButton.TabIndex = 0
        Me.numericaRadioButton.TabStop = True
        Me.numericaRadioButton.Text = "Numérica"
        Me.numericaRadioButton.UseVisualStyleBackColor = True
        'outrasOpcoesGroupBox
        Me.outrasOpcoesGroupBox.Controls.Add(Me.DezCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.NovCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.OutCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.JanCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.SetCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.AgoCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.JulCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.JunCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.MaiCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.AbrCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.MarCheckBox)
        Me.outrasOpcoesGroupBox.Controls.Add(Me.FevCheckBox)
        Me.outrasOpcoesGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.outrasOpcoesGroupBox.Location = New System.Drawing.Point(193, 141)
        Me.outrasOpcoesGroupBox.Name = "outrasOpcoesGroupBox"
        Me.outrasOpcoesGroupBox.Size = New System.Drawing.Size(309, 70)
        Me.outrasOpcoesGroupBox.TabIndex = 3
        Me.outrasOpcoesGroupBox.TabStop = False
        Me.outrasOpcoesGroupBox.Text = "Outras Opções"
        'DezCheckBox
        Me.DezCheckBox.AutoSize = True
        Me.DezCheckBox.Checked = True
        Me.DezCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DezCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DezCheckBox.Location = New System.Drawing.Point(259, 44)
        Me.DezCheckBox.Name = "DezCheckBox"
        Me.DezCheckBox.Size = New System.Drawing.Size(44, 17)
        Me.DezCheckBox.TabIndex = 20
        Me.DezCheckBox.Text = "Dez"
        Me.DezCheckBox.UseVisualStyleBackColor = True
        'NovCheckBox
        Me.NovCheckBox.AutoSize = True
        Me.NovCheckBox.Checked = True
        Me.NovCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NovCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NovCheckBox.Location = New System.Drawing.Point(208, 44)
        Me.NovCheckBox.Name = "NovCheckBox"
        Me.NovCheckBox.Size = New System.Drawing.Size(45, 17)
        Me.NovCheckBox.TabIndex = 19
        Me.NovCheckBox.Text = "Nov"
        Me.NovCheckBox.UseVisualStyleBackColor = True
        'OutCheckBox
        Me.OutCheckBox.AutoSize = True
        Me.OutCheckBox.Checked = True
        Me.OutCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OutCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutCheckBox.Location = New System.Drawing.Point(159, 44)
        Me.OutCheckBox.Name = "OutCheckBox"
        Me.OutCheckBox.Size = New System.Drawing.Size(44, 17)
        Me.OutCheckBox.TabIndex = 18
        Me.OutCheckBox.Text = "Out"
        Me.OutCheckBox.UseVisualStyleBackColor = True
        'JanCheckBox
        Me.JanCheckBox.AutoSize = True
        Me.JanCheckBox.Checked = True
        Me.JanCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.JanCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JanCheckBox.Location = New System.Drawing.Point(10, 21)
        Me.JanCheckBox.Name = "JanCheckBox"
        Me.JanCheckBox.Size = New System.Drawing.Size(43, 17)
        Me.JanCheckBox.TabIndex = 9
        Me.JanCheckBox.Text = "Jan"
        Me.JanCheckBox.UseVisualStyleBackColor = True
        'SetCheckBox
        Me.SetCheckBox.AutoSize = True
        Me.SetCheckBox.Checked = True
        Me.SetCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SetCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetCheckBox.Location = New System.Drawing.Point(109, 44)
        Me.SetCheckBox.Name = "SetCheckBox"
        Me.SetCheckBox.Size = New System.Drawing.Size(42, 17)
        Me.SetCheckBox.TabIndex = 17
        Me.SetCheckBox.Text = "Set"
        Me.SetCheckBox.UseVisualStyleBackColor = True
        'AgoCheckBox
        Me.AgoCheckBox.AutoSize = True
        Me.AgoCheckBox.Checked = True
        Me.AgoCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AgoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgoCheckBox.Location = New System.Drawing.Point(59, 44)
        Me.AgoCheckBox.Name = "AgoCheckBox"
        Me.AgoCheckBox.Size = New System.Drawing.Size(45, 17)
        Me.AgoCheckBox.TabIndex = 16
        Me.AgoCheckBox.Text = "Ago"
        Me.AgoCheckBox.UseVisualStyleBackColor = True
        'JulCheckBox
        Me.JulCheckBox.AutoSize = True
        Me.JulCheckBox.Checked = True
        Me.JulCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.JulCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JulCheckBox.Location = New System.Drawing.Point(10, 44)
        Me.JulCheckBox.Name = "JulCheckBox"
        Me.JulCheckBox.Size = New System.Drawing.Size(39, 17)
        Me.JulCheckBox.TabIndex = 15
        Me.JulCheckBox.Text = "Jul"
        Me.JulCheckBox.UseVisualStyleBackColor = True
        'JunCheckBox
        Me.JunCheckBox.AutoSize = True
        Me.JunCheckBox.Checked = True
        Me.JunCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.JunCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JunCheckBox.Location = New System.Drawing.Point(259, 21)
        Me.JunCheckBox.Name = "JunCheckBox"
        Me.JunCheckBox.Size = New System.Drawing.Size(43, 17)
        Me.JunCheckBox.TabIndex = 14
        Me.JunCheckBox.Text = "Jun"
        Me.JunCheckBox.UseVisualStyleBackColor = True
        'MaiCheckBox
        Me.MaiCheckBox.AutoSize = True
        Me.MaiCheckBox.Checked = True
        Me.MaiCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MaiCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaiCheckBox.Location = New System.Drawing.Point(208, 21)
        Me.MaiCheckBox.Name = "MaiCheckBox"
        Me.MaiCheckBox.Size = New System.Drawing.Size(42, 17)
        Me.MaiCheckBox.TabIndex = 13
        Me.MaiCheckBox.Text = "Mai"
        Me.MaiCheckBox.UseVisualStyleBackColor = True
        'AbrCheckBox
        Me.AbrCheckBox.AutoSize = True
        Me.AbrCheckBox.Checked = True
        Me.AbrCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AbrCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbrCheckBox.Location = New System.Drawing.Point(159, 21)
        Me.AbrCheckBox.Name = "AbrCheckBox"
        Me.AbrCheckBox.Size = New System.Drawing.Size(43, 17)
        Me.AbrCheckBox.TabIndex = 12
        Me.AbrCheckBox.Text = "Abr"
        Me.AbrCheckBox.UseVisualStyleBackColor = True
        'MarCheckBox
        Me.MarCheckBox.AutoSize = True
        Me.MarCheckBox.Checked = True
        Me.MarCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MarCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarCheckBox.Location = New System.Drawing.Point(109, 21)
        Me.MarCheckBox.Name = "MarCheckBox"
        Me.MarCheckBox.Size = New System.Drawing.Size(44, 17)
        Me.MarCheckBox.TabIndex = 11
        Me.MarCheckBox.Text = "Mar"
        Me.MarCheckBox.UseVisualStyleBackColor = True
        'FevCheckBox
        Me.FevCheckBox.AutoSize = True
        Me.FevCheckBox.Checked = True
        Me.FevCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FevCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FevCheckBox.Location = New System.Drawing.Point(59, 21)
        Me.FevCheckBox.Name = "FevCheckBox"
        Me.FevCheckBox.Size = New System.Drawing.Size(44, 17)
        Me.FevCheckBox.TabIndex = 10
        Me.FevCheckBox.Text = "Fev"
        Me.FevCheckBox.UseVisualStyleBackColor = True
        'funcionarioGroupBox
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.label1)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.label2)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioFinalTextBox)
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(8, 283)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(494, 104)
        Me.funcionarioGroupBox.TabIndex = 8
        Me.funcionarioGroupBox.TabStop = False
        'funcionarioInicialTextBox
        Me.funcionarioInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioInicialTextBox.Location = New System.Drawing.Point(8, 31)
        Me.funcionarioInicialTextBox.MaxLength = 8
        Me.funcionarioInicialTextBox.Name = "funcionarioInicialTextBox"
        Me.funcionarioInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioInicialTextBox.TabIndex = 7
        'label1
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(5, 13)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(92, 13)
        Me.label1.TabIndex = 6
        Me.label1.Text = "Funcionário Inicial"
        'descricaoInicialTextBox
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(72, 31)
        Me.descricaoInicialTextBox.MaxLength = 255
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(415, 21)
        Me.descricaoInicialTextBox.TabIndex = 8
        'label2
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(5, 58)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(87, 13)
        Me.label2.TabIndex = 3
        Me.label2.Text = "Funcionário Final"
        'descricaoFinalTextBox
        Me.descricaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFinalTextBox.Location = New System.Drawing.Point(72, 76)
        Me.descricaoFinalTextBox.MaxLength = 255
        Me.descricaoFinalTextBox.Name = "descricaoFinalTextBox"
        Me.descricaoFinalTextBox.ReadOnly = True
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(415, 21)
        Me.descricaoFinalTextBox.TabIndex = 5
        'funcionarioFinalTextBox
        Me.funcionarioFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioFinalTextBox.Location = New System.Drawing.Point(8, 76)
        Me.funcionarioFinalTextBox.MaxLength = 8
        Me.funcionarioFinalTextBox.Name = "funcionarioFinalTextBox"
        Me.funcionarioFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioFinalTextBox.TabIndex = 4
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.toolStripSeparator1, Me.imprimirButton, Me.modelo2Button, Me.ToolStripButton2, Me.modelo1Button})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(536, 25)
        Me.botoesToolStrip.TabIndex = 4
        'selecaoButton
        Me.selecaoButton.Image = My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "&Seleção"
        'imprimirButton
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        'modelo2Button
        Me.modelo2Button.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.modelo2Button.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.modelo2Button.Image = My.Resources.Resources.ok
        Me.modelo2Button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.modelo2Button.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.modelo2Button.Name = "modelo2Button"
        Me.modelo2Button.Size = New System.Drawing.Size(70, 22)
        Me.modelo2Button.Text = "Modelo 2"
        Me.modelo2Button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.modelo2Button.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.modelo2Button.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        'ToolStripButton2
        Me.ToolStripButton2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(6, 25)
        'modelo1Button
        Me.modelo1Button.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.modelo1Button.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.modelo1Button.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.modelo1Button.Name = "modelo1Button"
        Me.modelo1Button.Size = New System.Drawing.Size(54, 22)
        Me.modelo1Button.Text = "Modelo 1"
        Me.modelo1Button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.modelo1Button.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        'pagamentosRetroativoCheckBox
        Me.pagamentosRetroativoCheckBox.AutoSize = True
        Me.pagamentosRetroativoCheckBox.Enabled = False
        Me.pagamentosRetroativoCheckBox.Location = New System.Drawing.Point(8, 263)
        Me.pagamentosRetroativoCheckBox.Name = "pagamentosRetroativoCheckBox"
        Me.pagamentosRetroativoCheckBox.Size = New System.Drawing.Size(144, 17)
        Me.pagamentosRetroativoCheckBox.TabIndex = 61
        Me.pagamentosRetroativoCheckBox.Text = "Pagamentos Retroativos"
        Me.pagamentosRetroativoCheckBox.UseVisualStyleBackColor = True
        'FichaFinanceiraForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 654)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FichaFinanceiraForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ficha Financeira  [FichaFinanceiraForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.funcaoGroupBox.ResumeLayout(False)
        Me.funcaoGroupBox.PerformLayout()
        Me.funcionarioExercicioGroupBox.ResumeLayout(False)
        Me.tipoVinculoGroupBox.ResumeLayout(False)
        Me.tipoVinculoGroupBox.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.tipoCalculoCheckedListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.motivoAfastGroupBox.ResumeLayout(False)
        Me.motivoAfastGroupBox.PerformLayout()
        Me.exercicioGroupBox.ResumeLayout(False)
        Me.exercicioGroupBox.PerformLayout()
        Me.vinculoGroupBox.ResumeLayout(False)
        Me.vinculoGroupBox.PerformLayout()
        Me.secaoGroupBox.ResumeLayout(False)
        Me.secaoGroupBox.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.outrasOpcoesGroupBox.ResumeLayout(False)
        Me.outrasOpcoesGroupBox.PerformLayout()
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SiopeRelatoriosForm
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents todosRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents ativosRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents atividadeGroupBox As System.Windows.Forms.GroupBox
    Public WithEvents VinculoTextBox As System.Windows.Forms.TextBox
    Public WithEvents vinculoGroupBox As System.Windows.Forms.GroupBox
    Public WithEvents CategoriaTextBox As System.Windows.Forms.TextBox
    Public WithEvents categoriaGroupBox As System.Windows.Forms.GroupBox
    Public WithEvents dataFinalDemissaoTextBox As System.Windows.Forms.TextBox
    Public WithEvents dataInicialDemissaoTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents demissaoGroupBox As System.Windows.Forms.GroupBox
    Public WithEvents codigoRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents nomeRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents secaoRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents desFuncaoRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents funcaoRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents salarioRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents ordemCPFRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents ordemGroupBox As System.Windows.Forms.GroupBox
    Public WithEvents dataFinalAdmissaoTextBox As System.Windows.Forms.TextBox
    Public WithEvents dataInicialAdmissaoTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents admissaoGroupBox As System.Windows.Forms.GroupBox
    Public WithEvents siope1RadioButton As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SiopeRelatoriosForm))
        Me.atividadeGroupBox = New System.Windows.Forms.GroupBox()
        Me.todosRadioButton = New System.Windows.Forms.RadioButton()
        Me.ativosRadioButton = New System.Windows.Forms.RadioButton()
        Me.vinculoGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.VinculoTextBox = New System.Windows.Forms.TextBox()
        Me.categoriaGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CategoriaTextBox = New System.Windows.Forms.TextBox()
        Me.demissaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.dataFinalDemissaoTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicialDemissaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.admissaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.dataFinalAdmissaoTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicialAdmissaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.siope1RadioButton = New System.Windows.Forms.RadioButton()
        Me.ordemGroupBox = New System.Windows.Forms.GroupBox()
        Me.codigoRadioButton = New System.Windows.Forms.RadioButton()
        Me.nomeRadioButton = New System.Windows.Forms.RadioButton()
        Me.secaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.desFuncaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.funcaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.salarioRadioButton = New System.Windows.Forms.RadioButton()
        Me.ordemCPFRadioButton = New System.Windows.Forms.RadioButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.siope2RadioButton = New System.Windows.Forms.RadioButton()
        Me.periodoGroupBox = New System.Windows.Forms.GroupBox()
        Me.periodoFinalComboBox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.periodoInicialComboBox = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.descricaoFuncaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFuncaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.secaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.secaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.descricaoSecaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.secaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.mesAniversarianteGroupBox = New System.Windows.Forms.GroupBox()
        Me.anualCheckBox = New System.Windows.Forms.CheckBox()
        Me.mesAniversarianteComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tipoCalculoCheckedListBoxControl = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.atividadeGroupBox.SuspendLayout()
        Me.vinculoGroupBox.SuspendLayout()
        Me.categoriaGroupBox.SuspendLayout()
        Me.demissaoGroupBox.SuspendLayout()
        Me.admissaoGroupBox.SuspendLayout()
        Me.ordemGroupBox.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.periodoGroupBox.SuspendLayout()
        Me.especialidadeGroupBox.SuspendLayout()
        Me.funcaoGroupBox.SuspendLayout()
        Me.secaoGroupBox.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.mesAniversarianteGroupBox.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.tipoCalculoCheckedListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'atividadeGroupBox
        '
        Me.atividadeGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.atividadeGroupBox.Controls.Add(Me.todosRadioButton)
        Me.atividadeGroupBox.Controls.Add(Me.ativosRadioButton)
        Me.atividadeGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.atividadeGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.atividadeGroupBox.Location = New System.Drawing.Point(428, 5)
        Me.atividadeGroupBox.Name = "atividadeGroupBox"
        Me.atividadeGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.atividadeGroupBox.Size = New System.Drawing.Size(171, 70)
        Me.atividadeGroupBox.TabIndex = 64
        Me.atividadeGroupBox.TabStop = False
        Me.atividadeGroupBox.Text = "Funcionário(s)"
        '
        'todosRadioButton
        '
        Me.todosRadioButton.AutoSize = True
        Me.todosRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.todosRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.todosRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.todosRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.todosRadioButton.Location = New System.Drawing.Point(9, 20)
        Me.todosRadioButton.Name = "todosRadioButton"
        Me.todosRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.todosRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.todosRadioButton.TabIndex = 66
        Me.todosRadioButton.TabStop = True
        Me.todosRadioButton.Text = "Todos"
        Me.todosRadioButton.UseVisualStyleBackColor = False
        '
        'ativosRadioButton
        '
        Me.ativosRadioButton.AutoSize = True
        Me.ativosRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.ativosRadioButton.Checked = True
        Me.ativosRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ativosRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ativosRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ativosRadioButton.Location = New System.Drawing.Point(9, 43)
        Me.ativosRadioButton.Name = "ativosRadioButton"
        Me.ativosRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ativosRadioButton.Size = New System.Drawing.Size(143, 17)
        Me.ativosRadioButton.TabIndex = 65
        Me.ativosRadioButton.TabStop = True
        Me.ativosRadioButton.Text = "Não relacionar Demitidos"
        Me.ativosRadioButton.UseVisualStyleBackColor = False
        '
        'vinculoGroupBox
        '
        Me.vinculoGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.vinculoGroupBox.Controls.Add(Me.Label19)
        Me.vinculoGroupBox.Controls.Add(Me.VinculoTextBox)
        Me.vinculoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculoGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.vinculoGroupBox.Location = New System.Drawing.Point(775, 75)
        Me.vinculoGroupBox.Name = "vinculoGroupBox"
        Me.vinculoGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.vinculoGroupBox.Size = New System.Drawing.Size(67, 66)
        Me.vinculoGroupBox.TabIndex = 62
        Me.vinculoGroupBox.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(9, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Vinculo"
        '
        'VinculoTextBox
        '
        Me.VinculoTextBox.AcceptsReturn = True
        Me.VinculoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.VinculoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.VinculoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VinculoTextBox.ForeColor = System.Drawing.Color.Black
        Me.VinculoTextBox.Location = New System.Drawing.Point(12, 37)
        Me.VinculoTextBox.MaxLength = 10
        Me.VinculoTextBox.Name = "VinculoTextBox"
        Me.VinculoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VinculoTextBox.Size = New System.Drawing.Size(48, 21)
        Me.VinculoTextBox.TabIndex = 63
        Me.VinculoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'categoriaGroupBox
        '
        Me.categoriaGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.categoriaGroupBox.Controls.Add(Me.Label18)
        Me.categoriaGroupBox.Controls.Add(Me.CategoriaTextBox)
        Me.categoriaGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.categoriaGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.categoriaGroupBox.Location = New System.Drawing.Point(775, 5)
        Me.categoriaGroupBox.Name = "categoriaGroupBox"
        Me.categoriaGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.categoriaGroupBox.Size = New System.Drawing.Size(67, 70)
        Me.categoriaGroupBox.TabIndex = 60
        Me.categoriaGroupBox.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(6, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(54, 13)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "Categoria"
        '
        'CategoriaTextBox
        '
        Me.CategoriaTextBox.AcceptsReturn = True
        Me.CategoriaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CategoriaTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CategoriaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoriaTextBox.ForeColor = System.Drawing.Color.Black
        Me.CategoriaTextBox.Location = New System.Drawing.Point(9, 37)
        Me.CategoriaTextBox.MaxLength = 10
        Me.CategoriaTextBox.Name = "CategoriaTextBox"
        Me.CategoriaTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CategoriaTextBox.Size = New System.Drawing.Size(51, 21)
        Me.CategoriaTextBox.TabIndex = 61
        Me.CategoriaTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'demissaoGroupBox
        '
        Me.demissaoGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.demissaoGroupBox.Controls.Add(Me.dataFinalDemissaoTextBox)
        Me.demissaoGroupBox.Controls.Add(Me.dataInicialDemissaoTextBox)
        Me.demissaoGroupBox.Controls.Add(Me.Label4)
        Me.demissaoGroupBox.Controls.Add(Me.Label5)
        Me.demissaoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.demissaoGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.demissaoGroupBox.Location = New System.Drawing.Point(605, 75)
        Me.demissaoGroupBox.Name = "demissaoGroupBox"
        Me.demissaoGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.demissaoGroupBox.Size = New System.Drawing.Size(164, 66)
        Me.demissaoGroupBox.TabIndex = 55
        Me.demissaoGroupBox.TabStop = False
        Me.demissaoGroupBox.Text = "Demissão"
        '
        'dataFinalDemissaoTextBox
        '
        Me.dataFinalDemissaoTextBox.AcceptsReturn = True
        Me.dataFinalDemissaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataFinalDemissaoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataFinalDemissaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFinalDemissaoTextBox.ForeColor = System.Drawing.Color.Black
        Me.dataFinalDemissaoTextBox.Location = New System.Drawing.Point(87, 37)
        Me.dataFinalDemissaoTextBox.MaxLength = 10
        Me.dataFinalDemissaoTextBox.Name = "dataFinalDemissaoTextBox"
        Me.dataFinalDemissaoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataFinalDemissaoTextBox.Size = New System.Drawing.Size(69, 21)
        Me.dataFinalDemissaoTextBox.TabIndex = 57
        Me.dataFinalDemissaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataInicialDemissaoTextBox
        '
        Me.dataInicialDemissaoTextBox.AcceptsReturn = True
        Me.dataInicialDemissaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataInicialDemissaoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataInicialDemissaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicialDemissaoTextBox.ForeColor = System.Drawing.Color.Black
        Me.dataInicialDemissaoTextBox.Location = New System.Drawing.Point(12, 37)
        Me.dataInicialDemissaoTextBox.MaxLength = 10
        Me.dataInicialDemissaoTextBox.Name = "dataInicialDemissaoTextBox"
        Me.dataInicialDemissaoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataInicialDemissaoTextBox.Size = New System.Drawing.Size(69, 21)
        Me.dataInicialDemissaoTextBox.TabIndex = 56
        Me.dataInicialDemissaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(9, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "Data Inicial"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(84, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Data Final"
        '
        'admissaoGroupBox
        '
        Me.admissaoGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.admissaoGroupBox.Controls.Add(Me.dataFinalAdmissaoTextBox)
        Me.admissaoGroupBox.Controls.Add(Me.dataInicialAdmissaoTextBox)
        Me.admissaoGroupBox.Controls.Add(Me.Label9)
        Me.admissaoGroupBox.Controls.Add(Me.Label8)
        Me.admissaoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.admissaoGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.admissaoGroupBox.Location = New System.Drawing.Point(605, 5)
        Me.admissaoGroupBox.Name = "admissaoGroupBox"
        Me.admissaoGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.admissaoGroupBox.Size = New System.Drawing.Size(164, 70)
        Me.admissaoGroupBox.TabIndex = 26
        Me.admissaoGroupBox.TabStop = False
        Me.admissaoGroupBox.Text = "Admissão"
        '
        'dataFinalAdmissaoTextBox
        '
        Me.dataFinalAdmissaoTextBox.AcceptsReturn = True
        Me.dataFinalAdmissaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataFinalAdmissaoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataFinalAdmissaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFinalAdmissaoTextBox.ForeColor = System.Drawing.Color.Black
        Me.dataFinalAdmissaoTextBox.Location = New System.Drawing.Point(87, 37)
        Me.dataFinalAdmissaoTextBox.MaxLength = 10
        Me.dataFinalAdmissaoTextBox.Name = "dataFinalAdmissaoTextBox"
        Me.dataFinalAdmissaoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataFinalAdmissaoTextBox.Size = New System.Drawing.Size(69, 21)
        Me.dataFinalAdmissaoTextBox.TabIndex = 28
        Me.dataFinalAdmissaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataInicialAdmissaoTextBox
        '
        Me.dataInicialAdmissaoTextBox.AcceptsReturn = True
        Me.dataInicialAdmissaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataInicialAdmissaoTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataInicialAdmissaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataInicialAdmissaoTextBox.ForeColor = System.Drawing.Color.Black
        Me.dataInicialAdmissaoTextBox.Location = New System.Drawing.Point(12, 37)
        Me.dataInicialAdmissaoTextBox.MaxLength = 10
        Me.dataInicialAdmissaoTextBox.Name = "dataInicialAdmissaoTextBox"
        Me.dataInicialAdmissaoTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataInicialAdmissaoTextBox.Size = New System.Drawing.Size(69, 21)
        Me.dataInicialAdmissaoTextBox.TabIndex = 27
        Me.dataInicialAdmissaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(9, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Data Inicial"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(84, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Data Final"
        '
        'siope1RadioButton
        '
        Me.siope1RadioButton.AutoSize = True
        Me.siope1RadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.siope1RadioButton.Checked = True
        Me.siope1RadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.siope1RadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.siope1RadioButton.Location = New System.Drawing.Point(158, 147)
        Me.siope1RadioButton.Name = "siope1RadioButton"
        Me.siope1RadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.siope1RadioButton.Size = New System.Drawing.Size(371, 17)
        Me.siope1RadioButton.TabIndex = 15
        Me.siope1RadioButton.TabStop = True
        Me.siope1RadioButton.Text = "Cpf, função, seção, local de trabalho, carga horária, salario base, bruto"
        Me.siope1RadioButton.UseVisualStyleBackColor = False
        '
        'ordemGroupBox
        '
        Me.ordemGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.ordemGroupBox.Controls.Add(Me.codigoRadioButton)
        Me.ordemGroupBox.Controls.Add(Me.nomeRadioButton)
        Me.ordemGroupBox.Controls.Add(Me.secaoRadioButton)
        Me.ordemGroupBox.Controls.Add(Me.desFuncaoRadioButton)
        Me.ordemGroupBox.Controls.Add(Me.funcaoRadioButton)
        Me.ordemGroupBox.Controls.Add(Me.salarioRadioButton)
        Me.ordemGroupBox.Controls.Add(Me.ordemCPFRadioButton)
        Me.ordemGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ordemGroupBox.ForeColor = System.Drawing.Color.Black
        Me.ordemGroupBox.Location = New System.Drawing.Point(8, 5)
        Me.ordemGroupBox.Name = "ordemGroupBox"
        Me.ordemGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ordemGroupBox.Size = New System.Drawing.Size(141, 189)
        Me.ordemGroupBox.TabIndex = 47
        Me.ordemGroupBox.TabStop = False
        Me.ordemGroupBox.Text = "Ordem"
        '
        'codigoRadioButton
        '
        Me.codigoRadioButton.AutoSize = True
        Me.codigoRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.codigoRadioButton.Checked = True
        Me.codigoRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.codigoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.codigoRadioButton.Location = New System.Drawing.Point(9, 20)
        Me.codigoRadioButton.Name = "codigoRadioButton"
        Me.codigoRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.codigoRadioButton.Size = New System.Drawing.Size(58, 17)
        Me.codigoRadioButton.TabIndex = 54
        Me.codigoRadioButton.TabStop = True
        Me.codigoRadioButton.Text = "Código"
        Me.codigoRadioButton.UseVisualStyleBackColor = False
        '
        'nomeRadioButton
        '
        Me.nomeRadioButton.AutoSize = True
        Me.nomeRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.nomeRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.nomeRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nomeRadioButton.Location = New System.Drawing.Point(9, 43)
        Me.nomeRadioButton.Name = "nomeRadioButton"
        Me.nomeRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nomeRadioButton.Size = New System.Drawing.Size(52, 17)
        Me.nomeRadioButton.TabIndex = 53
        Me.nomeRadioButton.TabStop = True
        Me.nomeRadioButton.Text = "Nome"
        Me.nomeRadioButton.UseVisualStyleBackColor = False
        '
        'secaoRadioButton
        '
        Me.secaoRadioButton.AutoSize = True
        Me.secaoRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.secaoRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.secaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.secaoRadioButton.Location = New System.Drawing.Point(9, 66)
        Me.secaoRadioButton.Name = "secaoRadioButton"
        Me.secaoRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.secaoRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.secaoRadioButton.TabIndex = 52
        Me.secaoRadioButton.TabStop = True
        Me.secaoRadioButton.Text = "Seção"
        Me.secaoRadioButton.UseVisualStyleBackColor = False
        '
        'desFuncaoRadioButton
        '
        Me.desFuncaoRadioButton.AutoSize = True
        Me.desFuncaoRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.desFuncaoRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.desFuncaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desFuncaoRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.desFuncaoRadioButton.Location = New System.Drawing.Point(9, 112)
        Me.desFuncaoRadioButton.Name = "desFuncaoRadioButton"
        Me.desFuncaoRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.desFuncaoRadioButton.Size = New System.Drawing.Size(124, 17)
        Me.desFuncaoRadioButton.TabIndex = 51
        Me.desFuncaoRadioButton.TabStop = True
        Me.desFuncaoRadioButton.Text = "Descrição da Função"
        Me.desFuncaoRadioButton.UseVisualStyleBackColor = False
        '
        'funcaoRadioButton
        '
        Me.funcaoRadioButton.AutoSize = True
        Me.funcaoRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.funcaoRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.funcaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.funcaoRadioButton.Location = New System.Drawing.Point(9, 89)
        Me.funcaoRadioButton.Name = "funcaoRadioButton"
        Me.funcaoRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.funcaoRadioButton.Size = New System.Drawing.Size(111, 17)
        Me.funcaoRadioButton.TabIndex = 50
        Me.funcaoRadioButton.TabStop = True
        Me.funcaoRadioButton.Text = "Código da Função"
        Me.funcaoRadioButton.UseVisualStyleBackColor = False
        '
        'salarioRadioButton
        '
        Me.salarioRadioButton.AutoSize = True
        Me.salarioRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.salarioRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.salarioRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.salarioRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.salarioRadioButton.Location = New System.Drawing.Point(9, 135)
        Me.salarioRadioButton.Name = "salarioRadioButton"
        Me.salarioRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.salarioRadioButton.Size = New System.Drawing.Size(99, 17)
        Me.salarioRadioButton.TabIndex = 49
        Me.salarioRadioButton.TabStop = True
        Me.salarioRadioButton.Text = "Valor do Salário"
        Me.salarioRadioButton.UseVisualStyleBackColor = False
        '
        'ordemCPFRadioButton
        '
        Me.ordemCPFRadioButton.AutoSize = True
        Me.ordemCPFRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.ordemCPFRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ordemCPFRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ordemCPFRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ordemCPFRadioButton.Location = New System.Drawing.Point(9, 158)
        Me.ordemCPFRadioButton.Name = "ordemCPFRadioButton"
        Me.ordemCPFRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ordemCPFRadioButton.Size = New System.Drawing.Size(44, 17)
        Me.ordemCPFRadioButton.TabIndex = 48
        Me.ordemCPFRadioButton.TabStop = True
        Me.ordemCPFRadioButton.Text = "CPF"
        Me.ordemCPFRadioButton.UseVisualStyleBackColor = False
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.siope2RadioButton)
        Me.principalPanel.Controls.Add(Me.periodoGroupBox)
        Me.principalPanel.Controls.Add(Me.especialidadeGroupBox)
        Me.principalPanel.Controls.Add(Me.funcaoGroupBox)
        Me.principalPanel.Controls.Add(Me.secaoGroupBox)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Controls.Add(Me.mesAniversarianteGroupBox)
        Me.principalPanel.Controls.Add(Me.atividadeGroupBox)
        Me.principalPanel.Controls.Add(Me.vinculoGroupBox)
        Me.principalPanel.Controls.Add(Me.categoriaGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox5)
        Me.principalPanel.Controls.Add(Me.demissaoGroupBox)
        Me.principalPanel.Controls.Add(Me.ordemGroupBox)
        Me.principalPanel.Controls.Add(Me.siope1RadioButton)
        Me.principalPanel.Controls.Add(Me.admissaoGroupBox)
        Me.principalPanel.Location = New System.Drawing.Point(12, 30)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(877, 407)
        Me.principalPanel.TabIndex = 11
        '
        'siope2RadioButton
        '
        Me.siope2RadioButton.AutoSize = True
        Me.siope2RadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.siope2RadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.siope2RadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.siope2RadioButton.Location = New System.Drawing.Point(158, 170)
        Me.siope2RadioButton.Name = "siope2RadioButton"
        Me.siope2RadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.siope2RadioButton.Size = New System.Drawing.Size(529, 17)
        Me.siope2RadioButton.TabIndex = 70
        Me.siope2RadioButton.Text = "Cpf, função, seção, local de trabalho, carga horária, salario base, bruto, grau d" & _
    "e instrução, escolaridade"
        Me.siope2RadioButton.UseVisualStyleBackColor = False
        '
        'periodoGroupBox
        '
        Me.periodoGroupBox.Controls.Add(Me.periodoFinalComboBox)
        Me.periodoGroupBox.Controls.Add(Me.Label3)
        Me.periodoGroupBox.Controls.Add(Me.periodoInicialComboBox)
        Me.periodoGroupBox.Controls.Add(Me.Label17)
        Me.periodoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoGroupBox.Location = New System.Drawing.Point(428, 75)
        Me.periodoGroupBox.Name = "periodoGroupBox"
        Me.periodoGroupBox.Size = New System.Drawing.Size(171, 66)
        Me.periodoGroupBox.TabIndex = 38
        Me.periodoGroupBox.TabStop = False
        Me.periodoGroupBox.Text = "Período"
        '
        'periodoFinalComboBox
        '
        Me.periodoFinalComboBox.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.periodoFinalComboBox.DropDownHeight = 90
        Me.periodoFinalComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.periodoFinalComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoFinalComboBox.FormattingEnabled = True
        Me.periodoFinalComboBox.IntegralHeight = False
        Me.periodoFinalComboBox.Location = New System.Drawing.Point(90, 37)
        Me.periodoFinalComboBox.Name = "periodoFinalComboBox"
        Me.periodoFinalComboBox.Size = New System.Drawing.Size(73, 21)
        Me.periodoFinalComboBox.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(88, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Final"
        '
        'periodoInicialComboBox
        '
        Me.periodoInicialComboBox.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.periodoInicialComboBox.DropDownHeight = 90
        Me.periodoInicialComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.periodoInicialComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoInicialComboBox.FormattingEnabled = True
        Me.periodoInicialComboBox.IntegralHeight = False
        Me.periodoInicialComboBox.Location = New System.Drawing.Point(11, 37)
        Me.periodoInicialComboBox.Name = "periodoInicialComboBox"
        Me.periodoInicialComboBox.Size = New System.Drawing.Size(73, 21)
        Me.periodoInicialComboBox.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Inicial"
        '
        'especialidadeGroupBox
        '
        Me.especialidadeGroupBox.Controls.Add(Me.especialidadeInicialTextBox)
        Me.especialidadeGroupBox.Controls.Add(Me.Label6)
        Me.especialidadeGroupBox.Controls.Add(Me.Label7)
        Me.especialidadeGroupBox.Controls.Add(Me.descricaoEspecialidadeFinalTextBox)
        Me.especialidadeGroupBox.Controls.Add(Me.especialidadeFinalTextBox)
        Me.especialidadeGroupBox.Controls.Add(Me.descricaoEspecialidadeInicialTextBox)
        Me.especialidadeGroupBox.Location = New System.Drawing.Point(442, 296)
        Me.especialidadeGroupBox.Name = "especialidadeGroupBox"
        Me.especialidadeGroupBox.Size = New System.Drawing.Size(425, 102)
        Me.especialidadeGroupBox.TabIndex = 67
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
        Me.descricaoEspecialidadeFinalTextBox.Size = New System.Drawing.Size(345, 21)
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
        Me.descricaoEspecialidadeInicialTextBox.Size = New System.Drawing.Size(345, 21)
        Me.descricaoEspecialidadeInicialTextBox.TabIndex = 2
        '
        'funcaoGroupBox
        '
        Me.funcaoGroupBox.Controls.Add(Me.funcaoInicialTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.Label10)
        Me.funcaoGroupBox.Controls.Add(Me.Label1)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoFuncaoFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.funcaoFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoFuncaoInicialTextBox)
        Me.funcaoGroupBox.Location = New System.Drawing.Point(8, 296)
        Me.funcaoGroupBox.Name = "funcaoGroupBox"
        Me.funcaoGroupBox.Size = New System.Drawing.Size(428, 102)
        Me.funcaoGroupBox.TabIndex = 69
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Função Final"
        '
        'descricaoFuncaoFinalTextBox
        '
        Me.descricaoFuncaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoFinalTextBox.Location = New System.Drawing.Point(72, 74)
        Me.descricaoFuncaoFinalTextBox.MaxLength = 255
        Me.descricaoFuncaoFinalTextBox.Name = "descricaoFuncaoFinalTextBox"
        Me.descricaoFuncaoFinalTextBox.ReadOnly = True
        Me.descricaoFuncaoFinalTextBox.Size = New System.Drawing.Size(346, 21)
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
        Me.descricaoFuncaoInicialTextBox.Size = New System.Drawing.Size(346, 21)
        Me.descricaoFuncaoInicialTextBox.TabIndex = 2
        '
        'secaoGroupBox
        '
        Me.secaoGroupBox.Controls.Add(Me.secaoInicialTextBox)
        Me.secaoGroupBox.Controls.Add(Me.Label2)
        Me.secaoGroupBox.Controls.Add(Me.Label14)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.secaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoInicialTextBox)
        Me.secaoGroupBox.Location = New System.Drawing.Point(442, 194)
        Me.secaoGroupBox.Name = "secaoGroupBox"
        Me.secaoGroupBox.Size = New System.Drawing.Size(425, 102)
        Me.secaoGroupBox.TabIndex = 66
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Seção Inicial (Centro de Custo)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(5, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(151, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Seção Final (Centro de Custo)"
        '
        'descricaoSecaoFinalTextBox
        '
        Me.descricaoSecaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoFinalTextBox.Location = New System.Drawing.Point(72, 75)
        Me.descricaoSecaoFinalTextBox.MaxLength = 255
        Me.descricaoSecaoFinalTextBox.Name = "descricaoSecaoFinalTextBox"
        Me.descricaoSecaoFinalTextBox.ReadOnly = True
        Me.descricaoSecaoFinalTextBox.Size = New System.Drawing.Size(345, 21)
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
        Me.descricaoSecaoInicialTextBox.Size = New System.Drawing.Size(345, 21)
        Me.descricaoSecaoInicialTextBox.TabIndex = 2
        '
        'funcionarioGroupBox
        '
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.Label15)
        Me.funcionarioGroupBox.Controls.Add(Me.Label16)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoInicialTextBox)
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(8, 194)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(428, 102)
        Me.funcionarioGroupBox.TabIndex = 68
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
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Funcionário Inicial"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(5, 57)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Funcionário Final"
        '
        'descricaoFinalTextBox
        '
        Me.descricaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFinalTextBox.Location = New System.Drawing.Point(72, 75)
        Me.descricaoFinalTextBox.MaxLength = 255
        Me.descricaoFinalTextBox.Name = "descricaoFinalTextBox"
        Me.descricaoFinalTextBox.ReadOnly = True
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(346, 21)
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
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(346, 21)
        Me.descricaoInicialTextBox.TabIndex = 2
        '
        'mesAniversarianteGroupBox
        '
        Me.mesAniversarianteGroupBox.Controls.Add(Me.anualCheckBox)
        Me.mesAniversarianteGroupBox.Controls.Add(Me.mesAniversarianteComboBox)
        Me.mesAniversarianteGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesAniversarianteGroupBox.Location = New System.Drawing.Point(696, 146)
        Me.mesAniversarianteGroupBox.Name = "mesAniversarianteGroupBox"
        Me.mesAniversarianteGroupBox.Size = New System.Drawing.Size(171, 48)
        Me.mesAniversarianteGroupBox.TabIndex = 65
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
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.tipoCalculoCheckedListBoxControl)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(155, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(267, 136)
        Me.GroupBox5.TabIndex = 48
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tipo de Cálculo"
        '
        'tipoCalculoCheckedListBoxControl
        '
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
        Me.tipoCalculoCheckedListBoxControl.Size = New System.Drawing.Size(261, 116)
        Me.tipoCalculoCheckedListBoxControl.TabIndex = 0
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.imprimirButton, Me.selecaoButton, Me.toolStripSeparator1})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.botoesToolStrip.Size = New System.Drawing.Size(901, 25)
        Me.botoesToolStrip.TabIndex = 12
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'selecaoButton
        '
        Me.selecaoButton.Image = My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "&Seleção"
        Me.selecaoButton.Visible = False
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'SiopeRelatoriosForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(901, 449)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(8, 30)
        Me.MaximizeBox = False
        Me.Name = "SiopeRelatoriosForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SIOPE - Relatórios [SiopeRelatoriosForm]"
        Me.atividadeGroupBox.ResumeLayout(False)
        Me.atividadeGroupBox.PerformLayout()
        Me.vinculoGroupBox.ResumeLayout(False)
        Me.vinculoGroupBox.PerformLayout()
        Me.categoriaGroupBox.ResumeLayout(False)
        Me.categoriaGroupBox.PerformLayout()
        Me.demissaoGroupBox.ResumeLayout(False)
        Me.demissaoGroupBox.PerformLayout()
        Me.admissaoGroupBox.ResumeLayout(False)
        Me.admissaoGroupBox.PerformLayout()
        Me.ordemGroupBox.ResumeLayout(False)
        Me.ordemGroupBox.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.periodoGroupBox.ResumeLayout(False)
        Me.periodoGroupBox.PerformLayout()
        Me.especialidadeGroupBox.ResumeLayout(False)
        Me.especialidadeGroupBox.PerformLayout()
        Me.funcaoGroupBox.ResumeLayout(False)
        Me.funcaoGroupBox.PerformLayout()
        Me.secaoGroupBox.ResumeLayout(False)
        Me.secaoGroupBox.PerformLayout()
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.mesAniversarianteGroupBox.ResumeLayout(False)
        Me.mesAniversarianteGroupBox.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.tipoCalculoCheckedListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents tipoCalculoCheckedListBoxControl As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents mesAniversarianteGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents anualCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents mesAniversarianteComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents periodoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents periodoFinalComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents periodoInicialComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents especialidadeGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents especialidadeInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents descricaoEspecialidadeFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents especialidadeFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoEspecialidadeInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents funcaoGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents funcaoInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents descricaoFuncaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcaoFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoFuncaoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents secaoGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents secaoInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents descricaoSecaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents secaoFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoSecaoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents funcionarioGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents funcionarioInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents descricaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcionarioFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoInicialTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Private WithEvents selecaoButton As System.Windows.Forms.ToolStripButton
    Public WithEvents siope2RadioButton As System.Windows.Forms.RadioButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResumoDepartamentoForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ResumoDepartamentoForm))
        Me.comparativoMesesCheckBox = New System.Windows.Forms.CheckBox()
        Me.resumidosCheckBox = New System.Windows.Forms.CheckBox()
        Me.tipoCalculoGroupBox = New System.Windows.Forms.GroupBox()
        Me.tipoCalculoCheckedListBoxControl = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.funcaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.descricaoFuncaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFuncaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.admitidosMesCheckBox = New System.Windows.Forms.CheckBox()
        Me.vinculoGroupBox = New System.Windows.Forms.GroupBox()
        Me.vinculoTextBox = New System.Windows.Forms.TextBox()
        Me.secaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.secaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.descricaoSecaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.secaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoSecaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.secaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.geralRadioButton = New System.Windows.Forms.RadioButton()
        Me.tipoGroupBox = New System.Windows.Forms.GroupBox()
        Me.localTrabalhoRadioButton = New System.Windows.Forms.RadioButton()
        Me.funcionarioRadioButton = New System.Windows.Forms.RadioButton()
        Me.departamentoSecaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.funcaoRadioButton = New System.Windows.Forms.RadioButton()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioInicialLabel = New System.Windows.Forms.Label()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalLabel = New System.Windows.Forms.Label()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.localTrabalhoGroupBox = New System.Windows.Forms.GroupBox()
        Me.descricaoLocalTrabalhoTextBox = New System.Windows.Forms.TextBox()
        Me.localTrabalhoTextBox = New System.Windows.Forms.TextBox()
        Me.localTrabalhoLabel = New System.Windows.Forms.Label()
        Me.ordemGroupBox = New System.Windows.Forms.GroupBox()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.selecaoBancoGroupBox = New System.Windows.Forms.GroupBox()
        Me.banco6TextBox = New System.Windows.Forms.TextBox()
        Me.banco5TextBox = New System.Windows.Forms.TextBox()
        Me.banco4TextBox = New System.Windows.Forms.TextBox()
        Me.banco3TextBox = New System.Windows.Forms.TextBox()
        Me.banco2TextBox = New System.Windows.Forms.TextBox()
        Me.banco1TextBox = New System.Windows.Forms.TextBox()
        Me.previdenciaComboBox = New System.Windows.Forms.ComboBox()
        Me.acumuladoComboBox = New System.Windows.Forms.ComboBox()
        Me.periodoGroupBox = New System.Windows.Forms.GroupBox()
        Me.mesFinalComboBox = New System.Windows.Forms.ComboBox()
        Me.mesFinalLabel = New System.Windows.Forms.Label()
        Me.mesInicialComboBox = New System.Windows.Forms.ComboBox()
        Me.mesInicialLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tipoCalculoGroupBox.SuspendLayout()
        CType(Me.tipoCalculoCheckedListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.funcaoGroupBox.SuspendLayout()
        Me.vinculoGroupBox.SuspendLayout()
        Me.secaoGroupBox.SuspendLayout()
        Me.tipoGroupBox.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.localTrabalhoGroupBox.SuspendLayout()
        Me.ordemGroupBox.SuspendLayout()
        Me.selecaoBancoGroupBox.SuspendLayout()
        Me.periodoGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'comparativoMesesCheckBox
        '
        Me.comparativoMesesCheckBox.AutoSize = True
        Me.comparativoMesesCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comparativoMesesCheckBox.Location = New System.Drawing.Point(151, 197)
        Me.comparativoMesesCheckBox.Name = "comparativoMesesCheckBox"
        Me.comparativoMesesCheckBox.Size = New System.Drawing.Size(149, 17)
        Me.comparativoMesesCheckBox.TabIndex = 2
        Me.comparativoMesesCheckBox.Text = "Comparativo entre meses"
        Me.comparativoMesesCheckBox.UseVisualStyleBackColor = True
        '
        'resumidosCheckBox
        '
        Me.resumidosCheckBox.AutoSize = True
        Me.resumidosCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.resumidosCheckBox.Location = New System.Drawing.Point(306, 197)
        Me.resumidosCheckBox.Name = "resumidosCheckBox"
        Me.resumidosCheckBox.Size = New System.Drawing.Size(233, 17)
        Me.resumidosCheckBox.TabIndex = 11
        Me.resumidosCheckBox.Text = "Resumidos (Totais + Obrigações Patronais)"
        Me.resumidosCheckBox.UseVisualStyleBackColor = True
        '
        'tipoCalculoGroupBox
        '
        Me.tipoCalculoGroupBox.Controls.Add(Me.tipoCalculoCheckedListBoxControl)
        Me.tipoCalculoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoCalculoGroupBox.Location = New System.Drawing.Point(151, 4)
        Me.tipoCalculoGroupBox.Name = "tipoCalculoGroupBox"
        Me.tipoCalculoGroupBox.Size = New System.Drawing.Size(243, 138)
        Me.tipoCalculoGroupBox.TabIndex = 2
        Me.tipoCalculoGroupBox.TabStop = False
        Me.tipoCalculoGroupBox.Text = "Tipo de Cálculo"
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
        Me.tipoCalculoCheckedListBoxControl.Size = New System.Drawing.Size(237, 118)
        Me.tipoCalculoCheckedListBoxControl.TabIndex = 0
        '
        'funcaoGroupBox
        '
        Me.funcaoGroupBox.Controls.Add(Me.funcaoInicialTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.Label10)
        Me.funcaoGroupBox.Controls.Add(Me.Label12)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoFuncaoFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.funcaoFinalTextBox)
        Me.funcaoGroupBox.Controls.Add(Me.descricaoFuncaoInicialTextBox)
        Me.funcaoGroupBox.Location = New System.Drawing.Point(8, 442)
        Me.funcaoGroupBox.Name = "funcaoGroupBox"
        Me.funcaoGroupBox.Size = New System.Drawing.Size(539, 104)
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
        Me.Label10.Size = New System.Drawing.Size(111, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Função / Cargo Inicial"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(106, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Função / Cargo Final"
        '
        'descricaoFuncaoFinalTextBox
        '
        Me.descricaoFuncaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoFinalTextBox.Location = New System.Drawing.Point(72, 76)
        Me.descricaoFuncaoFinalTextBox.MaxLength = 255
        Me.descricaoFuncaoFinalTextBox.Name = "descricaoFuncaoFinalTextBox"
        Me.descricaoFuncaoFinalTextBox.ReadOnly = True
        Me.descricaoFuncaoFinalTextBox.Size = New System.Drawing.Size(457, 21)
        Me.descricaoFuncaoFinalTextBox.TabIndex = 5
        '
        'funcaoFinalTextBox
        '
        Me.funcaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoFinalTextBox.Location = New System.Drawing.Point(8, 76)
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
        Me.descricaoFuncaoInicialTextBox.Size = New System.Drawing.Size(457, 21)
        Me.descricaoFuncaoInicialTextBox.TabIndex = 2
        '
        'admitidosMesCheckBox
        '
        Me.admitidosMesCheckBox.AutoSize = True
        Me.admitidosMesCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.admitidosMesCheckBox.Location = New System.Drawing.Point(151, 220)
        Me.admitidosMesCheckBox.Name = "admitidosMesCheckBox"
        Me.admitidosMesCheckBox.Size = New System.Drawing.Size(109, 17)
        Me.admitidosMesCheckBox.TabIndex = 13
        Me.admitidosMesCheckBox.Text = "Admitidos no mês"
        Me.admitidosMesCheckBox.UseVisualStyleBackColor = True
        '
        'vinculoGroupBox
        '
        Me.vinculoGroupBox.Controls.Add(Me.vinculoTextBox)
        Me.vinculoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculoGroupBox.Location = New System.Drawing.Point(403, 147)
        Me.vinculoGroupBox.Name = "vinculoGroupBox"
        Me.vinculoGroupBox.Size = New System.Drawing.Size(64, 44)
        Me.vinculoGroupBox.TabIndex = 1
        Me.vinculoGroupBox.TabStop = False
        Me.vinculoGroupBox.Text = "Vínculo"
        '
        'vinculoTextBox
        '
        Me.vinculoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vinculoTextBox.Location = New System.Drawing.Point(9, 17)
        Me.vinculoTextBox.MaxLength = 2
        Me.vinculoTextBox.Name = "vinculoTextBox"
        Me.vinculoTextBox.Size = New System.Drawing.Size(45, 21)
        Me.vinculoTextBox.TabIndex = 2
        Me.vinculoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'secaoGroupBox
        '
        Me.secaoGroupBox.Controls.Add(Me.secaoInicialTextBox)
        Me.secaoGroupBox.Controls.Add(Me.Label4)
        Me.secaoGroupBox.Controls.Add(Me.Label5)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.secaoFinalTextBox)
        Me.secaoGroupBox.Controls.Add(Me.descricaoSecaoInicialTextBox)
        Me.secaoGroupBox.Location = New System.Drawing.Point(8, 339)
        Me.secaoGroupBox.Name = "secaoGroupBox"
        Me.secaoGroupBox.Size = New System.Drawing.Size(539, 104)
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
        Me.Label5.Location = New System.Drawing.Point(5, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Seção Final (Centro de Custo)"
        '
        'descricaoSecaoFinalTextBox
        '
        Me.descricaoSecaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoSecaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSecaoFinalTextBox.Location = New System.Drawing.Point(72, 76)
        Me.descricaoSecaoFinalTextBox.MaxLength = 255
        Me.descricaoSecaoFinalTextBox.Name = "descricaoSecaoFinalTextBox"
        Me.descricaoSecaoFinalTextBox.ReadOnly = True
        Me.descricaoSecaoFinalTextBox.Size = New System.Drawing.Size(457, 21)
        Me.descricaoSecaoFinalTextBox.TabIndex = 5
        '
        'secaoFinalTextBox
        '
        Me.secaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoFinalTextBox.Location = New System.Drawing.Point(8, 76)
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
        Me.descricaoSecaoInicialTextBox.Size = New System.Drawing.Size(457, 21)
        Me.descricaoSecaoInicialTextBox.TabIndex = 2
        '
        'secaoRadioButton
        '
        Me.secaoRadioButton.AutoSize = True
        Me.secaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.secaoRadioButton.Location = New System.Drawing.Point(11, 41)
        Me.secaoRadioButton.Name = "secaoRadioButton"
        Me.secaoRadioButton.Size = New System.Drawing.Size(54, 17)
        Me.secaoRadioButton.TabIndex = 1
        Me.secaoRadioButton.Text = "Seção"
        Me.secaoRadioButton.UseVisualStyleBackColor = True
        '
        'geralRadioButton
        '
        Me.geralRadioButton.AutoSize = True
        Me.geralRadioButton.Checked = True
        Me.geralRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.geralRadioButton.Location = New System.Drawing.Point(11, 18)
        Me.geralRadioButton.Name = "geralRadioButton"
        Me.geralRadioButton.Size = New System.Drawing.Size(50, 17)
        Me.geralRadioButton.TabIndex = 0
        Me.geralRadioButton.TabStop = True
        Me.geralRadioButton.Text = "Geral"
        Me.geralRadioButton.UseVisualStyleBackColor = True
        '
        'tipoGroupBox
        '
        Me.tipoGroupBox.Controls.Add(Me.localTrabalhoRadioButton)
        Me.tipoGroupBox.Controls.Add(Me.funcionarioRadioButton)
        Me.tipoGroupBox.Controls.Add(Me.departamentoSecaoRadioButton)
        Me.tipoGroupBox.Controls.Add(Me.funcaoRadioButton)
        Me.tipoGroupBox.Controls.Add(Me.secaoRadioButton)
        Me.tipoGroupBox.Controls.Add(Me.geralRadioButton)
        Me.tipoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoGroupBox.Location = New System.Drawing.Point(8, 69)
        Me.tipoGroupBox.Name = "tipoGroupBox"
        Me.tipoGroupBox.Size = New System.Drawing.Size(137, 168)
        Me.tipoGroupBox.TabIndex = 0
        Me.tipoGroupBox.TabStop = False
        Me.tipoGroupBox.Text = "Tipo"
        '
        'localTrabalhoRadioButton
        '
        Me.localTrabalhoRadioButton.AutoSize = True
        Me.localTrabalhoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.localTrabalhoRadioButton.Location = New System.Drawing.Point(11, 133)
        Me.localTrabalhoRadioButton.Name = "localTrabalhoRadioButton"
        Me.localTrabalhoRadioButton.Size = New System.Drawing.Size(109, 17)
        Me.localTrabalhoRadioButton.TabIndex = 5
        Me.localTrabalhoRadioButton.Text = "Local de Trabalho"
        Me.localTrabalhoRadioButton.UseVisualStyleBackColor = True
        '
        'funcionarioRadioButton
        '
        Me.funcionarioRadioButton.AutoSize = True
        Me.funcionarioRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioRadioButton.Location = New System.Drawing.Point(11, 110)
        Me.funcionarioRadioButton.Name = "funcionarioRadioButton"
        Me.funcionarioRadioButton.Size = New System.Drawing.Size(80, 17)
        Me.funcionarioRadioButton.TabIndex = 4
        Me.funcionarioRadioButton.Text = "Funcionário"
        Me.funcionarioRadioButton.UseVisualStyleBackColor = True
        '
        'departamentoSecaoRadioButton
        '
        Me.departamentoSecaoRadioButton.AutoSize = True
        Me.departamentoSecaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.departamentoSecaoRadioButton.Location = New System.Drawing.Point(11, 87)
        Me.departamentoSecaoRadioButton.Name = "departamentoSecaoRadioButton"
        Me.departamentoSecaoRadioButton.Size = New System.Drawing.Size(84, 17)
        Me.departamentoSecaoRadioButton.TabIndex = 3
        Me.departamentoSecaoRadioButton.Text = "Dpto. Seção"
        Me.departamentoSecaoRadioButton.UseVisualStyleBackColor = True
        '
        'funcaoRadioButton
        '
        Me.funcaoRadioButton.AutoSize = True
        Me.funcaoRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoRadioButton.Location = New System.Drawing.Point(11, 64)
        Me.funcaoRadioButton.Name = "funcaoRadioButton"
        Me.funcaoRadioButton.Size = New System.Drawing.Size(60, 17)
        Me.funcaoRadioButton.TabIndex = 2
        Me.funcaoRadioButton.Text = "Função"
        Me.funcaoRadioButton.UseVisualStyleBackColor = True
        '
        'selecaoButton
        '
        Me.selecaoButton.Image = My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "&Seleção"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.selecaoButton, Me.toolStripSeparator1, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(584, 25)
        Me.botoesToolStrip.TabIndex = 8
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
        'funcionarioInicialTextBox
        '
        Me.funcionarioInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioInicialTextBox.Location = New System.Drawing.Point(8, 31)
        Me.funcionarioInicialTextBox.MaxLength = 8
        Me.funcionarioInicialTextBox.Name = "funcionarioInicialTextBox"
        Me.funcionarioInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioInicialTextBox.TabIndex = 7
        '
        'funcionarioInicialLabel
        '
        Me.funcionarioInicialLabel.AutoSize = True
        Me.funcionarioInicialLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioInicialLabel.Location = New System.Drawing.Point(5, 13)
        Me.funcionarioInicialLabel.Name = "funcionarioInicialLabel"
        Me.funcionarioInicialLabel.Size = New System.Drawing.Size(92, 13)
        Me.funcionarioInicialLabel.TabIndex = 6
        Me.funcionarioInicialLabel.Text = "Funcionário Inicial"
        '
        'descricaoInicialTextBox
        '
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(72, 31)
        Me.descricaoInicialTextBox.MaxLength = 255
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(457, 21)
        Me.descricaoInicialTextBox.TabIndex = 8
        '
        'funcionarioFinalLabel
        '
        Me.funcionarioFinalLabel.AutoSize = True
        Me.funcionarioFinalLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioFinalLabel.Location = New System.Drawing.Point(5, 58)
        Me.funcionarioFinalLabel.Name = "funcionarioFinalLabel"
        Me.funcionarioFinalLabel.Size = New System.Drawing.Size(87, 13)
        Me.funcionarioFinalLabel.TabIndex = 3
        Me.funcionarioFinalLabel.Text = "Funcionário Final"
        '
        'descricaoFinalTextBox
        '
        Me.descricaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFinalTextBox.Location = New System.Drawing.Point(72, 76)
        Me.descricaoFinalTextBox.MaxLength = 255
        Me.descricaoFinalTextBox.Name = "descricaoFinalTextBox"
        Me.descricaoFinalTextBox.ReadOnly = True
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(457, 21)
        Me.descricaoFinalTextBox.TabIndex = 5
        '
        'funcionarioFinalTextBox
        '
        Me.funcionarioFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioFinalTextBox.Location = New System.Drawing.Point(8, 76)
        Me.funcionarioFinalTextBox.MaxLength = 8
        Me.funcionarioFinalTextBox.Name = "funcionarioFinalTextBox"
        Me.funcionarioFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioFinalTextBox.TabIndex = 4
        '
        'funcionarioGroupBox
        '
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioInicialLabel)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioFinalLabel)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioFinalTextBox)
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(8, 236)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(539, 104)
        Me.funcionarioGroupBox.TabIndex = 8
        Me.funcionarioGroupBox.TabStop = False
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.Label2)
        Me.principalPanel.Controls.Add(Me.previdenciaComboBox)
        Me.principalPanel.Controls.Add(Me.Label1)
        Me.principalPanel.Controls.Add(Me.acumuladoComboBox)
        Me.principalPanel.Controls.Add(Me.localTrabalhoGroupBox)
        Me.principalPanel.Controls.Add(Me.ordemGroupBox)
        Me.principalPanel.Controls.Add(Me.selecaoBancoGroupBox)
        Me.principalPanel.Controls.Add(Me.periodoGroupBox)
        Me.principalPanel.Controls.Add(Me.resumidosCheckBox)
        Me.principalPanel.Controls.Add(Me.tipoGroupBox)
        Me.principalPanel.Controls.Add(Me.admitidosMesCheckBox)
        Me.principalPanel.Controls.Add(Me.comparativoMesesCheckBox)
        Me.principalPanel.Controls.Add(Me.tipoCalculoGroupBox)
        Me.principalPanel.Controls.Add(Me.funcaoGroupBox)
        Me.principalPanel.Controls.Add(Me.vinculoGroupBox)
        Me.principalPanel.Controls.Add(Me.secaoGroupBox)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(558, 615)
        Me.principalPanel.TabIndex = 9
        '
        'localTrabalhoGroupBox
        '
        Me.localTrabalhoGroupBox.Controls.Add(Me.descricaoLocalTrabalhoTextBox)
        Me.localTrabalhoGroupBox.Controls.Add(Me.localTrabalhoTextBox)
        Me.localTrabalhoGroupBox.Controls.Add(Me.localTrabalhoLabel)
        Me.localTrabalhoGroupBox.Location = New System.Drawing.Point(8, 545)
        Me.localTrabalhoGroupBox.Name = "localTrabalhoGroupBox"
        Me.localTrabalhoGroupBox.Size = New System.Drawing.Size(539, 61)
        Me.localTrabalhoGroupBox.TabIndex = 19
        Me.localTrabalhoGroupBox.TabStop = False
        '
        'descricaoLocalTrabalhoTextBox
        '
        Me.descricaoLocalTrabalhoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoLocalTrabalhoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoLocalTrabalhoTextBox.Location = New System.Drawing.Point(72, 32)
        Me.descricaoLocalTrabalhoTextBox.MaxLength = 255
        Me.descricaoLocalTrabalhoTextBox.Name = "descricaoLocalTrabalhoTextBox"
        Me.descricaoLocalTrabalhoTextBox.ReadOnly = True
        Me.descricaoLocalTrabalhoTextBox.Size = New System.Drawing.Size(457, 21)
        Me.descricaoLocalTrabalhoTextBox.TabIndex = 8
        '
        'localTrabalhoTextBox
        '
        Me.localTrabalhoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.localTrabalhoTextBox.Location = New System.Drawing.Point(8, 32)
        Me.localTrabalhoTextBox.MaxLength = 8
        Me.localTrabalhoTextBox.Name = "localTrabalhoTextBox"
        Me.localTrabalhoTextBox.Size = New System.Drawing.Size(61, 21)
        Me.localTrabalhoTextBox.TabIndex = 7
        '
        'localTrabalhoLabel
        '
        Me.localTrabalhoLabel.AutoSize = True
        Me.localTrabalhoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.localTrabalhoLabel.Location = New System.Drawing.Point(5, 15)
        Me.localTrabalhoLabel.Name = "localTrabalhoLabel"
        Me.localTrabalhoLabel.Size = New System.Drawing.Size(91, 13)
        Me.localTrabalhoLabel.TabIndex = 6
        Me.localTrabalhoLabel.Text = "Local de Trabalho"
        '
        'ordemGroupBox
        '
        Me.ordemGroupBox.Controls.Add(Me.alfabeticaRadioButton)
        Me.ordemGroupBox.Controls.Add(Me.numericaRadioButton)
        Me.ordemGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ordemGroupBox.Location = New System.Drawing.Point(8, 3)
        Me.ordemGroupBox.Name = "ordemGroupBox"
        Me.ordemGroupBox.Size = New System.Drawing.Size(137, 66)
        Me.ordemGroupBox.TabIndex = 18
        Me.ordemGroupBox.TabStop = False
        Me.ordemGroupBox.Text = "Ordem"
        '
        'alfabeticaRadioButton
        '
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(11, 41)
        Me.alfabeticaRadioButton.Name = "alfabeticaRadioButton"
        Me.alfabeticaRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.alfabeticaRadioButton.TabIndex = 1
        Me.alfabeticaRadioButton.Text = "Alfabética"
        Me.alfabeticaRadioButton.UseVisualStyleBackColor = True
        '
        'numericaRadioButton
        '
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
        '
        'selecaoBancoGroupBox
        '
        Me.selecaoBancoGroupBox.Controls.Add(Me.banco6TextBox)
        Me.selecaoBancoGroupBox.Controls.Add(Me.banco5TextBox)
        Me.selecaoBancoGroupBox.Controls.Add(Me.banco4TextBox)
        Me.selecaoBancoGroupBox.Controls.Add(Me.banco3TextBox)
        Me.selecaoBancoGroupBox.Controls.Add(Me.banco2TextBox)
        Me.selecaoBancoGroupBox.Controls.Add(Me.banco1TextBox)
        Me.selecaoBancoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selecaoBancoGroupBox.Location = New System.Drawing.Point(151, 142)
        Me.selecaoBancoGroupBox.Name = "selecaoBancoGroupBox"
        Me.selecaoBancoGroupBox.Size = New System.Drawing.Size(243, 49)
        Me.selecaoBancoGroupBox.TabIndex = 17
        Me.selecaoBancoGroupBox.TabStop = False
        Me.selecaoBancoGroupBox.Text = "Seleção de Banco(s)"
        '
        'banco6TextBox
        '
        Me.banco6TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.banco6TextBox.Location = New System.Drawing.Point(194, 20)
        Me.banco6TextBox.Name = "banco6TextBox"
        Me.banco6TextBox.Size = New System.Drawing.Size(31, 21)
        Me.banco6TextBox.TabIndex = 5
        '
        'banco5TextBox
        '
        Me.banco5TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.banco5TextBox.Location = New System.Drawing.Point(157, 20)
        Me.banco5TextBox.Name = "banco5TextBox"
        Me.banco5TextBox.Size = New System.Drawing.Size(31, 21)
        Me.banco5TextBox.TabIndex = 4
        '
        'banco4TextBox
        '
        Me.banco4TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.banco4TextBox.Location = New System.Drawing.Point(120, 20)
        Me.banco4TextBox.Name = "banco4TextBox"
        Me.banco4TextBox.Size = New System.Drawing.Size(31, 21)
        Me.banco4TextBox.TabIndex = 3
        '
        'banco3TextBox
        '
        Me.banco3TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.banco3TextBox.Location = New System.Drawing.Point(83, 20)
        Me.banco3TextBox.Name = "banco3TextBox"
        Me.banco3TextBox.Size = New System.Drawing.Size(31, 21)
        Me.banco3TextBox.TabIndex = 2
        '
        'banco2TextBox
        '
        Me.banco2TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.banco2TextBox.Location = New System.Drawing.Point(46, 20)
        Me.banco2TextBox.Name = "banco2TextBox"
        Me.banco2TextBox.Size = New System.Drawing.Size(31, 21)
        Me.banco2TextBox.TabIndex = 1
        '
        'banco1TextBox
        '
        Me.banco1TextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.banco1TextBox.Location = New System.Drawing.Point(9, 20)
        Me.banco1TextBox.Name = "banco1TextBox"
        Me.banco1TextBox.Size = New System.Drawing.Size(31, 21)
        Me.banco1TextBox.TabIndex = 0
        '
        'previdenciaComboBox
        '
        Me.previdenciaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.previdenciaComboBox.FormattingEnabled = True
        Me.previdenciaComboBox.Items.AddRange(New Object() {"Federal", "Própria", "Todas"})
        Me.previdenciaComboBox.Location = New System.Drawing.Point(403, 65)
        Me.previdenciaComboBox.Name = "previdenciaComboBox"
        Me.previdenciaComboBox.Size = New System.Drawing.Size(144, 21)
        Me.previdenciaComboBox.TabIndex = 0
        '
        'acumuladoComboBox
        '
        Me.acumuladoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.acumuladoComboBox.FormattingEnabled = True
        Me.acumuladoComboBox.Items.AddRange(New Object() {"Mensal", "Anual", "Até o mês do movimento", "Período"})
        Me.acumuladoComboBox.Location = New System.Drawing.Point(403, 21)
        Me.acumuladoComboBox.Name = "acumuladoComboBox"
        Me.acumuladoComboBox.Size = New System.Drawing.Size(144, 21)
        Me.acumuladoComboBox.TabIndex = 0
        '
        'periodoGroupBox
        '
        Me.periodoGroupBox.Controls.Add(Me.mesFinalComboBox)
        Me.periodoGroupBox.Controls.Add(Me.mesFinalLabel)
        Me.periodoGroupBox.Controls.Add(Me.mesInicialComboBox)
        Me.periodoGroupBox.Controls.Add(Me.mesInicialLabel)
        Me.periodoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoGroupBox.Location = New System.Drawing.Point(403, 84)
        Me.periodoGroupBox.Name = "periodoGroupBox"
        Me.periodoGroupBox.Size = New System.Drawing.Size(144, 63)
        Me.periodoGroupBox.TabIndex = 16
        Me.periodoGroupBox.TabStop = False
        '
        'mesFinalComboBox
        '
        Me.mesFinalComboBox.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.mesFinalComboBox.DropDownHeight = 90
        Me.mesFinalComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mesFinalComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesFinalComboBox.FormattingEnabled = True
        Me.mesFinalComboBox.IntegralHeight = False
        Me.mesFinalComboBox.Location = New System.Drawing.Point(76, 33)
        Me.mesFinalComboBox.Name = "mesFinalComboBox"
        Me.mesFinalComboBox.Size = New System.Drawing.Size(59, 21)
        Me.mesFinalComboBox.TabIndex = 3
        '
        'mesFinalLabel
        '
        Me.mesFinalLabel.AutoSize = True
        Me.mesFinalLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesFinalLabel.Location = New System.Drawing.Point(73, 16)
        Me.mesFinalLabel.Name = "mesFinalLabel"
        Me.mesFinalLabel.Size = New System.Drawing.Size(51, 13)
        Me.mesFinalLabel.TabIndex = 2
        Me.mesFinalLabel.Text = "Mês Final"
        '
        'mesInicialComboBox
        '
        Me.mesInicialComboBox.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.mesInicialComboBox.DropDownHeight = 90
        Me.mesInicialComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mesInicialComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesInicialComboBox.FormattingEnabled = True
        Me.mesInicialComboBox.IntegralHeight = False
        Me.mesInicialComboBox.Location = New System.Drawing.Point(11, 33)
        Me.mesInicialComboBox.Name = "mesInicialComboBox"
        Me.mesInicialComboBox.Size = New System.Drawing.Size(59, 21)
        Me.mesInicialComboBox.TabIndex = 1
        '
        'mesInicialLabel
        '
        Me.mesInicialLabel.AutoSize = True
        Me.mesInicialLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesInicialLabel.Location = New System.Drawing.Point(9, 16)
        Me.mesInicialLabel.Name = "mesInicialLabel"
        Me.mesInicialLabel.Size = New System.Drawing.Size(56, 13)
        Me.mesInicialLabel.TabIndex = 0
        Me.mesInicialLabel.Text = "Mês Inicial"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(400, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Acumulado"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(400, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Previdência"
        '
        'ResumoDepartamentoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 654)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ResumoDepartamentoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Resumo por Departamento  [ResumoDepartamentoForm]"
        Me.tipoCalculoGroupBox.ResumeLayout(False)
        CType(Me.tipoCalculoCheckedListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.funcaoGroupBox.ResumeLayout(False)
        Me.funcaoGroupBox.PerformLayout()
        Me.vinculoGroupBox.ResumeLayout(False)
        Me.vinculoGroupBox.PerformLayout()
        Me.secaoGroupBox.ResumeLayout(False)
        Me.secaoGroupBox.PerformLayout()
        Me.tipoGroupBox.ResumeLayout(False)
        Me.tipoGroupBox.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.localTrabalhoGroupBox.ResumeLayout(False)
        Me.localTrabalhoGroupBox.PerformLayout()
        Me.ordemGroupBox.ResumeLayout(False)
        Me.ordemGroupBox.PerformLayout()
        Me.selecaoBancoGroupBox.ResumeLayout(False)
        Me.selecaoBancoGroupBox.PerformLayout()
        Me.periodoGroupBox.ResumeLayout(False)
        Me.periodoGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents comparativoMesesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents resumidosCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents tipoCalculoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents tipoCalculoCheckedListBoxControl As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents funcaoGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents funcaoInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents descricaoFuncaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcaoFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoFuncaoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents admitidosMesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents vinculoGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents vinculoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents secaoGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents secaoInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents descricaoSecaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents secaoFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoSecaoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents secaoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents geralRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents tipoGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents selecaoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents funcionarioInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcionarioInicialLabel As System.Windows.Forms.Label
    Friend WithEvents descricaoInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcionarioFinalLabel As System.Windows.Forms.Label
    Private WithEvents descricaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcionarioFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents funcionarioGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents funcionarioRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents departamentoSecaoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents funcaoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents localTrabalhoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents previdenciaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents acumuladoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents selecaoBancoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents banco6TextBox As System.Windows.Forms.TextBox
    Friend WithEvents banco5TextBox As System.Windows.Forms.TextBox
    Friend WithEvents banco4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents banco3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents banco2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents banco1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents periodoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents mesFinalComboBox As System.Windows.Forms.ComboBox
    Private WithEvents mesFinalLabel As System.Windows.Forms.Label
    Friend WithEvents mesInicialComboBox As System.Windows.Forms.ComboBox
    Private WithEvents mesInicialLabel As System.Windows.Forms.Label
    Friend WithEvents ordemGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents alfabeticaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents numericaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents localTrabalhoGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents descricaoLocalTrabalhoTextBox As System.Windows.Forms.TextBox
    Private WithEvents localTrabalhoTextBox As System.Windows.Forms.TextBox
    Private WithEvents localTrabalhoLabel As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RelatorioIRRFForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RelatorioIRRFForm))
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.TipoCalculoGroupBox = New System.Windows.Forms.GroupBox()
        Me.tipoCalculoCheckedListBoxControl = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.periodoGroupBox = New System.Windows.Forms.GroupBox()
        Me.periodoFinalComboBox = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.periodoInicialComboBox = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.incluirFuncionarioSemIRRFCheckBox = New System.Windows.Forms.CheckBox()
        Me.botoesToolStrip.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.TipoCalculoGroupBox.SuspendLayout()
        CType(Me.tipoCalculoCheckedListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.periodoGroupBox.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.botoesToolStrip.Size = New System.Drawing.Size(470, 25)
        Me.botoesToolStrip.TabIndex = 4
        '
        'descricaoInicialTextBox
        '
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(72, 34)
        Me.descricaoInicialTextBox.MaxLength = 255
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(344, 21)
        Me.descricaoInicialTextBox.TabIndex = 2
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.alfabeticaRadioButton)
        Me.GroupBox2.Controls.Add(Me.numericaRadioButton)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(168, 67)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ordem"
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
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.incluirFuncionarioSemIRRFCheckBox)
        Me.principalPanel.Controls.Add(Me.TipoCalculoGroupBox)
        Me.principalPanel.Controls.Add(Me.periodoGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox2)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 31)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(445, 287)
        Me.principalPanel.TabIndex = 5
        '
        'TipoCalculoGroupBox
        '
        Me.TipoCalculoGroupBox.Controls.Add(Me.tipoCalculoCheckedListBoxControl)
        Me.TipoCalculoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoCalculoGroupBox.Location = New System.Drawing.Point(182, 3)
        Me.TipoCalculoGroupBox.Name = "TipoCalculoGroupBox"
        Me.TipoCalculoGroupBox.Size = New System.Drawing.Size(252, 136)
        Me.TipoCalculoGroupBox.TabIndex = 10
        Me.TipoCalculoGroupBox.TabStop = False
        Me.TipoCalculoGroupBox.Text = "Tipo de Cálculo"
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
        Me.tipoCalculoCheckedListBoxControl.Size = New System.Drawing.Size(246, 116)
        Me.tipoCalculoCheckedListBoxControl.TabIndex = 0
        '
        'periodoGroupBox
        '
        Me.periodoGroupBox.Controls.Add(Me.periodoFinalComboBox)
        Me.periodoGroupBox.Controls.Add(Me.Label9)
        Me.periodoGroupBox.Controls.Add(Me.periodoInicialComboBox)
        Me.periodoGroupBox.Controls.Add(Me.Label8)
        Me.periodoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoGroupBox.Location = New System.Drawing.Point(8, 74)
        Me.periodoGroupBox.Name = "periodoGroupBox"
        Me.periodoGroupBox.Size = New System.Drawing.Size(168, 65)
        Me.periodoGroupBox.TabIndex = 9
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
        Me.periodoFinalComboBox.Location = New System.Drawing.Point(87, 33)
        Me.periodoFinalComboBox.Name = "periodoFinalComboBox"
        Me.periodoFinalComboBox.Size = New System.Drawing.Size(73, 21)
        Me.periodoFinalComboBox.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(85, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Final"
        '
        'periodoInicialComboBox
        '
        Me.periodoInicialComboBox.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.periodoInicialComboBox.DropDownHeight = 90
        Me.periodoInicialComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.periodoInicialComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoInicialComboBox.FormattingEnabled = True
        Me.periodoInicialComboBox.IntegralHeight = False
        Me.periodoInicialComboBox.Location = New System.Drawing.Point(8, 33)
        Me.periodoInicialComboBox.Name = "periodoInicialComboBox"
        Me.periodoInicialComboBox.Size = New System.Drawing.Size(73, 21)
        Me.periodoInicialComboBox.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Inicial"
        '
        'funcionarioGroupBox
        '
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.label1)
        Me.funcionarioGroupBox.Controls.Add(Me.label2)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoInicialTextBox)
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(8, 168)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(426, 111)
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
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(344, 21)
        Me.descricaoFinalTextBox.TabIndex = 5
        '
        'incluirFuncionarioSemIRRFCheckBox
        '
        Me.incluirFuncionarioSemIRRFCheckBox.AutoSize = True
        Me.incluirFuncionarioSemIRRFCheckBox.Location = New System.Drawing.Point(8, 145)
        Me.incluirFuncionarioSemIRRFCheckBox.Name = "incluirFuncionarioSemIRRFCheckBox"
        Me.incluirFuncionarioSemIRRFCheckBox.Size = New System.Drawing.Size(165, 17)
        Me.incluirFuncionarioSemIRRFCheckBox.TabIndex = 11
        Me.incluirFuncionarioSemIRRFCheckBox.Text = "Incluir funcionários sem IRRF"
        Me.incluirFuncionarioSemIRRFCheckBox.UseVisualStyleBackColor = True
        '
        'RelatorioIRRFForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 329)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "RelatorioIRRFForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rendimento de IRRF Mensal  [RelatorioIRRFForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.TipoCalculoGroupBox.ResumeLayout(False)
        CType(Me.tipoCalculoCheckedListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.periodoGroupBox.ResumeLayout(False)
        Me.periodoGroupBox.PerformLayout()
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents descricaoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents alfabeticaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents numericaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents funcionarioFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents funcionarioGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents funcionarioInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents descricaoFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents periodoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents periodoFinalComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents periodoInicialComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TipoCalculoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents tipoCalculoCheckedListBoxControl As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents incluirFuncionarioSemIRRFCheckBox As System.Windows.Forms.CheckBox
End Class

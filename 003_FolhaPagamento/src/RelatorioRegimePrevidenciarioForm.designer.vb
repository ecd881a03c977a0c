<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RelatorioRegimePrevidenciarioForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        VB6_AddADODataBinding()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents PrevidenciaGroupBox As System.Windows.Forms.GroupBox
    Public WithEvents AtividadeGroupBox As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RelatorioRegimePrevidenciarioForm))
        Me.PrevidenciaGroupBox = New System.Windows.Forms.GroupBox
        Me.PropriaCheckBox = New System.Windows.Forms.CheckBox
        Me.FederalCheckBox = New System.Windows.Forms.CheckBox
        Me.AtividadeGroupBox = New System.Windows.Forms.GroupBox
        Me.AfastadoCheckBox = New System.Windows.Forms.CheckBox
        Me.DemitidoCheckBox = New System.Windows.Forms.CheckBox
        Me.AtivoCheckBox = New System.Windows.Forms.CheckBox
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip
        Me.principalPanel = New System.Windows.Forms.Panel
        Me.periodoGroupBox = New System.Windows.Forms.GroupBox
        Me.periodoFinalComboBox = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.periodoInicialComboBox = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox
        Me.ordemGroupBox = New System.Windows.Forms.GroupBox
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton
        Me.NormalRadioButton = New System.Windows.Forms.RadioButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton
        Me.PrevidenciaGroupBox.SuspendLayout()
        Me.AtividadeGroupBox.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.periodoGroupBox.SuspendLayout()
        Me.funcionarioGroupBox.SuspendLayout()
        Me.ordemGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrevidenciaGroupBox
        '
        Me.PrevidenciaGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.PrevidenciaGroupBox.Controls.Add(Me.PropriaCheckBox)
        Me.PrevidenciaGroupBox.Controls.Add(Me.FederalCheckBox)
        Me.PrevidenciaGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrevidenciaGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevidenciaGroupBox.Location = New System.Drawing.Point(299, 3)
        Me.PrevidenciaGroupBox.Name = "PrevidenciaGroupBox"
        Me.PrevidenciaGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevidenciaGroupBox.Size = New System.Drawing.Size(88, 70)
        Me.PrevidenciaGroupBox.TabIndex = 22
        Me.PrevidenciaGroupBox.TabStop = False
        Me.PrevidenciaGroupBox.Text = "Previdência"
        '
        'PropriaCheckBox
        '
        Me.PropriaCheckBox.AutoSize = True
        Me.PropriaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PropriaCheckBox.Location = New System.Drawing.Point(11, 43)
        Me.PropriaCheckBox.Name = "PropriaCheckBox"
        Me.PropriaCheckBox.Size = New System.Drawing.Size(51, 17)
        Me.PropriaCheckBox.TabIndex = 61
        Me.PropriaCheckBox.Text = "RPPS"
        Me.PropriaCheckBox.UseVisualStyleBackColor = True
        '
        'FederalCheckBox
        '
        Me.FederalCheckBox.AutoSize = True
        Me.FederalCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FederalCheckBox.Location = New System.Drawing.Point(11, 20)
        Me.FederalCheckBox.Name = "FederalCheckBox"
        Me.FederalCheckBox.Size = New System.Drawing.Size(49, 17)
        Me.FederalCheckBox.TabIndex = 60
        Me.FederalCheckBox.Text = "INSS"
        Me.FederalCheckBox.UseVisualStyleBackColor = True
        '
        'AtividadeGroupBox
        '
        Me.AtividadeGroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.AtividadeGroupBox.Controls.Add(Me.AfastadoCheckBox)
        Me.AtividadeGroupBox.Controls.Add(Me.DemitidoCheckBox)
        Me.AtividadeGroupBox.Controls.Add(Me.AtivoCheckBox)
        Me.AtividadeGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AtividadeGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AtividadeGroupBox.Location = New System.Drawing.Point(107, 3)
        Me.AtividadeGroupBox.Name = "AtividadeGroupBox"
        Me.AtividadeGroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AtividadeGroupBox.Size = New System.Drawing.Size(186, 70)
        Me.AtividadeGroupBox.TabIndex = 4
        Me.AtividadeGroupBox.TabStop = False
        Me.AtividadeGroupBox.Text = "Atividade"
        '
        'AfastadoCheckBox
        '
        Me.AfastadoCheckBox.AutoSize = True
        Me.AfastadoCheckBox.Checked = True
        Me.AfastadoCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AfastadoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AfastadoCheckBox.Location = New System.Drawing.Point(97, 21)
        Me.AfastadoCheckBox.Name = "AfastadoCheckBox"
        Me.AfastadoCheckBox.Size = New System.Drawing.Size(83, 17)
        Me.AfastadoCheckBox.TabIndex = 64
        Me.AfastadoCheckBox.Text = "Afastado(s)"
        Me.AfastadoCheckBox.UseVisualStyleBackColor = True
        '
        'DemitidoCheckBox
        '
        Me.DemitidoCheckBox.AutoSize = True
        Me.DemitidoCheckBox.Checked = True
        Me.DemitidoCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DemitidoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DemitidoCheckBox.Location = New System.Drawing.Point(11, 43)
        Me.DemitidoCheckBox.Name = "DemitidoCheckBox"
        Me.DemitidoCheckBox.Size = New System.Drawing.Size(80, 17)
        Me.DemitidoCheckBox.TabIndex = 63
        Me.DemitidoCheckBox.Text = "Demitido(s)"
        Me.DemitidoCheckBox.UseVisualStyleBackColor = True
        '
        'AtivoCheckBox
        '
        Me.AtivoCheckBox.AutoSize = True
        Me.AtivoCheckBox.Checked = True
        Me.AtivoCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AtivoCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AtivoCheckBox.Location = New System.Drawing.Point(11, 20)
        Me.AtivoCheckBox.Name = "AtivoCheckBox"
        Me.AtivoCheckBox.Size = New System.Drawing.Size(64, 17)
        Me.AtivoCheckBox.TabIndex = 62
        Me.AtivoCheckBox.Text = "Ativo(s)"
        Me.AtivoCheckBox.UseVisualStyleBackColor = True
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(602, 25)
        Me.botoesToolStrip.TabIndex = 49
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.periodoGroupBox)
        Me.principalPanel.Controls.Add(Me.funcionarioGroupBox)
        Me.principalPanel.Controls.Add(Me.ordemGroupBox)
        Me.principalPanel.Controls.Add(Me.AtividadeGroupBox)
        Me.principalPanel.Controls.Add(Me.PrevidenciaGroupBox)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(576, 191)
        Me.principalPanel.TabIndex = 50
        '
        'periodoGroupBox
        '
        Me.periodoGroupBox.Controls.Add(Me.periodoFinalComboBox)
        Me.periodoGroupBox.Controls.Add(Me.Label9)
        Me.periodoGroupBox.Controls.Add(Me.periodoInicialComboBox)
        Me.periodoGroupBox.Controls.Add(Me.Label8)
        Me.periodoGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.periodoGroupBox.Location = New System.Drawing.Point(393, 3)
        Me.periodoGroupBox.Name = "periodoGroupBox"
        Me.periodoGroupBox.Size = New System.Drawing.Size(172, 70)
        Me.periodoGroupBox.TabIndex = 79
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
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(88, 20)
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
        Me.periodoInicialComboBox.Location = New System.Drawing.Point(11, 37)
        Me.periodoInicialComboBox.Name = "periodoInicialComboBox"
        Me.periodoInicialComboBox.Size = New System.Drawing.Size(73, 21)
        Me.periodoInicialComboBox.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Inicial"
        '
        'funcionarioGroupBox
        '
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.Label4)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoInicialTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.Label5)
        Me.funcionarioGroupBox.Controls.Add(Me.descricaoFinalTextBox)
        Me.funcionarioGroupBox.Controls.Add(Me.funcionarioFinalTextBox)
        Me.funcionarioGroupBox.Location = New System.Drawing.Point(8, 75)
        Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
        Me.funcionarioGroupBox.Size = New System.Drawing.Size(557, 106)
        Me.funcionarioGroupBox.TabIndex = 78
        Me.funcionarioGroupBox.TabStop = False
        '
        'funcionarioInicialTextBox
        '
        Me.funcionarioInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioInicialTextBox.Location = New System.Drawing.Point(11, 31)
        Me.funcionarioInicialTextBox.MaxLength = 8
        Me.funcionarioInicialTextBox.Name = "funcionarioInicialTextBox"
        Me.funcionarioInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioInicialTextBox.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Funcionário Inicial"
        '
        'descricaoInicialTextBox
        '
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(75, 31)
        Me.descricaoInicialTextBox.MaxLength = 255
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(470, 21)
        Me.descricaoInicialTextBox.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Funcionário Final"
        '
        'descricaoFinalTextBox
        '
        Me.descricaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFinalTextBox.Location = New System.Drawing.Point(75, 76)
        Me.descricaoFinalTextBox.MaxLength = 255
        Me.descricaoFinalTextBox.Name = "descricaoFinalTextBox"
        Me.descricaoFinalTextBox.ReadOnly = True
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(470, 21)
        Me.descricaoFinalTextBox.TabIndex = 5
        '
        'funcionarioFinalTextBox
        '
        Me.funcionarioFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioFinalTextBox.Location = New System.Drawing.Point(11, 76)
        Me.funcionarioFinalTextBox.MaxLength = 8
        Me.funcionarioFinalTextBox.Name = "funcionarioFinalTextBox"
        Me.funcionarioFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioFinalTextBox.TabIndex = 4
        '
        'ordemGroupBox
        '
        Me.ordemGroupBox.Controls.Add(Me.alfabeticaRadioButton)
        Me.ordemGroupBox.Controls.Add(Me.numericaRadioButton)
        Me.ordemGroupBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ordemGroupBox.Location = New System.Drawing.Point(8, 3)
        Me.ordemGroupBox.Name = "ordemGroupBox"
        Me.ordemGroupBox.Size = New System.Drawing.Size(93, 70)
        Me.ordemGroupBox.TabIndex = 59
        Me.ordemGroupBox.TabStop = False
        Me.ordemGroupBox.Text = "Ordem"
        '
        'alfabeticaRadioButton
        '
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(11, 43)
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
        Me.numericaRadioButton.Location = New System.Drawing.Point(11, 20)
        Me.numericaRadioButton.Name = "numericaRadioButton"
        Me.numericaRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.numericaRadioButton.TabIndex = 0
        Me.numericaRadioButton.TabStop = True
        Me.numericaRadioButton.Text = "Numérica"
        Me.numericaRadioButton.UseVisualStyleBackColor = True
        '
        'NormalRadioButton
        '
        Me.NormalRadioButton.AutoSize = True
        Me.NormalRadioButton.Checked = True
        Me.NormalRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NormalRadioButton.Location = New System.Drawing.Point(741, 106)
        Me.NormalRadioButton.Name = "NormalRadioButton"
        Me.NormalRadioButton.Size = New System.Drawing.Size(87, 17)
        Me.NormalRadioButton.TabIndex = 61
        Me.NormalRadioButton.TabStop = True
        Me.NormalRadioButton.Text = "Folha Mensal"
        Me.NormalRadioButton.UseVisualStyleBackColor = True
        Me.NormalRadioButton.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'RelatorioRegimePrevidenciarioForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(602, 231)
        Me.Controls.Add(Me.NormalRadioButton)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(46, 23)
        Me.MaximizeBox = False
        Me.Name = "RelatorioRegimePrevidenciarioForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório do Regime Previdênciário  [RelatorioRegimePrevidenciario]"
        Me.PrevidenciaGroupBox.ResumeLayout(False)
        Me.PrevidenciaGroupBox.PerformLayout()
        Me.AtividadeGroupBox.ResumeLayout(False)
        Me.AtividadeGroupBox.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.periodoGroupBox.ResumeLayout(False)
        Me.periodoGroupBox.PerformLayout()
        Me.funcionarioGroupBox.ResumeLayout(False)
        Me.funcionarioGroupBox.PerformLayout()
        Me.ordemGroupBox.ResumeLayout(False)
        Me.ordemGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public Sub VB6_AddADODataBinding()

    End Sub
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ordemGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents alfabeticaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents numericaRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FederalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PropriaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AfastadoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DemitidoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AtivoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents funcionarioGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents funcionarioInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents descricaoInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents descricaoFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents funcionarioFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NormalRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents periodoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents periodoFinalComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents periodoInicialComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label8 As System.Windows.Forms.Label
End Class

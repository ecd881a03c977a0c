<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RelatorioFolhaAutonomoForm
    Inherits System.Windows.Forms.Form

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

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents separarSecretariaCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents funcionarioInicialTextBox As System.Windows.Forms.TextBox
    Public WithEvents funcionarioFinalTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents numericaRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents alfabeticaRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents FraOrdem As System.Windows.Forms.GroupBox
    Public WithEvents anoComboBox As System.Windows.Forms.ComboBox
    Public WithEvents mesComboBox As System.Windows.Forms.ComboBox
    Public WithEvents Frame10 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RelatorioFolhaAutonomoForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.separarSecretariaCheckBox = New System.Windows.Forms.CheckBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FraOrdem = New System.Windows.Forms.GroupBox()
        Me.numericaRadioButton = New System.Windows.Forms.RadioButton()
        Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton()
        Me.Frame10 = New System.Windows.Forms.GroupBox()
        Me.anoComboBox = New System.Windows.Forms.ComboBox()
        Me.mesComboBox = New System.Windows.Forms.ComboBox()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.secaoInvalidaButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.FraOrdem.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.separarSecretariaCheckBox)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(374, 6)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(156, 52)
        Me.Frame1.TabIndex = 23
        Me.Frame1.TabStop = False
        '
        'separarSecretariaCheckBox
        '
        Me.separarSecretariaCheckBox.AutoSize = True
        Me.separarSecretariaCheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.separarSecretariaCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.separarSecretariaCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.separarSecretariaCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.separarSecretariaCheckBox.Location = New System.Drawing.Point(9, 20)
        Me.separarSecretariaCheckBox.Name = "separarSecretariaCheckBox"
        Me.separarSecretariaCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.separarSecretariaCheckBox.Size = New System.Drawing.Size(134, 17)
        Me.separarSecretariaCheckBox.TabIndex = 25
        Me.separarSecretariaCheckBox.Text = "Separar por secretaria"
        Me.separarSecretariaCheckBox.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.funcionarioInicialTextBox)
        Me.Frame4.Controls.Add(Me.descricaoInicialTextBox)
        Me.Frame4.Controls.Add(Me.descricaoFinalTextBox)
        Me.Frame4.Controls.Add(Me.funcionarioFinalTextBox)
        Me.Frame4.Controls.Add(Me.Label1)
        Me.Frame4.Controls.Add(Me.Label2)
        Me.Frame4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(6, 59)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(524, 109)
        Me.Frame4.TabIndex = 12
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Autônomo"
        '
        'funcionarioInicialTextBox
        '
        Me.funcionarioInicialTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.funcionarioInicialTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.funcionarioInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioInicialTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.funcionarioInicialTextBox.Location = New System.Drawing.Point(12, 34)
        Me.funcionarioInicialTextBox.MaxLength = 6
        Me.funcionarioInicialTextBox.Name = "funcionarioInicialTextBox"
        Me.funcionarioInicialTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.funcionarioInicialTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioInicialTextBox.TabIndex = 0
        '
        'descricaoInicialTextBox
        '
        Me.descricaoInicialTextBox.AcceptsReturn = True
        Me.descricaoInicialTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoInicialTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.descricaoInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoInicialTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.descricaoInicialTextBox.Location = New System.Drawing.Point(76, 34)
        Me.descricaoInicialTextBox.MaxLength = 40
        Me.descricaoInicialTextBox.Name = "descricaoInicialTextBox"
        Me.descricaoInicialTextBox.ReadOnly = True
        Me.descricaoInicialTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.descricaoInicialTextBox.Size = New System.Drawing.Size(435, 21)
        Me.descricaoInicialTextBox.TabIndex = 16
        '
        'descricaoFinalTextBox
        '
        Me.descricaoFinalTextBox.AcceptsReturn = True
        Me.descricaoFinalTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFinalTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.descricaoFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFinalTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.descricaoFinalTextBox.Location = New System.Drawing.Point(76, 78)
        Me.descricaoFinalTextBox.MaxLength = 40
        Me.descricaoFinalTextBox.Name = "descricaoFinalTextBox"
        Me.descricaoFinalTextBox.ReadOnly = True
        Me.descricaoFinalTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.descricaoFinalTextBox.Size = New System.Drawing.Size(435, 21)
        Me.descricaoFinalTextBox.TabIndex = 13
        '
        'funcionarioFinalTextBox
        '
        Me.funcionarioFinalTextBox.AcceptsReturn = True
        Me.funcionarioFinalTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.funcionarioFinalTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.funcionarioFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioFinalTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.funcionarioFinalTextBox.Location = New System.Drawing.Point(12, 78)
        Me.funcionarioFinalTextBox.MaxLength = 6
        Me.funcionarioFinalTextBox.Name = "funcionarioFinalTextBox"
        Me.funcionarioFinalTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.funcionarioFinalTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioFinalTextBox.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Inicial"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(9, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Final"
        '
        'FraOrdem
        '
        Me.FraOrdem.BackColor = System.Drawing.SystemColors.Control
        Me.FraOrdem.Controls.Add(Me.numericaRadioButton)
        Me.FraOrdem.Controls.Add(Me.alfabeticaRadioButton)
        Me.FraOrdem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraOrdem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraOrdem.Location = New System.Drawing.Point(6, 6)
        Me.FraOrdem.Name = "FraOrdem"
        Me.FraOrdem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraOrdem.Size = New System.Drawing.Size(168, 52)
        Me.FraOrdem.TabIndex = 7
        Me.FraOrdem.TabStop = False
        Me.FraOrdem.Text = "Ordem"
        '
        'numericaRadioButton
        '
        Me.numericaRadioButton.AutoSize = True
        Me.numericaRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.numericaRadioButton.Checked = True
        Me.numericaRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.numericaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numericaRadioButton.ForeColor = System.Drawing.Color.Black
        Me.numericaRadioButton.Location = New System.Drawing.Point(9, 20)
        Me.numericaRadioButton.Name = "numericaRadioButton"
        Me.numericaRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numericaRadioButton.Size = New System.Drawing.Size(69, 17)
        Me.numericaRadioButton.TabIndex = 9
        Me.numericaRadioButton.TabStop = True
        Me.numericaRadioButton.Text = "Numérica"
        Me.numericaRadioButton.UseVisualStyleBackColor = False
        '
        'alfabeticaRadioButton
        '
        Me.alfabeticaRadioButton.AutoSize = True
        Me.alfabeticaRadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.alfabeticaRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.alfabeticaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alfabeticaRadioButton.ForeColor = System.Drawing.Color.Black
        Me.alfabeticaRadioButton.Location = New System.Drawing.Point(84, 20)
        Me.alfabeticaRadioButton.Name = "alfabeticaRadioButton"
        Me.alfabeticaRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.alfabeticaRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.alfabeticaRadioButton.TabIndex = 8
        Me.alfabeticaRadioButton.TabStop = True
        Me.alfabeticaRadioButton.Text = "Alfabética"
        Me.alfabeticaRadioButton.UseVisualStyleBackColor = False
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.anoComboBox)
        Me.Frame10.Controls.Add(Me.mesComboBox)
        Me.Frame10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(184, 6)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame10.Size = New System.Drawing.Size(184, 52)
        Me.Frame10.TabIndex = 4
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "Competência"
        '
        'anoComboBox
        '
        Me.anoComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.anoComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.anoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.anoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anoComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.anoComboBox.Location = New System.Drawing.Point(120, 20)
        Me.anoComboBox.Name = "anoComboBox"
        Me.anoComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.anoComboBox.Size = New System.Drawing.Size(51, 21)
        Me.anoComboBox.TabIndex = 6
        '
        'mesComboBox
        '
        Me.mesComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.mesComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.mesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mesComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mesComboBox.Location = New System.Drawing.Point(11, 20)
        Me.mesComboBox.Name = "mesComboBox"
        Me.mesComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mesComboBox.Size = New System.Drawing.Size(103, 21)
        Me.mesComboBox.TabIndex = 5
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.imprimirButton, Me.secaoInvalidaButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.botoesToolStrip.Size = New System.Drawing.Size(565, 25)
        Me.botoesToolStrip.TabIndex = 21
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'secaoInvalidaButton
        '
        Me.secaoInvalidaButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.secaoInvalidaButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.secaoInvalidaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.secaoInvalidaButton.Name = "secaoInvalidaButton"
        Me.secaoInvalidaButton.Size = New System.Drawing.Size(138, 22)
        Me.secaoInvalidaButton.Text = "Imprimir Seção Inválida"
        Me.secaoInvalidaButton.Visible = False
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.Frame4)
        Me.principalPanel.Controls.Add(Me.Frame10)
        Me.principalPanel.Controls.Add(Me.Frame1)
        Me.principalPanel.Controls.Add(Me.FraOrdem)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(539, 177)
        Me.principalPanel.TabIndex = 22
        '
        'RelatorioFolhaAutonomoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(565, 217)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(8, 34)
        Me.MaximizeBox = False
        Me.Name = "RelatorioFolhaAutonomoForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Folha de Pagamento - Autônomos  [RelatorioFolhaAutonomoForm]"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.FraOrdem.ResumeLayout(False)
        Me.FraOrdem.PerformLayout()
        Me.Frame10.ResumeLayout(False)
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents secaoInvalidaButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents descricaoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoFinalTextBox As System.Windows.Forms.TextBox
End Class

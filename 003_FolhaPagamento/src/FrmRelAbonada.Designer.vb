<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRelAbonada
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents mensagemTextBox As System.Windows.Forms.TextBox
	Public WithEvents DataFinalTextBox As System.Windows.Forms.TextBox
	Public WithEvents dataInicialTextBox As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents alfabeticaRadioButton As System.Windows.Forms.RadioButton
	Public WithEvents numericaRadioButton As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents principalPanel As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRelAbonada))
		Me.principalPanel = New System.Windows.Forms.Panel
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.funcionarioGroupBox = New System.Windows.Forms.GroupBox
		Me.descricaoTextBox = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.funcionarioTextBox = New System.Windows.Forms.TextBox
		Me.mensagemTextBox = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.alfabeticaRadioButton = New System.Windows.Forms.RadioButton
		Me.numericaRadioButton = New System.Windows.Forms.RadioButton
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.DataFinalTextBox = New System.Windows.Forms.TextBox
		Me.dataInicialTextBox = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.descricaoLocalTrabalhoTextBox = New System.Windows.Forms.TextBox
		Me.localTrabalhoTextBox = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.rhControleGroupBox = New System.Windows.Forms.GroupBox
		Me.rhControleTextBox = New System.Windows.Forms.TextBox
		Me.descricaoRhControleTextBox = New System.Windows.Forms.TextBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.botoesToolStrip = New System.Windows.Forms.ToolStrip
		Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.imprimirButton = New System.Windows.Forms.ToolStripButton
		Me.principalPanel.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.funcionarioGroupBox.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.rhControleGroupBox.SuspendLayout()
		Me.botoesToolStrip.SuspendLayout()
		Me.SuspendLayout()
		'
		'principalPanel
		'
		Me.principalPanel.BackColor = System.Drawing.SystemColors.Control
		Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.principalPanel.Controls.Add(Me.Frame3)
		Me.principalPanel.Controls.Add(Me.Frame2)
		Me.principalPanel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.principalPanel.Location = New System.Drawing.Point(12, 28)
		Me.principalPanel.Name = "principalPanel"
		Me.principalPanel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.principalPanel.Size = New System.Drawing.Size(420, 227)
		Me.principalPanel.TabIndex = 0
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.funcionarioGroupBox)
		Me.Frame3.Controls.Add(Me.mensagemTextBox)
		Me.Frame3.Controls.Add(Me.Label3)
		Me.Frame3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(8, 71)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(403, 148)
		Me.Frame3.TabIndex = 4
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Filtrar por"
		'
		'funcionarioGroupBox
		'
		Me.funcionarioGroupBox.Controls.Add(Me.descricaoTextBox)
		Me.funcionarioGroupBox.Controls.Add(Me.Label4)
		Me.funcionarioGroupBox.Controls.Add(Me.funcionarioTextBox)
		Me.funcionarioGroupBox.Location = New System.Drawing.Point(9, 13)
		Me.funcionarioGroupBox.Name = "funcionarioGroupBox"
		Me.funcionarioGroupBox.Size = New System.Drawing.Size(385, 59)
		Me.funcionarioGroupBox.TabIndex = 29
		Me.funcionarioGroupBox.TabStop = False
		'
		'descricaoTextBox
		'
		Me.descricaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
		Me.descricaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.descricaoTextBox.Location = New System.Drawing.Point(72, 31)
		Me.descricaoTextBox.MaxLength = 255
		Me.descricaoTextBox.Name = "descricaoTextBox"
		Me.descricaoTextBox.ReadOnly = True
		Me.descricaoTextBox.Size = New System.Drawing.Size(307, 21)
		Me.descricaoTextBox.TabIndex = 28
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(5, 13)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(62, 13)
		Me.Label4.TabIndex = 26
		Me.Label4.Text = "Funcionário"
		'
		'funcionarioTextBox
		'
		Me.funcionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.funcionarioTextBox.Location = New System.Drawing.Point(8, 31)
		Me.funcionarioTextBox.MaxLength = 8
		Me.funcionarioTextBox.Name = "funcionarioTextBox"
		Me.funcionarioTextBox.Size = New System.Drawing.Size(61, 21)
		Me.funcionarioTextBox.TabIndex = 27
		'
		'mensagemTextBox
		'
		Me.mensagemTextBox.AcceptsReturn = True
		Me.mensagemTextBox.BackColor = System.Drawing.SystemColors.Window
		Me.mensagemTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.mensagemTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mensagemTextBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.mensagemTextBox.Location = New System.Drawing.Point(9, 95)
		Me.mensagemTextBox.MaxLength = 0
		Me.mensagemTextBox.Multiline = True
		Me.mensagemTextBox.Name = "mensagemTextBox"
		Me.mensagemTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.mensagemTextBox.Size = New System.Drawing.Size(385, 44)
		Me.mensagemTextBox.TabIndex = 24
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(6, 78)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(95, 13)
		Me.Label3.TabIndex = 25
		Me.Label3.Text = "Mensagem (Título)"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.alfabeticaRadioButton)
		Me.Frame2.Controls.Add(Me.numericaRadioButton)
		Me.Frame2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(8, 8)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(91, 64)
		Me.Frame2.TabIndex = 1
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Ordem"
		'
		'alfabeticaRadioButton
		'
		Me.alfabeticaRadioButton.AutoSize = True
		Me.alfabeticaRadioButton.BackColor = System.Drawing.SystemColors.Control
		Me.alfabeticaRadioButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.alfabeticaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.alfabeticaRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.alfabeticaRadioButton.Location = New System.Drawing.Point(9, 39)
		Me.alfabeticaRadioButton.Name = "alfabeticaRadioButton"
		Me.alfabeticaRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.alfabeticaRadioButton.Size = New System.Drawing.Size(73, 17)
		Me.alfabeticaRadioButton.TabIndex = 3
		Me.alfabeticaRadioButton.Text = "Alfabética"
		Me.alfabeticaRadioButton.UseVisualStyleBackColor = False
		'
		'numericaRadioButton
		'
		Me.numericaRadioButton.AutoSize = True
		Me.numericaRadioButton.BackColor = System.Drawing.SystemColors.Control
		Me.numericaRadioButton.Checked = True
		Me.numericaRadioButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.numericaRadioButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.numericaRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.numericaRadioButton.Location = New System.Drawing.Point(9, 16)
		Me.numericaRadioButton.Name = "numericaRadioButton"
		Me.numericaRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.numericaRadioButton.Size = New System.Drawing.Size(69, 17)
		Me.numericaRadioButton.TabIndex = 2
		Me.numericaRadioButton.TabStop = True
		Me.numericaRadioButton.Text = "Numérica"
		Me.numericaRadioButton.UseVisualStyleBackColor = False
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.DataFinalTextBox)
		Me.Frame5.Controls.Add(Me.dataInicialTextBox)
		Me.Frame5.Controls.Add(Me.Label2)
		Me.Frame5.Controls.Add(Me.Label1)
		Me.Frame5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(478, 19)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(196, 64)
		Me.Frame5.TabIndex = 8
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Data de Admissão"
		'
		'DataFinalTextBox
		'
		Me.DataFinalTextBox.AcceptsReturn = True
		Me.DataFinalTextBox.BackColor = System.Drawing.SystemColors.Window
		Me.DataFinalTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DataFinalTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DataFinalTextBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DataFinalTextBox.Location = New System.Drawing.Point(101, 34)
		Me.DataFinalTextBox.MaxLength = 0
		Me.DataFinalTextBox.Name = "DataFinalTextBox"
		Me.DataFinalTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DataFinalTextBox.Size = New System.Drawing.Size(83, 21)
		Me.DataFinalTextBox.TabIndex = 10
		Me.DataFinalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'dataInicialTextBox
		'
		Me.dataInicialTextBox.AcceptsReturn = True
		Me.dataInicialTextBox.BackColor = System.Drawing.SystemColors.Window
		Me.dataInicialTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.dataInicialTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.dataInicialTextBox.ForeColor = System.Drawing.SystemColors.WindowText
		Me.dataInicialTextBox.Location = New System.Drawing.Point(12, 34)
		Me.dataInicialTextBox.MaxLength = 0
		Me.dataInicialTextBox.Name = "dataInicialTextBox"
		Me.dataInicialTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.dataInicialTextBox.Size = New System.Drawing.Size(83, 21)
		Me.dataInicialTextBox.TabIndex = 9
		Me.dataInicialTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(98, 17)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(29, 13)
		Me.Label2.TabIndex = 12
		Me.Label2.Text = "Final"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(9, 17)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(34, 13)
		Me.Label1.TabIndex = 11
		Me.Label1.Text = "Inicial"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.descricaoLocalTrabalhoTextBox)
		Me.GroupBox1.Controls.Add(Me.localTrabalhoTextBox)
		Me.GroupBox1.Controls.Add(Me.Label5)
		Me.GroupBox1.Location = New System.Drawing.Point(478, 168)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(385, 59)
		Me.GroupBox1.TabIndex = 50
		Me.GroupBox1.TabStop = False
		'
		'descricaoLocalTrabalhoTextBox
		'
		Me.descricaoLocalTrabalhoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
		Me.descricaoLocalTrabalhoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.descricaoLocalTrabalhoTextBox.Location = New System.Drawing.Point(72, 31)
		Me.descricaoLocalTrabalhoTextBox.MaxLength = 255
		Me.descricaoLocalTrabalhoTextBox.Name = "descricaoLocalTrabalhoTextBox"
		Me.descricaoLocalTrabalhoTextBox.ReadOnly = True
		Me.descricaoLocalTrabalhoTextBox.Size = New System.Drawing.Size(307, 21)
		Me.descricaoLocalTrabalhoTextBox.TabIndex = 49
		'
		'localTrabalhoTextBox
		'
		Me.localTrabalhoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.localTrabalhoTextBox.Location = New System.Drawing.Point(8, 31)
		Me.localTrabalhoTextBox.MaxLength = 8
		Me.localTrabalhoTextBox.Name = "localTrabalhoTextBox"
		Me.localTrabalhoTextBox.Size = New System.Drawing.Size(61, 21)
		Me.localTrabalhoTextBox.TabIndex = 48
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(5, 14)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(91, 13)
		Me.Label5.TabIndex = 47
		Me.Label5.Text = "Local de Trabalho"
		'
		'rhControleGroupBox
		'
		Me.rhControleGroupBox.Controls.Add(Me.rhControleTextBox)
		Me.rhControleGroupBox.Controls.Add(Me.descricaoRhControleTextBox)
		Me.rhControleGroupBox.Controls.Add(Me.Label9)
		Me.rhControleGroupBox.Location = New System.Drawing.Point(478, 89)
		Me.rhControleGroupBox.Name = "rhControleGroupBox"
		Me.rhControleGroupBox.Size = New System.Drawing.Size(385, 59)
		Me.rhControleGroupBox.TabIndex = 30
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
		Me.descricaoRhControleTextBox.Size = New System.Drawing.Size(307, 21)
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
		'botoesToolStrip
		'
		Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator1, Me.imprimirButton})
		Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
		Me.botoesToolStrip.Name = "botoesToolStrip"
		Me.botoesToolStrip.Size = New System.Drawing.Size(443, 25)
		Me.botoesToolStrip.TabIndex = 50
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
		'FrmRelAbonada
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(443, 267)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.botoesToolStrip)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.principalPanel)
		Me.Controls.Add(Me.rhControleGroupBox)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(8, 30)
		Me.MaximizeBox = False
		Me.Name = "FrmRelAbonada"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Faltas Abonadas  [FrmRelAbonada]"
		Me.principalPanel.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.funcionarioGroupBox.ResumeLayout(False)
		Me.funcionarioGroupBox.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.rhControleGroupBox.ResumeLayout(False)
		Me.rhControleGroupBox.PerformLayout()
		Me.botoesToolStrip.ResumeLayout(False)
		Me.botoesToolStrip.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
	Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents funcionarioTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents descricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents rhControleGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents rhControleTextBox As System.Windows.Forms.TextBox
    Private WithEvents descricaoRhControleTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents funcionarioGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents descricaoLocalTrabalhoTextBox As System.Windows.Forms.TextBox
    Private WithEvents localTrabalhoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
#End Region 
End Class

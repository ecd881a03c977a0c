<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RelatorioCNHForm
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário substituído para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents codigoRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents nomeRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents dataTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RelatorioCNHForm))
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.codigoRadioButton = New System.Windows.Forms.RadioButton()
        Me.nomeRadioButton = New System.Windows.Forms.RadioButton()
        Me.dataTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.Frame5.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.codigoRadioButton)
        Me.Frame5.Controls.Add(Me.nomeRadioButton)
        Me.Frame5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(5, 6)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(138, 57)
        Me.Frame5.TabIndex = 4
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Ordem"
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
        Me.codigoRadioButton.TabIndex = 6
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
        Me.nomeRadioButton.Location = New System.Drawing.Point(73, 20)
        Me.nomeRadioButton.Name = "nomeRadioButton"
        Me.nomeRadioButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nomeRadioButton.Size = New System.Drawing.Size(52, 17)
        Me.nomeRadioButton.TabIndex = 5
        Me.nomeRadioButton.TabStop = True
        Me.nomeRadioButton.Text = "Nome"
        Me.nomeRadioButton.UseVisualStyleBackColor = False
        '
        'dataTextBox
        '
        Me.dataTextBox.AcceptsReturn = True
        Me.dataTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.dataTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dataTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.dataTextBox.Location = New System.Drawing.Point(155, 36)
        Me.dataTextBox.MaxLength = 10
        Me.dataTextBox.Name = "dataTextBox"
        Me.dataTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataTextBox.Size = New System.Drawing.Size(65, 21)
        Me.dataTextBox.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(152, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Vencidas até"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator1, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(301, 25)
        Me.botoesToolStrip.TabIndex = 51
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
        Me.principalPanel.Controls.Add(Me.dataTextBox)
        Me.principalPanel.Controls.Add(Me.Label1)
        Me.principalPanel.Controls.Add(Me.Frame5)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(277, 73)
        Me.principalPanel.TabIndex = 52
        '
        'RelatorioCNHForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(301, 113)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MaximizeBox = False
        Me.Name = "RelatorioCNHForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CNHs  [RelatorioCNHForm]"
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
End Class

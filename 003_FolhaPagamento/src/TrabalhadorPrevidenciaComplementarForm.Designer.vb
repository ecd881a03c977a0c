<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrabalhadorPrevidenciaComplementarForm
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrabalhadorPrevidenciaComplementarForm))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PrevidenciaComplementarCheckBox = New System.Windows.Forms.CheckBox()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.voltarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox1.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PrevidenciaComplementarCheckBox)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(577, 61)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'PrevidenciaComplementarCheckBox
        '
        Me.PrevidenciaComplementarCheckBox.AutoSize = True
        Me.PrevidenciaComplementarCheckBox.Location = New System.Drawing.Point(9, 20)
        Me.PrevidenciaComplementarCheckBox.Name = "PrevidenciaComplementarCheckBox"
        Me.PrevidenciaComplementarCheckBox.Size = New System.Drawing.Size(205, 17)
        Me.PrevidenciaComplementarCheckBox.TabIndex = 0
        Me.PrevidenciaComplementarCheckBox.Text = "Contratou Previdência Complementar"
        Me.PrevidenciaComplementarCheckBox.UseVisualStyleBackColor = True
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.salvarButton, Me.voltarButton, Me.toolStripSeparator1})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(601, 25)
        Me.botoesToolStrip.TabIndex = 20
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'voltarButton
        '
        Me.voltarButton.Image = My.Resources.Resources.go_back
        Me.voltarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.voltarButton.Name = "voltarButton"
        Me.voltarButton.Size = New System.Drawing.Size(55, 22)
        Me.voltarButton.Text = "&Voltar"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        Me.toolStripSeparator1.Visible = False
        '
        'TrabalhadorPrevidenciaComplementarForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(601, 106)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "TrabalhadorPrevidenciaComplementarForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trabalhador Previdência Complementar [TrabalhadorPrevidenciaComplementarForm]"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents voltarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrevidenciaComplementarCheckBox As CheckBox
End Class

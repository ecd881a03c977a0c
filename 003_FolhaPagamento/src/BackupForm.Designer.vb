<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackupForm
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.backupButton = New System.Windows.Forms.ToolStripButton()
        Me.restaurarButton = New System.Windows.Forms.ToolStripButton()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label5 = New System.Windows.Forms.Label()
        Me.caminhoServidorTextBox = New System.Windows.Forms.TextBox()
        Me.caminhoCompartilhadoTextBox = New System.Windows.Forms.TextBox()
        Me.caminhoLocalTextBox = New System.Windows.Forms.TextBox()
        Me.bancosListBox = New System.Windows.Forms.ListBox()
        Me.arquivosListBox = New System.Windows.Forms.ListBox()
        Me.bancoLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.salvarButton, Me.backupButton, Me.restaurarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(560, 25)
        Me.botoesToolStrip.TabIndex = 0
        '
        'salvarButton
        '
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Text = "&Salvar"
        '
        'backupButton
        '
        Me.backupButton.Name = "backupButton"
        Me.backupButton.Text = "&Backup"
        '
        'restaurarButton
        '
        Me.restaurarButton.Name = "restaurarButton"
        Me.restaurarButton.Text = "&Restaurar"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(12, 40)
        Me.label1.Name = "label1"
        Me.label1.Text = "Caminho Servidor*"
        '
        'caminhoServidorTextBox
        '
        Me.caminhoServidorTextBox.Location = New System.Drawing.Point(140, 37)
        Me.caminhoServidorTextBox.Name = "caminhoServidorTextBox"
        Me.caminhoServidorTextBox.Size = New System.Drawing.Size(400, 20)
        Me.caminhoServidorTextBox.TabIndex = 1
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(12, 66)
        Me.label2.Name = "label2"
        Me.label2.Text = "Caminho Compartilhado"
        '
        'caminhoCompartilhadoTextBox
        '
        Me.caminhoCompartilhadoTextBox.Location = New System.Drawing.Point(140, 63)
        Me.caminhoCompartilhadoTextBox.Name = "caminhoCompartilhadoTextBox"
        Me.caminhoCompartilhadoTextBox.Size = New System.Drawing.Size(400, 20)
        Me.caminhoCompartilhadoTextBox.TabIndex = 2
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(12, 92)
        Me.label3.Name = "label3"
        Me.label3.Text = "Caminho Local"
        '
        'caminhoLocalTextBox
        '
        Me.caminhoLocalTextBox.Location = New System.Drawing.Point(140, 89)
        Me.caminhoLocalTextBox.Name = "caminhoLocalTextBox"
        Me.caminhoLocalTextBox.Size = New System.Drawing.Size(400, 20)
        Me.caminhoLocalTextBox.TabIndex = 3
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(12, 140)
        Me.label4.Name = "label4"
        Me.label4.Text = "Bancos no servidor"
        '
        'bancosListBox
        '
        Me.bancosListBox.Location = New System.Drawing.Point(12, 158)
        Me.bancosListBox.Name = "bancosListBox"
        Me.bancosListBox.Size = New System.Drawing.Size(200, 160)
        Me.bancosListBox.TabIndex = 4
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(230, 140)
        Me.label5.Name = "label5"
        Me.label5.Text = "Arquivos de backup"
        '
        'arquivosListBox
        '
        Me.arquivosListBox.Location = New System.Drawing.Point(230, 158)
        Me.arquivosListBox.Name = "arquivosListBox"
        Me.arquivosListBox.Size = New System.Drawing.Size(310, 160)
        Me.arquivosListBox.TabIndex = 5
        '
        'bancoLabel
        '
        Me.bancoLabel.AutoSize = True
        Me.bancoLabel.Location = New System.Drawing.Point(12, 118)
        Me.bancoLabel.Name = "bancoLabel"
        '
        'BackupForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 335)
        Me.Controls.Add(Me.bancoLabel)
        Me.Controls.Add(Me.arquivosListBox)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.bancosListBox)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.caminhoLocalTextBox)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.caminhoCompartilhadoTextBox)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.caminhoServidorTextBox)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "BackupForm"
        Me.Text = "Backup e Restauração  [BackupForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents backupButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents restaurarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents caminhoServidorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents caminhoCompartilhadoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents caminhoLocalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents bancosListBox As System.Windows.Forms.ListBox
    Friend WithEvents arquivosListBox As System.Windows.Forms.ListBox
    Friend WithEvents bancoLabel As System.Windows.Forms.Label
End Class

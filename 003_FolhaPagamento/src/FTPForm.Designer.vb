<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTPForm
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
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.enviarButton = New System.Windows.Forms.ToolStripButton()
        Me.atualizarButton = New System.Windows.Forms.ToolStripButton()
        Me.arquivosDataGridView = New System.Windows.Forms.DataGridView()
        Me.situacaoLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        CType(Me.arquivosDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.enviarButton, Me.atualizarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(700, 25)
        Me.botoesToolStrip.TabIndex = 0
        'enviarButton
        Me.enviarButton.Image = Global.FolhaPagamento.My.Resources.Resources.up
        Me.enviarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.enviarButton.Name = "enviarButton"
        Me.enviarButton.Size = New System.Drawing.Size(80, 22)
        Me.enviarButton.Text = "&Enviar"
        'atualizarButton
        Me.atualizarButton.Image = Global.FolhaPagamento.My.Resources.Resources.refresh
        Me.atualizarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.atualizarButton.Name = "atualizarButton"
        Me.atualizarButton.Size = New System.Drawing.Size(104, 22)
        Me.atualizarButton.Text = "&Atualizar"
        'arquivosDataGridView
        Me.arquivosDataGridView.AllowUserToAddRows = False
        Me.arquivosDataGridView.AllowUserToDeleteRows = False
        Me.arquivosDataGridView.ReadOnly = True
        Me.arquivosDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.arquivosDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.arquivosDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.arquivosDataGridView.Location = New System.Drawing.Point(7, 31)
        Me.arquivosDataGridView.Name = "arquivosDataGridView"
        Me.arquivosDataGridView.Size = New System.Drawing.Size(686, 340)
        Me.arquivosDataGridView.TabIndex = 1
        'situacaoLabel
        Me.situacaoLabel.Location = New System.Drawing.Point(7, 378)
        Me.situacaoLabel.Name = "situacaoLabel"
        Me.situacaoLabel.Size = New System.Drawing.Size(686, 16)
        Me.situacaoLabel.TabIndex = 2
        Me.situacaoLabel.Text = ""
        'FTPForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 400)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.arquivosDataGridView)
        Me.Controls.Add(Me.situacaoLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FTPForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Arquivos publicados (FTP) [FTPForm]"
        CType(Me.arquivosDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents enviarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents atualizarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents arquivosDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents situacaoLabel As System.Windows.Forms.Label
End Class

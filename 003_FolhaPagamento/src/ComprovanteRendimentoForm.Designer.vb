<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComprovanteRendimentoForm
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
        Me.abrirButton = New System.Windows.Forms.ToolStripButton()
        Me.enviarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.arquivoTextBox = New System.Windows.Forms.TextBox()
        Me.arquivoLabel = New System.Windows.Forms.Label()
        Me.comprovanteDataGridView = New System.Windows.Forms.DataGridView()
        Me.envioProgressBar = New System.Windows.Forms.ProgressBar()
        Me.situacaoLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        CType(Me.comprovanteDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.abrirButton, Me.enviarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(700, 25)
        Me.botoesToolStrip.TabIndex = 0
        'abrirButton
        Me.abrirButton.Image = Global.FolhaPagamento.My.Resources.Resources.folder
        Me.abrirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.abrirButton.Name = "abrirButton"
        Me.abrirButton.Size = New System.Drawing.Size(112, 22)
        Me.abrirButton.Text = "&Abrir DIRF"
        'enviarButton
        Me.enviarButton.Image = Global.FolhaPagamento.My.Resources.Resources.up
        Me.enviarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.enviarButton.Name = "enviarButton"
        Me.enviarButton.Size = New System.Drawing.Size(80, 22)
        Me.enviarButton.Text = "&Enviar"
        'imprimirButton
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(96, 22)
        Me.imprimirButton.Text = "&Imprimir"
        'arquivoLabel
        Me.arquivoLabel.AutoSize = True
        Me.arquivoLabel.Location = New System.Drawing.Point(7, 32)
        Me.arquivoLabel.Name = "arquivoLabel"
        Me.arquivoLabel.Text = "Arquivo DIRF"
        'arquivoTextBox
        Me.arquivoTextBox.ReadOnly = True
        Me.arquivoTextBox.Location = New System.Drawing.Point(7, 48)
        Me.arquivoTextBox.Name = "arquivoTextBox"
        Me.arquivoTextBox.Size = New System.Drawing.Size(686, 21)
        Me.arquivoTextBox.TabIndex = 2
        'comprovanteDataGridView
        Me.comprovanteDataGridView.AllowUserToAddRows = False
        Me.comprovanteDataGridView.AllowUserToDeleteRows = False
        Me.comprovanteDataGridView.ReadOnly = True
        Me.comprovanteDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.comprovanteDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.comprovanteDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.comprovanteDataGridView.Location = New System.Drawing.Point(7, 76)
        Me.comprovanteDataGridView.Name = "comprovanteDataGridView"
        Me.comprovanteDataGridView.Size = New System.Drawing.Size(686, 290)
        Me.comprovanteDataGridView.TabIndex = 3
        'envioProgressBar
        Me.envioProgressBar.Location = New System.Drawing.Point(7, 372)
        Me.envioProgressBar.Name = "envioProgressBar"
        Me.envioProgressBar.Size = New System.Drawing.Size(686, 18)
        Me.envioProgressBar.TabIndex = 4
        'situacaoLabel
        Me.situacaoLabel.Location = New System.Drawing.Point(7, 396)
        Me.situacaoLabel.Name = "situacaoLabel"
        Me.situacaoLabel.Size = New System.Drawing.Size(686, 16)
        Me.situacaoLabel.TabIndex = 5
        Me.situacaoLabel.Text = ""
        'ComprovanteRendimentoForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 420)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.arquivoTextBox)
        Me.Controls.Add(Me.arquivoLabel)
        Me.Controls.Add(Me.comprovanteDataGridView)
        Me.Controls.Add(Me.envioProgressBar)
        Me.Controls.Add(Me.situacaoLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ComprovanteRendimentoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Comprovante de Rendimentos - publicação na web [ComprovanteRendimentoForm]"
        CType(Me.comprovanteDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents abrirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents enviarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents arquivoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents arquivoLabel As System.Windows.Forms.Label
    Friend WithEvents comprovanteDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents envioProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents situacaoLabel As System.Windows.Forms.Label
End Class

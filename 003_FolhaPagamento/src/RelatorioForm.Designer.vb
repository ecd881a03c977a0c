<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RelatorioForm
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
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.filtroTextBox = New System.Windows.Forms.TextBox()
        Me.filtroLabel = New System.Windows.Forms.Label()
        Me.funcionariosDataGridView = New System.Windows.Forms.DataGridView()
        Me.situacaoLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        CType(Me.funcionariosDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(800, 25)
        Me.botoesToolStrip.TabIndex = 0
        'imprimirButton
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(96, 22)
        Me.imprimirButton.Text = "&Imprimir"
        'filtroLabel
        Me.filtroLabel.AutoSize = True
        Me.filtroLabel.Location = New System.Drawing.Point(7, 32)
        Me.filtroLabel.Name = "filtroLabel"
        Me.filtroLabel.Text = "Nome contém"
        'filtroTextBox
        Me.filtroTextBox.MaxLength = 60
        Me.filtroTextBox.Location = New System.Drawing.Point(7, 48)
        Me.filtroTextBox.Name = "filtroTextBox"
        Me.filtroTextBox.Size = New System.Drawing.Size(300, 21)
        Me.filtroTextBox.TabIndex = 2
        'funcionariosDataGridView
        Me.funcionariosDataGridView.AllowUserToAddRows = False
        Me.funcionariosDataGridView.AllowUserToDeleteRows = False
        Me.funcionariosDataGridView.ReadOnly = True
        Me.funcionariosDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.funcionariosDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.funcionariosDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.funcionariosDataGridView.Location = New System.Drawing.Point(7, 76)
        Me.funcionariosDataGridView.Name = "funcionariosDataGridView"
        Me.funcionariosDataGridView.Size = New System.Drawing.Size(786, 376)
        Me.funcionariosDataGridView.TabIndex = 3
        'situacaoLabel
        Me.situacaoLabel.Location = New System.Drawing.Point(7, 458)
        Me.situacaoLabel.Name = "situacaoLabel"
        Me.situacaoLabel.Size = New System.Drawing.Size(786, 16)
        Me.situacaoLabel.TabIndex = 4
        Me.situacaoLabel.Text = ""
        'RelatorioForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 480)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.filtroTextBox)
        Me.Controls.Add(Me.filtroLabel)
        Me.Controls.Add(Me.funcionariosDataGridView)
        Me.Controls.Add(Me.situacaoLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "RelatorioForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de funcionários [RelatorioForm]"
        CType(Me.funcionariosDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents filtroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents filtroLabel As System.Windows.Forms.Label
    Friend WithEvents funcionariosDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents situacaoLabel As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RelacaoItemForm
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
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.firma2Label = New System.Windows.Forms.Label()
        Me.firma1Label = New System.Windows.Forms.Label()
        Me.itensFirma2DataGridView = New System.Windows.Forms.DataGridView()
        Me.itensFirma1DataGridView = New System.Windows.Forms.DataGridView()
        Me.situacaoLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        CType(Me.itensFirma2DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.itensFirma1DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.salvarButton, Me.cancelarButton, Me.toolStripSeparator1})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(760, 25)
        Me.botoesToolStrip.TabIndex = 0
        'salvarButton
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        'cancelarButton
        Me.cancelarButton.Image = Global.FolhaPagamento.My.Resources.Resources.cancelarButton
        Me.cancelarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarButton.Name = "cancelarButton"
        Me.cancelarButton.Size = New System.Drawing.Size(69, 22)
        Me.cancelarButton.Text = "&Cancelar"
        'toolStripSeparator1
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'firma2Label
        Me.firma2Label.Location = New System.Drawing.Point(7, 32)
        Me.firma2Label.Name = "firma2Label"
        Me.firma2Label.Size = New System.Drawing.Size(370, 16)
        Me.firma2Label.TabIndex = 1
        Me.firma2Label.Text = "Itens da firma 2 (informe o novo código)"
        'firma1Label
        Me.firma1Label.Location = New System.Drawing.Point(385, 32)
        Me.firma1Label.Name = "firma1Label"
        Me.firma1Label.Size = New System.Drawing.Size(370, 16)
        Me.firma1Label.TabIndex = 2
        Me.firma1Label.Text = "Itens da firma 1"
        'itensFirma2DataGridView
        Me.itensFirma2DataGridView.AllowUserToAddRows = False
        Me.itensFirma2DataGridView.AllowUserToDeleteRows = False
        Me.itensFirma2DataGridView.ReadOnly = True
        Me.itensFirma2DataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.itensFirma2DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.itensFirma2DataGridView.Location = New System.Drawing.Point(7, 50)
        Me.itensFirma2DataGridView.Name = "itensFirma2DataGridView"
        Me.itensFirma2DataGridView.Size = New System.Drawing.Size(370, 400)
        Me.itensFirma2DataGridView.TabIndex = 3
        'itensFirma1DataGridView
        Me.itensFirma1DataGridView.AllowUserToAddRows = False
        Me.itensFirma1DataGridView.AllowUserToDeleteRows = False
        Me.itensFirma1DataGridView.ReadOnly = True
        Me.itensFirma1DataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.itensFirma1DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.itensFirma1DataGridView.Location = New System.Drawing.Point(385, 50)
        Me.itensFirma1DataGridView.Name = "itensFirma1DataGridView"
        Me.itensFirma1DataGridView.Size = New System.Drawing.Size(368, 400)
        Me.itensFirma1DataGridView.TabIndex = 4
        'situacaoLabel
        Me.situacaoLabel.Location = New System.Drawing.Point(7, 458)
        Me.situacaoLabel.Name = "situacaoLabel"
        Me.situacaoLabel.Size = New System.Drawing.Size(746, 16)
        Me.situacaoLabel.TabIndex = 5
        Me.situacaoLabel.Text = ""
        'RelacaoItemForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.firma2Label)
        Me.Controls.Add(Me.firma1Label)
        Me.Controls.Add(Me.itensFirma2DataGridView)
        Me.Controls.Add(Me.itensFirma1DataGridView)
        Me.Controls.Add(Me.situacaoLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "RelacaoItemForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relação de itens entre firmas [RelacaoItemForm]"
        CType(Me.itensFirma2DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.itensFirma1DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents cancelarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents firma2Label As System.Windows.Forms.Label
    Friend WithEvents firma1Label As System.Windows.Forms.Label
    Friend WithEvents itensFirma2DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents itensFirma1DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents situacaoLabel As System.Windows.Forms.Label
End Class

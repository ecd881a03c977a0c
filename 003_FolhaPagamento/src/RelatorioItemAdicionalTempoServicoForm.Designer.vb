<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RelatorioItemAdicionalTempoServicoForm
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
        Me.consultarButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.itemTextBox = New System.Windows.Forms.TextBox()
        Me.itemLabel = New System.Windows.Forms.Label()
        Me.descricaoItemTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoItemLabel = New System.Windows.Forms.Label()
        Me.mesTextBox = New System.Windows.Forms.TextBox()
        Me.mesLabel = New System.Windows.Forms.Label()
        Me.anoTextBox = New System.Windows.Forms.TextBox()
        Me.anoLabel = New System.Windows.Forms.Label()
        Me.funcionariosDataGridView = New System.Windows.Forms.DataGridView()
        Me.situacaoLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        CType(Me.funcionariosDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.consultarButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(700, 25)
        Me.botoesToolStrip.TabIndex = 0
        'consultarButton
        Me.consultarButton.Image = Global.FolhaPagamento.My.Resources.Resources.pesquisarButton
        Me.consultarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.consultarButton.Name = "consultarButton"
        Me.consultarButton.Size = New System.Drawing.Size(104, 22)
        Me.consultarButton.Text = "&Consultar"
        'imprimirButton
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(96, 22)
        Me.imprimirButton.Text = "&Imprimir"
        'itemLabel
        Me.itemLabel.AutoSize = True
        Me.itemLabel.Location = New System.Drawing.Point(7, 32)
        Me.itemLabel.Name = "itemLabel"
        Me.itemLabel.Text = "Item*"
        'itemTextBox
        Me.itemTextBox.MaxLength = 4
        Me.itemTextBox.Location = New System.Drawing.Point(7, 48)
        Me.itemTextBox.Name = "itemTextBox"
        Me.itemTextBox.Size = New System.Drawing.Size(60, 21)
        Me.itemTextBox.TabIndex = 2
        'descricaoItemLabel
        Me.descricaoItemLabel.AutoSize = True
        Me.descricaoItemLabel.Location = New System.Drawing.Point(72, 32)
        Me.descricaoItemLabel.Name = "descricaoItemLabel"
        Me.descricaoItemLabel.Text = "Descrição"
        'descricaoItemTextBox
        Me.descricaoItemTextBox.ReadOnly = True
        Me.descricaoItemTextBox.Location = New System.Drawing.Point(72, 48)
        Me.descricaoItemTextBox.Name = "descricaoItemTextBox"
        Me.descricaoItemTextBox.Size = New System.Drawing.Size(300, 21)
        Me.descricaoItemTextBox.TabIndex = 4
        'mesLabel
        Me.mesLabel.AutoSize = True
        Me.mesLabel.Location = New System.Drawing.Point(380, 32)
        Me.mesLabel.Name = "mesLabel"
        Me.mesLabel.Text = "Mês*"
        'mesTextBox
        Me.mesTextBox.MaxLength = 2
        Me.mesTextBox.Location = New System.Drawing.Point(380, 48)
        Me.mesTextBox.Name = "mesTextBox"
        Me.mesTextBox.Size = New System.Drawing.Size(35, 21)
        Me.mesTextBox.TabIndex = 6
        'anoLabel
        Me.anoLabel.AutoSize = True
        Me.anoLabel.Location = New System.Drawing.Point(420, 32)
        Me.anoLabel.Name = "anoLabel"
        Me.anoLabel.Text = "Ano*"
        'anoTextBox
        Me.anoTextBox.MaxLength = 4
        Me.anoTextBox.Location = New System.Drawing.Point(420, 48)
        Me.anoTextBox.Name = "anoTextBox"
        Me.anoTextBox.Size = New System.Drawing.Size(50, 21)
        Me.anoTextBox.TabIndex = 8
        'funcionariosDataGridView
        Me.funcionariosDataGridView.AllowUserToAddRows = False
        Me.funcionariosDataGridView.AllowUserToDeleteRows = False
        Me.funcionariosDataGridView.ReadOnly = True
        Me.funcionariosDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.funcionariosDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.funcionariosDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.funcionariosDataGridView.Location = New System.Drawing.Point(7, 76)
        Me.funcionariosDataGridView.Name = "funcionariosDataGridView"
        Me.funcionariosDataGridView.Size = New System.Drawing.Size(686, 356)
        Me.funcionariosDataGridView.TabIndex = 9
        'situacaoLabel
        Me.situacaoLabel.Location = New System.Drawing.Point(7, 438)
        Me.situacaoLabel.Name = "situacaoLabel"
        Me.situacaoLabel.Size = New System.Drawing.Size(686, 16)
        Me.situacaoLabel.TabIndex = 10
        Me.situacaoLabel.Text = ""
        'RelatorioItemAdicionalTempoServicoForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 460)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.itemTextBox)
        Me.Controls.Add(Me.itemLabel)
        Me.Controls.Add(Me.descricaoItemTextBox)
        Me.Controls.Add(Me.descricaoItemLabel)
        Me.Controls.Add(Me.mesTextBox)
        Me.Controls.Add(Me.mesLabel)
        Me.Controls.Add(Me.anoTextBox)
        Me.Controls.Add(Me.anoLabel)
        Me.Controls.Add(Me.funcionariosDataGridView)
        Me.Controls.Add(Me.situacaoLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "RelatorioItemAdicionalTempoServicoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório de item de adicional por tempo de serviço [RelatorioItemAdicionalTempoServicoForm]"
        CType(Me.funcionariosDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents consultarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents itemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents itemLabel As System.Windows.Forms.Label
    Friend WithEvents descricaoItemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoItemLabel As System.Windows.Forms.Label
    Friend WithEvents mesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents mesLabel As System.Windows.Forms.Label
    Friend WithEvents anoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents anoLabel As System.Windows.Forms.Label
    Friend WithEvents funcionariosDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents situacaoLabel As System.Windows.Forms.Label
End Class

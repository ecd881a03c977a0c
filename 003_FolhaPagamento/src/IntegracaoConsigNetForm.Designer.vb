<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IntegracaoConsigNetForm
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
        Me.carregarButton = New System.Windows.Forms.ToolStripButton()
        Me.importarButton = New System.Windows.Forms.ToolStripButton()
        Me.gerarDadosButton = New System.Windows.Forms.ToolStripButton()
        Me.gerarDescontosButton = New System.Windows.Forms.ToolStripButton()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.integracaoDataGridView = New System.Windows.Forms.DataGridView()
        Me.integracaoProgressBar = New System.Windows.Forms.ProgressBar()
        Me.situacaoLabel = New System.Windows.Forms.Label()
        Me.botoesToolStrip.SuspendLayout()
        CType(Me.integracaoDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'botoesToolStrip
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.carregarButton, Me.importarButton, Me.gerarDadosButton, Me.gerarDescontosButton, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(800, 25)
        Me.botoesToolStrip.TabIndex = 0
        'carregarButton
        Me.carregarButton.Image = Global.FolhaPagamento.My.Resources.Resources.folder
        Me.carregarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.carregarButton.Name = "carregarButton"
        Me.carregarButton.Size = New System.Drawing.Size(160, 22)
        Me.carregarButton.Text = "&Carregar Retorno"
        'importarButton
        Me.importarButton.Image = Global.FolhaPagamento.My.Resources.Resources.import
        Me.importarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.importarButton.Name = "importarButton"
        Me.importarButton.Size = New System.Drawing.Size(96, 22)
        Me.importarButton.Text = "I&mportar"
        'gerarDadosButton
        Me.gerarDadosButton.Image = Global.FolhaPagamento.My.Resources.Resources.gerador
        Me.gerarDadosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.gerarDadosButton.Name = "gerarDadosButton"
        Me.gerarDadosButton.Size = New System.Drawing.Size(208, 22)
        Me.gerarDadosButton.Text = "&Gerar Dados Cadastrais"
        'gerarDescontosButton
        Me.gerarDescontosButton.Image = Global.FolhaPagamento.My.Resources.Resources.gerador
        Me.gerarDescontosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.gerarDescontosButton.Name = "gerarDescontosButton"
        Me.gerarDescontosButton.Size = New System.Drawing.Size(232, 22)
        Me.gerarDescontosButton.Text = "Gerar &Descontos Efetuados"
        'imprimirButton
        Me.imprimirButton.Image = Global.FolhaPagamento.My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(96, 22)
        Me.imprimirButton.Text = "&Imprimir"
        'integracaoDataGridView
        Me.integracaoDataGridView.AllowUserToAddRows = False
        Me.integracaoDataGridView.AllowUserToDeleteRows = False
        Me.integracaoDataGridView.ReadOnly = True
        Me.integracaoDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.integracaoDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.integracaoDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.integracaoDataGridView.Location = New System.Drawing.Point(7, 31)
        Me.integracaoDataGridView.Name = "integracaoDataGridView"
        Me.integracaoDataGridView.Size = New System.Drawing.Size(786, 360)
        Me.integracaoDataGridView.TabIndex = 1
        'integracaoProgressBar
        Me.integracaoProgressBar.Location = New System.Drawing.Point(7, 396)
        Me.integracaoProgressBar.Name = "integracaoProgressBar"
        Me.integracaoProgressBar.Size = New System.Drawing.Size(786, 18)
        Me.integracaoProgressBar.TabIndex = 2
        'situacaoLabel
        Me.situacaoLabel.Location = New System.Drawing.Point(7, 418)
        Me.situacaoLabel.Name = "situacaoLabel"
        Me.situacaoLabel.Size = New System.Drawing.Size(786, 16)
        Me.situacaoLabel.TabIndex = 3
        Me.situacaoLabel.Text = ""
        'IntegracaoConsigNetForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 440)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.integracaoDataGridView)
        Me.Controls.Add(Me.integracaoProgressBar)
        Me.Controls.Add(Me.situacaoLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "IntegracaoConsigNetForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Integração ConsigNet [IntegracaoConsigNetForm]"
        CType(Me.integracaoDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents carregarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents importarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents gerarDadosButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents gerarDescontosButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents integracaoDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents integracaoProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents situacaoLabel As System.Windows.Forms.Label
End Class

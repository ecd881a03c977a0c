<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrevidenciaComplementarForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrevidenciaComplementarForm))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.gerarButton = New System.Windows.Forms.ToolStripButton()
        Me.retornoButton = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.destinoTextBox = New System.Windows.Forms.TextBox()
        Me.caminhoEnvioButton = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.arquivoProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.migracaoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.percentualContribuicaoTextBox = New System.Windows.Forms.TextBox()
        Me.adesaoAutomaticaComboBox = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tipoLabel = New System.Windows.Forms.Label()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.botoesToolStrip.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.arquivoProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.principalPanel.SuspendLayout()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.gerarButton, Me.ToolStripSeparator1, Me.retornoButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(552, 25)
        Me.botoesToolStrip.TabIndex = 0
        Me.botoesToolStrip.Text = "ToolStrip1"
        '
        'gerarButton
        '
        Me.gerarButton.Image = My.Resources.Resources.add
        Me.gerarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.gerarButton.Name = "gerarButton"
        Me.gerarButton.Size = New System.Drawing.Size(54, 22)
        Me.gerarButton.Text = "&Gerar"
        '
        'retornoButton
        '
        Me.retornoButton.Image = My.Resources.Resources.import
        Me.retornoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.retornoButton.Name = "retornoButton"
        Me.retornoButton.Size = New System.Drawing.Size(96, 22)
        Me.retornoButton.Text = "Gerar &Retorno"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.destinoTextBox)
        Me.GroupBox4.Controls.Add(Me.caminhoEnvioButton)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 47)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(510, 63)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'destinoTextBox
        '
        Me.destinoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.destinoTextBox.Location = New System.Drawing.Point(9, 31)
        Me.destinoTextBox.Name = "destinoTextBox"
        Me.destinoTextBox.ReadOnly = True
        Me.destinoTextBox.Size = New System.Drawing.Size(447, 21)
        Me.destinoTextBox.TabIndex = 1
        '
        'caminhoEnvioButton
        '
        Me.caminhoEnvioButton.Image = My.Resources.Resources.yellowFolder
        Me.caminhoEnvioButton.Location = New System.Drawing.Point(459, 30)
        Me.caminhoEnvioButton.Name = "caminhoEnvioButton"
        Me.caminhoEnvioButton.Size = New System.Drawing.Size(43, 22)
        Me.caminhoEnvioButton.TabIndex = 2
        Me.caminhoEnvioButton.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Destino*"
        '
        'arquivoProgressBar
        '
        Me.arquivoProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.arquivoProgressBar.Location = New System.Drawing.Point(-1, 131)
        Me.arquivoProgressBar.Name = "arquivoProgressBar"
        Me.arquivoProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
        Me.arquivoProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.arquivoProgressBar.Properties.ShowTitle = True
        Me.arquivoProgressBar.Size = New System.Drawing.Size(527, 18)
        Me.arquivoProgressBar.TabIndex = 5
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.migracaoComboBox)
        Me.principalPanel.Controls.Add(Me.Label1)
        Me.principalPanel.Controls.Add(Me.percentualContribuicaoTextBox)
        Me.principalPanel.Controls.Add(Me.adesaoAutomaticaComboBox)
        Me.principalPanel.Controls.Add(Me.Label10)
        Me.principalPanel.Controls.Add(Me.tipoLabel)
        Me.principalPanel.Controls.Add(Me.ProgressBarControl1)
        Me.principalPanel.Controls.Add(Me.arquivoProgressBar)
        Me.principalPanel.Controls.Add(Me.GroupBox4)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(527, 150)
        Me.principalPanel.TabIndex = 9
        '
        'migracaoComboBox
        '
        Me.migracaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.migracaoComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.migracaoComboBox.FormattingEnabled = True
        Me.migracaoComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.migracaoComboBox.Location = New System.Drawing.Point(272, 23)
        Me.migracaoComboBox.Name = "migracaoComboBox"
        Me.migracaoComboBox.Size = New System.Drawing.Size(116, 21)
        Me.migracaoComboBox.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(269, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Migração*"
        '
        'percentualContribuicaoTextBox
        '
        Me.percentualContribuicaoTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.percentualContribuicaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percentualContribuicaoTextBox.Location = New System.Drawing.Point(9, 23)
        Me.percentualContribuicaoTextBox.MaxLength = 5
        Me.percentualContribuicaoTextBox.Name = "percentualContribuicaoTextBox"
        Me.percentualContribuicaoTextBox.Size = New System.Drawing.Size(135, 21)
        Me.percentualContribuicaoTextBox.TabIndex = 16
        Me.percentualContribuicaoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'adesaoAutomaticaComboBox
        '
        Me.adesaoAutomaticaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.adesaoAutomaticaComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.adesaoAutomaticaComboBox.FormattingEnabled = True
        Me.adesaoAutomaticaComboBox.Items.AddRange(New Object() {"Sim", "Não"})
        Me.adesaoAutomaticaComboBox.Location = New System.Drawing.Point(150, 23)
        Me.adesaoAutomaticaComboBox.Name = "adesaoAutomaticaComboBox"
        Me.adesaoAutomaticaComboBox.Size = New System.Drawing.Size(116, 21)
        Me.adesaoAutomaticaComboBox.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(142, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Percentual de Contribuição*"
        '
        'tipoLabel
        '
        Me.tipoLabel.AutoSize = True
        Me.tipoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoLabel.Location = New System.Drawing.Point(147, 6)
        Me.tipoLabel.Name = "tipoLabel"
        Me.tipoLabel.Size = New System.Drawing.Size(106, 13)
        Me.tipoLabel.TabIndex = 17
        Me.tipoLabel.Text = "Adesão Automática*"
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl1.Location = New System.Drawing.Point(-1, 115)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.LookAndFeel.SkinName = "VS2010"
        Me.ProgressBarControl1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl1.Size = New System.Drawing.Size(527, 13)
        Me.ProgressBarControl1.TabIndex = 7
        '
        'PrevidenciaComplementarForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(552, 191)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PrevidenciaComplementarForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Previdência Complementar  [PrevidenciaComplementarForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.arquivoProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents gerarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents retornoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents destinoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents caminhoEnvioButton As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents arquivoProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents migracaoComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents percentualContribuicaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents adesaoAutomaticaComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents tipoLabel As System.Windows.Forms.Label
End Class

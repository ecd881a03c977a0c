<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportarFaixaSalarialExcelForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportarFaixaSalarialExcelForm))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.gerarButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.caminhoTextBox = New System.Windows.Forms.TextBox()
        Me.buscarCaminhoButton = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.progressPanel1 = New DevExpress.XtraWaitForm.ProgressPanel()
        Me.progressBar = New System.Windows.Forms.ProgressBar()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.gerarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(543, 25)
        Me.botoesToolStrip.TabIndex = 48
        '
        'gerarButton
        '
        Me.gerarButton.Image = Global.FolhaPagamento.My.Resources.Resources.excel1
        Me.gerarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.gerarButton.Name = "gerarButton"
        Me.gerarButton.Size = New System.Drawing.Size(103, 22)
        Me.gerarButton.Text = "&Importar Excel"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.progressBar)
        Me.principalPanel.Controls.Add(Me.caminhoTextBox)
        Me.principalPanel.Controls.Add(Me.buscarCaminhoButton)
        Me.principalPanel.Controls.Add(Me.Label4)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(12, 27)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(520, 68)
        Me.principalPanel.TabIndex = 46
        '
        'caminhoTextBox
        '
        Me.caminhoTextBox.Location = New System.Drawing.Point(9, 24)
        Me.caminhoTextBox.MaxLength = 32767
        Me.caminhoTextBox.Name = "caminhoTextBox"
        Me.caminhoTextBox.Size = New System.Drawing.Size(473, 21)
        Me.caminhoTextBox.TabIndex = 389
        '
        'buscarCaminhoButton
        '
        Me.buscarCaminhoButton.Image = Global.FolhaPagamento.My.Resources.Resources.yellowFolder
        Me.buscarCaminhoButton.Location = New System.Drawing.Point(484, 23)
        Me.buscarCaminhoButton.Name = "buscarCaminhoButton"
        Me.buscarCaminhoButton.Size = New System.Drawing.Size(27, 23)
        Me.buscarCaminhoButton.TabIndex = 390
        Me.buscarCaminhoButton.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 388
        Me.Label4.Text = "Caminho Arquivo"
        '
        'progressPanel1
        '
        Me.progressPanel1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.progressPanel1.Appearance.ForeColor = System.Drawing.Color.White
        Me.progressPanel1.Appearance.Options.UseBackColor = True
        Me.progressPanel1.Appearance.Options.UseForeColor = True
        Me.progressPanel1.AppearanceCaption.BackColor = System.Drawing.Color.White
        Me.progressPanel1.AppearanceCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 57.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.progressPanel1.AppearanceCaption.FontSizeDelta = 2
        Me.progressPanel1.AppearanceCaption.ForeColor = System.Drawing.Color.White
        Me.progressPanel1.AppearanceCaption.Options.UseBackColor = True
        Me.progressPanel1.AppearanceCaption.Options.UseBorderColor = True
        Me.progressPanel1.AppearanceCaption.Options.UseFont = True
        Me.progressPanel1.AppearanceCaption.Options.UseForeColor = True
        Me.progressPanel1.AppearanceCaption.Options.UseTextOptions = True
        Me.progressPanel1.AppearanceDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.25!)
        Me.progressPanel1.AppearanceDescription.FontSizeDelta = 1
        Me.progressPanel1.AppearanceDescription.ForeColor = System.Drawing.Color.White
        Me.progressPanel1.AppearanceDescription.Options.UseBorderColor = True
        Me.progressPanel1.AppearanceDescription.Options.UseFont = True
        Me.progressPanel1.AppearanceDescription.Options.UseForeColor = True
        Me.progressPanel1.AppearanceDescription.Options.UseTextOptions = True
        Me.progressPanel1.BarAnimationElementThickness = 2
        Me.progressPanel1.Caption = "Gerando CSV..."
        Me.progressPanel1.ContentAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.progressPanel1.Description = "Por favor, aguarde..."
        Me.progressPanel1.ImageHorzOffset = 20
        Me.progressPanel1.Location = New System.Drawing.Point(697, 42)
        Me.progressPanel1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.progressPanel1.Name = "progressPanel1"
        Me.progressPanel1.Size = New System.Drawing.Size(413, 136)
        Me.progressPanel1.TabIndex = 47
        Me.progressPanel1.Text = "progressPanel1"
        Me.progressPanel1.WaitAnimationType = DevExpress.Utils.Animation.WaitingAnimatorType.Ring
        '
        'progressBar
        '
        Me.progressBar.Location = New System.Drawing.Point(9, 48)
        Me.progressBar.Name = "progressBar"
        Me.progressBar.Size = New System.Drawing.Size(502, 13)
        Me.progressBar.TabIndex = 391
        '
        'ImportarFaixaSalarialExcelForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(543, 105)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.progressPanel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ImportarFaixaSalarialExcelForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importat Faixa Salarial  [ImportarFaixaSalarialExcelForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents gerarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents progressPanel1 As DevExpress.XtraWaitForm.ProgressPanel
    Friend WithEvents caminhoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents buscarCaminhoButton As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents progressBar As System.Windows.Forms.ProgressBar
End Class

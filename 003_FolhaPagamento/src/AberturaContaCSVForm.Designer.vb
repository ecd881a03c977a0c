<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AberturaContaCSVForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AberturaContaCSVForm))
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.SelecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.ajudaButton = New System.Windows.Forms.ToolStripSeparator()
        Me.GerarButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.informacaoLabel = New System.Windows.Forms.Label()
        Me.GeradorProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.modeloGroupBox = New System.Windows.Forms.GroupBox()
        Me.BBRadioButton = New System.Windows.Forms.RadioButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.botoesToolStrip.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        CType(Me.GeradorProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.modeloGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelecaoButton, Me.ajudaButton, Me.GerarButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(426, 25)
        Me.botoesToolStrip.TabIndex = 46
        '
        'SelecaoButton
        '
        Me.SelecaoButton.Image = My.Resources.Resources.selecaoButton
        Me.SelecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SelecaoButton.Name = "SelecaoButton"
        Me.SelecaoButton.Size = New System.Drawing.Size(67, 22)
        Me.SelecaoButton.Text = "&Seleção"
        '
        'ajudaButton
        '
        Me.ajudaButton.Name = "ajudaButton"
        Me.ajudaButton.Size = New System.Drawing.Size(6, 25)
        '
        'GerarButton
        '
        Me.GerarButton.Enabled = False
        Me.GerarButton.Image = My.Resources.Resources.excel1
        Me.GerarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GerarButton.Name = "GerarButton"
        Me.GerarButton.Size = New System.Drawing.Size(79, 22)
        Me.GerarButton.Text = "&Gerar CSV"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.informacaoLabel)
        Me.principalPanel.Controls.Add(Me.GeradorProgressBar)
        Me.principalPanel.Controls.Add(Me.Label2)
        Me.principalPanel.Controls.Add(Me.Label1)
        Me.principalPanel.Controls.Add(Me.modeloGroupBox)
        Me.principalPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalPanel.Location = New System.Drawing.Point(13, 29)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(399, 141)
        Me.principalPanel.TabIndex = 47
        '
        'informacaoLabel
        '
        Me.informacaoLabel.Location = New System.Drawing.Point(3, 104)
        Me.informacaoLabel.Name = "informacaoLabel"
        Me.informacaoLabel.Size = New System.Drawing.Size(369, 13)
        Me.informacaoLabel.TabIndex = 31
        Me.informacaoLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GeradorProgressBar
        '
        Me.GeradorProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GeradorProgressBar.Location = New System.Drawing.Point(6, 119)
        Me.GeradorProgressBar.Name = "GeradorProgressBar"
        Me.GeradorProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
        Me.GeradorProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GeradorProgressBar.Size = New System.Drawing.Size(385, 17)
        Me.GeradorProgressBar.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(258, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "2. Clique no Botão Gerar CSV."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(386, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "1. Selecione os funcionários que deseja gerar informações para exportação."
        '
        'modeloGroupBox
        '
        Me.modeloGroupBox.Controls.Add(Me.BBRadioButton)
        Me.modeloGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.modeloGroupBox.Name = "modeloGroupBox"
        Me.modeloGroupBox.Size = New System.Drawing.Size(385, 55)
        Me.modeloGroupBox.TabIndex = 0
        Me.modeloGroupBox.TabStop = False
        Me.modeloGroupBox.Text = "Modelo do Arquivo"
        '
        'BBRadioButton
        '
        Me.BBRadioButton.AutoSize = True
        Me.BBRadioButton.Location = New System.Drawing.Point(7, 21)
        Me.BBRadioButton.Name = "BBRadioButton"
        Me.BBRadioButton.Size = New System.Drawing.Size(97, 17)
        Me.BBRadioButton.TabIndex = 0
        Me.BBRadioButton.TabStop = True
        Me.BBRadioButton.Text = "Banco do Brasil"
        Me.BBRadioButton.UseVisualStyleBackColor = True
        '
        'AberturaContaCSVForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(426, 183)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AberturaContaCSVForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abertura de Conta Massiva [AberturaContaCSVForm]"
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        CType(Me.GeradorProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.modeloGroupBox.ResumeLayout(False)
        Me.modeloGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ajudaButton As System.Windows.Forms.ToolStripSeparator
    Private WithEvents GerarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents modeloGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents BBRadioButton As System.Windows.Forms.RadioButton
    Private WithEvents SelecaoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents GeradorProgressBar As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents informacaoLabel As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class

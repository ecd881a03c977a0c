<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrabalhadorJornadaForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrabalhadorJornadaForm))
        Me.descricaoJornadaTextBox = New System.Windows.Forms.TextBox()
        Me.jornadaTextBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.arquivoProgressBar = New DevExpress.XtraEditors.ProgressBarControl()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.dispensadoCheckBox = New System.Windows.Forms.CheckBox()
        Me.submetidoCheckBox = New System.Windows.Forms.CheckBox()
        Me.funcionarioLabel = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.alterarButton = New System.Windows.Forms.ToolStripButton()
        Me.selecaoButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel.SuspendLayout()
        CType(Me.arquivoProgressBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'descricaoJornadaTextBox
        '
        Me.descricaoJornadaTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoJornadaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoJornadaTextBox.Location = New System.Drawing.Point(66, 42)
        Me.descricaoJornadaTextBox.MaxLength = 255
        Me.descricaoJornadaTextBox.Name = "descricaoJornadaTextBox"
        Me.descricaoJornadaTextBox.ReadOnly = True
        Me.descricaoJornadaTextBox.Size = New System.Drawing.Size(503, 21)
        Me.descricaoJornadaTextBox.TabIndex = 7
        '
        'jornadaTextBox
        '
        Me.jornadaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.jornadaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jornadaTextBox.Location = New System.Drawing.Point(9, 42)
        Me.jornadaTextBox.MaxLength = 8
        Me.jornadaTextBox.Name = "jornadaTextBox"
        Me.jornadaTextBox.Size = New System.Drawing.Size(54, 21)
        Me.jornadaTextBox.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(455, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "* Campos obrigatórios"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(6, 25)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(112, 13)
        Me.label1.TabIndex = 4
        Me.label1.Text = "Jornada de Trabalho*"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.arquivoProgressBar)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Controls.Add(Me.dispensadoCheckBox)
        Me.principalPanel.Controls.Add(Me.descricaoJornadaTextBox)
        Me.principalPanel.Controls.Add(Me.jornadaTextBox)
        Me.principalPanel.Controls.Add(Me.submetidoCheckBox)
        Me.principalPanel.Controls.Add(Me.funcionarioLabel)
        Me.principalPanel.Controls.Add(Me.LabelControl3)
        Me.principalPanel.Controls.Add(Me.Label7)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(581, 107)
        Me.principalPanel.TabIndex = 10
        '
        'arquivoProgressBar
        '
        Me.arquivoProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.arquivoProgressBar.Location = New System.Drawing.Point(-1, 88)
        Me.arquivoProgressBar.Name = "arquivoProgressBar"
        Me.arquivoProgressBar.Properties.LookAndFeel.SkinName = "VS2010"
        Me.arquivoProgressBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.arquivoProgressBar.Properties.ShowTitle = True
        Me.arquivoProgressBar.Size = New System.Drawing.Size(581, 18)
        Me.arquivoProgressBar.TabIndex = 29
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(579, 105)
        Me.ShapeContainer1.TabIndex = 28
        Me.ShapeContainer1.TabStop = False
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(574, 87)
        '
        'dispensadoCheckBox
        '
        Me.dispensadoCheckBox.AutoSize = True
        Me.dispensadoCheckBox.Location = New System.Drawing.Point(9, 69)
        Me.dispensadoCheckBox.Name = "dispensadoCheckBox"
        Me.dispensadoCheckBox.Size = New System.Drawing.Size(178, 17)
        Me.dispensadoCheckBox.TabIndex = 24
        Me.dispensadoCheckBox.Text = "Dispensado do Cartão de Ponto"
        Me.dispensadoCheckBox.UseVisualStyleBackColor = True
        '
        'submetidoCheckBox
        '
        Me.submetidoCheckBox.AutoSize = True
        Me.submetidoCheckBox.Location = New System.Drawing.Point(193, 69)
        Me.submetidoCheckBox.Name = "submetidoCheckBox"
        Me.submetidoCheckBox.Size = New System.Drawing.Size(183, 17)
        Me.submetidoCheckBox.TabIndex = 27
        Me.submetidoCheckBox.Text = "Submetido a Horário de Trabalho"
        Me.submetidoCheckBox.UseVisualStyleBackColor = True
        Me.submetidoCheckBox.Visible = False
        '
        'funcionarioLabel
        '
        Me.funcionarioLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.funcionarioLabel.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.funcionarioLabel.Appearance.Options.UseFont = True
        Me.funcionarioLabel.Appearance.Options.UseForeColor = True
        Me.funcionarioLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.funcionarioLabel.Location = New System.Drawing.Point(74, 5)
        Me.funcionarioLabel.Name = "funcionarioLabel"
        Me.funcionarioLabel.Size = New System.Drawing.Size(495, 13)
        Me.funcionarioLabel.TabIndex = 26
        Me.funcionarioLabel.Text = "..."
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl3.Location = New System.Drawing.Point(9, 5)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl3.TabIndex = 25
        Me.LabelControl3.Text = "Funcionário:"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'salvarButton
        '
        Me.salvarButton.Image = Global.FolhaPagamento.My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        Me.salvarButton.ToolTipText = "Salvar (Alt+S)"
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.alterarButton, Me.toolStripSeparator1, Me.salvarButton, Me.selecaoButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(608, 25)
        Me.botoesToolStrip.TabIndex = 9
        '
        'alterarButton
        '
        Me.alterarButton.Image = Global.FolhaPagamento.My.Resources.Resources.alterarButton
        Me.alterarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.alterarButton.Name = "alterarButton"
        Me.alterarButton.Size = New System.Drawing.Size(60, 22)
        Me.alterarButton.Text = "&Alterar"
        Me.alterarButton.Visible = False
        '
        'selecaoButton
        '
        Me.selecaoButton.Image = Global.FolhaPagamento.My.Resources.Resources.selecaoButton
        Me.selecaoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selecaoButton.Name = "selecaoButton"
        Me.selecaoButton.Size = New System.Drawing.Size(64, 22)
        Me.selecaoButton.Text = "&Seleção"
        '
        'TrabalhadorJornadaForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 147)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "TrabalhadorJornadaForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Jornada / Cartão de Ponto  [TrabalhadorJornadaForm]"
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        CType(Me.arquivoProgressBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents descricaoJornadaTextBox As System.Windows.Forms.TextBox
    Private WithEvents jornadaTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents dispensadoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents funcionarioLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Private WithEvents alterarButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents submetidoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents selecaoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents arquivoProgressBar As DevExpress.XtraEditors.ProgressBarControl
End Class

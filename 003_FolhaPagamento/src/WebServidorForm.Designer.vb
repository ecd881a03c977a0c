<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WebServidorForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WebServidorForm))
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.salvarButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.hostTextBox = New System.Windows.Forms.TextBox()
        Me.bancoDadosTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.userTextBox = New System.Windows.Forms.TextBox()
        Me.passwordTextBox = New System.Windows.Forms.TextBox()
        Me.portaTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.principalFrame = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.botoesToolStrip.SuspendLayout
        Me.principalPanel.SuspendLayout
        Me.SuspendLayout
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.salvarButton, Me.toolStripSeparator1})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(481, 25)
        Me.botoesToolStrip.TabIndex = 0
        '
        'salvarButton
        '
        Me.salvarButton.Image = My.Resources.Resources.salvarButton
        Me.salvarButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.salvarButton.Name = "salvarButton"
        Me.salvarButton.Size = New System.Drawing.Size(57, 22)
        Me.salvarButton.Text = "&Salvar"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'hostTextBox
        '
        Me.hostTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.hostTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.hostTextBox.Location = New System.Drawing.Point(111, 22)
        Me.hostTextBox.MaxLength = 100
        Me.hostTextBox.Name = "hostTextBox"
        Me.hostTextBox.Size = New System.Drawing.Size(188, 21)
        Me.hostTextBox.TabIndex = 4
        '
        'bancoDadosTextBox
        '
        Me.bancoDadosTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.bancoDadosTextBox.Location = New System.Drawing.Point(305, 22)
        Me.bancoDadosTextBox.MaxLength = 50
        Me.bancoDadosTextBox.Name = "bancoDadosTextBox"
        Me.bancoDadosTextBox.Size = New System.Drawing.Size(141, 21)
        Me.bancoDadosTextBox.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.Location = New System.Drawing.Point(337, 90)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "* Campos obrigatórios"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(108, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Host name/IP*"
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.userTextBox)
        Me.principalPanel.Controls.Add(Me.passwordTextBox)
        Me.principalPanel.Controls.Add(Me.portaTextBox)
        Me.principalPanel.Controls.Add(Me.Label4)
        Me.principalPanel.Controls.Add(Me.Label5)
        Me.principalPanel.Controls.Add(Me.Label6)
        Me.principalPanel.Controls.Add(Me.hostTextBox)
        Me.principalPanel.Controls.Add(Me.bancoDadosTextBox)
        Me.principalPanel.Controls.Add(Me.nomeTextBox)
        Me.principalPanel.Controls.Add(Me.Label10)
        Me.principalPanel.Controls.Add(Me.Label3)
        Me.principalPanel.Controls.Add(Me.label1)
        Me.principalPanel.Controls.Add(Me.label2)
        Me.principalPanel.Controls.Add(Me.ShapeContainer1)
        Me.principalPanel.Location = New System.Drawing.Point(12, 29)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(456, 108)
        Me.principalPanel.TabIndex = 13
        '
        'userTextBox
        '
        Me.userTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.userTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.userTextBox.Location = New System.Drawing.Point(45, 65)
        Me.userTextBox.MaxLength = 50
        Me.userTextBox.Name = "userTextBox"
        Me.userTextBox.Size = New System.Drawing.Size(254, 21)
        Me.userTextBox.TabIndex = 10
        '
        'passwordTextBox
        '
        Me.passwordTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.passwordTextBox.Location = New System.Drawing.Point(305, 65)
        Me.passwordTextBox.MaxLength = 50
        Me.passwordTextBox.Name = "passwordTextBox"
        Me.passwordTextBox.Size = New System.Drawing.Size(141, 21)
        Me.passwordTextBox.TabIndex = 13
        Me.passwordTextBox.UseSystemPasswordChar = true
        '
        'portaTextBox
        '
        Me.portaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.portaTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.portaTextBox.Location = New System.Drawing.Point(9, 65)
        Me.portaTextBox.MaxLength = 5
        Me.portaTextBox.Name = "portaTextBox"
        Me.portaTextBox.Size = New System.Drawing.Size(30, 21)
        Me.portaTextBox.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.Location = New System.Drawing.Point(42, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "User name*"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Porta*"
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.Location = New System.Drawing.Point(302, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Password*"
        '
        'nomeTextBox
        '
        Me.nomeTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.nomeTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.nomeTextBox.Location = New System.Drawing.Point(9, 22)
        Me.nomeTextBox.MaxLength = 50
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.Size = New System.Drawing.Size(96, 21)
        Me.nomeTextBox.TabIndex = 2
        '
        'label1
        '
        Me.label1.AutoSize = true
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.label1.Location = New System.Drawing.Point(6, 6)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(99, 13)
        Me.label1.TabIndex = 1
        Me.label1.Text = "Nome da conexão*"
        '
        'label2
        '
        Me.label2.AutoSize = true
        Me.label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.label2.Location = New System.Drawing.Point(303, 6)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(89, 13)
        Me.label2.TabIndex = 5
        Me.label2.Text = "Banco de dados*"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.principalFrame})
        Me.ShapeContainer1.Size = New System.Drawing.Size(454, 106)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = false
        '
        'principalFrame
        '
        Me.principalFrame.BorderColor = System.Drawing.Color.Transparent
        Me.principalFrame.Location = New System.Drawing.Point(2, 2)
        Me.principalFrame.Name = "principalFrame"
        Me.principalFrame.SelectionColor = System.Drawing.Color.Transparent
        Me.principalFrame.Size = New System.Drawing.Size(449, 101)
        '
        'WebServidorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(481, 149)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.Name = "WebServidorForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuração do Servidor  [WebServidorForm]"
        Me.botoesToolStrip.ResumeLayout(false)
        Me.botoesToolStrip.PerformLayout
        Me.principalPanel.ResumeLayout(false)
        Me.principalPanel.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents salvarButton As System.Windows.Forms.ToolStripButton
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents hostTextBox As System.Windows.Forms.TextBox
    Private WithEvents bancoDadosTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents userTextBox As System.Windows.Forms.TextBox
    Private WithEvents passwordTextBox As System.Windows.Forms.TextBox
    Private WithEvents portaTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents principalFrame As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class

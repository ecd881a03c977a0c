<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRelFaltasAfast
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRelFaltasAfast))
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.mesComboBox = New System.Windows.Forms.ComboBox()
        Me.exercicioComboBox = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.localTrabalhoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoLocalTrabalhoTextBox = New System.Windows.Forms.TextBox()
        Me.rhControleTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoRhControleTextBox = New System.Windows.Forms.TextBox()
        Me.funcaoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoFuncaoTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.funcionarioTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.descricaoFuncionarioTextBox = New System.Windows.Forms.TextBox()
        Me.botoesToolStrip = New System.Windows.Forms.ToolStrip()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.imprimirButton = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel.SuspendLayout()
        Me.botoesToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'principalPanel
        '
        Me.principalPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.principalPanel.Controls.Add(Me.mesComboBox)
        Me.principalPanel.Controls.Add(Me.exercicioComboBox)
        Me.principalPanel.Controls.Add(Me.Label7)
        Me.principalPanel.Controls.Add(Me.Label8)
        Me.principalPanel.Controls.Add(Me.localTrabalhoTextBox)
        Me.principalPanel.Controls.Add(Me.descricaoLocalTrabalhoTextBox)
        Me.principalPanel.Controls.Add(Me.rhControleTextBox)
        Me.principalPanel.Controls.Add(Me.descricaoRhControleTextBox)
        Me.principalPanel.Controls.Add(Me.funcaoTextBox)
        Me.principalPanel.Controls.Add(Me.descricaoFuncaoTextBox)
        Me.principalPanel.Controls.Add(Me.Label3)
        Me.principalPanel.Controls.Add(Me.Label2)
        Me.principalPanel.Controls.Add(Me.Label1)
        Me.principalPanel.Controls.Add(Me.funcionarioTextBox)
        Me.principalPanel.Controls.Add(Me.Label4)
        Me.principalPanel.Controls.Add(Me.descricaoFuncionarioTextBox)
        Me.principalPanel.Location = New System.Drawing.Point(12, 28)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(556, 240)
        Me.principalPanel.TabIndex = 23
        '
        'mesComboBox
        '
        Me.mesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mesComboBox.FormattingEnabled = True
        Me.mesComboBox.Location = New System.Drawing.Point(87, 25)
        Me.mesComboBox.Name = "mesComboBox"
        Me.mesComboBox.Size = New System.Drawing.Size(105, 21)
        Me.mesComboBox.TabIndex = 52
        '
        'exercicioComboBox
        '
        Me.exercicioComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.exercicioComboBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exercicioComboBox.FormattingEnabled = True
        Me.exercicioComboBox.Location = New System.Drawing.Point(11, 25)
        Me.exercicioComboBox.Name = "exercicioComboBox"
        Me.exercicioComboBox.Size = New System.Drawing.Size(70, 21)
        Me.exercicioComboBox.TabIndex = 54
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(84, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Mês"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "Exercício"
        '
        'localTrabalhoTextBox
        '
        Me.localTrabalhoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.localTrabalhoTextBox.Location = New System.Drawing.Point(11, 157)
        Me.localTrabalhoTextBox.MaxLength = 8
        Me.localTrabalhoTextBox.Name = "localTrabalhoTextBox"
        Me.localTrabalhoTextBox.Size = New System.Drawing.Size(61, 21)
        Me.localTrabalhoTextBox.TabIndex = 45
        '
        'descricaoLocalTrabalhoTextBox
        '
        Me.descricaoLocalTrabalhoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoLocalTrabalhoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoLocalTrabalhoTextBox.Location = New System.Drawing.Point(75, 157)
        Me.descricaoLocalTrabalhoTextBox.MaxLength = 255
        Me.descricaoLocalTrabalhoTextBox.Name = "descricaoLocalTrabalhoTextBox"
        Me.descricaoLocalTrabalhoTextBox.ReadOnly = True
        Me.descricaoLocalTrabalhoTextBox.Size = New System.Drawing.Size(466, 21)
        Me.descricaoLocalTrabalhoTextBox.TabIndex = 46
        '
        'rhControleTextBox
        '
        Me.rhControleTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rhControleTextBox.Location = New System.Drawing.Point(11, 201)
        Me.rhControleTextBox.MaxLength = 8
        Me.rhControleTextBox.Name = "rhControleTextBox"
        Me.rhControleTextBox.Size = New System.Drawing.Size(61, 21)
        Me.rhControleTextBox.TabIndex = 43
        '
        'descricaoRhControleTextBox
        '
        Me.descricaoRhControleTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoRhControleTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoRhControleTextBox.Location = New System.Drawing.Point(75, 201)
        Me.descricaoRhControleTextBox.MaxLength = 255
        Me.descricaoRhControleTextBox.Name = "descricaoRhControleTextBox"
        Me.descricaoRhControleTextBox.ReadOnly = True
        Me.descricaoRhControleTextBox.Size = New System.Drawing.Size(466, 21)
        Me.descricaoRhControleTextBox.TabIndex = 44
        '
        'funcaoTextBox
        '
        Me.funcaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcaoTextBox.Location = New System.Drawing.Point(11, 113)
        Me.funcaoTextBox.MaxLength = 8
        Me.funcaoTextBox.Name = "funcaoTextBox"
        Me.funcaoTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcaoTextBox.TabIndex = 41
        '
        'descricaoFuncaoTextBox
        '
        Me.descricaoFuncaoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncaoTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncaoTextBox.Location = New System.Drawing.Point(75, 113)
        Me.descricaoFuncaoTextBox.MaxLength = 255
        Me.descricaoFuncaoTextBox.Name = "descricaoFuncaoTextBox"
        Me.descricaoFuncaoTextBox.ReadOnly = True
        Me.descricaoFuncaoTextBox.Size = New System.Drawing.Size(466, 21)
        Me.descricaoFuncaoTextBox.TabIndex = 42
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "RH Controle"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Local de Trabalho"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Função"
        '
        'funcionarioTextBox
        '
        Me.funcionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.funcionarioTextBox.Location = New System.Drawing.Point(11, 69)
        Me.funcionarioTextBox.MaxLength = 8
        Me.funcionarioTextBox.Name = "funcionarioTextBox"
        Me.funcionarioTextBox.Size = New System.Drawing.Size(61, 21)
        Me.funcionarioTextBox.TabIndex = 30
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Funcionário"
        '
        'descricaoFuncionarioTextBox
        '
        Me.descricaoFuncionarioTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.descricaoFuncionarioTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoFuncionarioTextBox.Location = New System.Drawing.Point(75, 69)
        Me.descricaoFuncionarioTextBox.MaxLength = 255
        Me.descricaoFuncionarioTextBox.Name = "descricaoFuncionarioTextBox"
        Me.descricaoFuncionarioTextBox.ReadOnly = True
        Me.descricaoFuncionarioTextBox.Size = New System.Drawing.Size(466, 21)
        Me.descricaoFuncionarioTextBox.TabIndex = 31
        '
        'botoesToolStrip
        '
        Me.botoesToolStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.botoesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator1, Me.imprimirButton})
        Me.botoesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.botoesToolStrip.Name = "botoesToolStrip"
        Me.botoesToolStrip.Size = New System.Drawing.Size(584, 25)
        Me.botoesToolStrip.TabIndex = 50
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'imprimirButton
        '
        Me.imprimirButton.Image = My.Resources.Resources.imprimirButton
        Me.imprimirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(65, 22)
        Me.imprimirButton.Text = "&Imprimir"
        '
        'FrmRelFaltasAfast
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(584, 281)
        Me.Controls.Add(Me.botoesToolStrip)
        Me.Controls.Add(Me.principalPanel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(46, 159)
        Me.MaximizeBox = False
        Me.Name = "FrmRelFaltasAfast"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Faltas e Afastamentos  [FrmRelFaltasAfast]"
        Me.principalPanel.ResumeLayout(False)
        Me.principalPanel.PerformLayout()
        Me.botoesToolStrip.ResumeLayout(False)
        Me.botoesToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Private WithEvents botoesToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents imprimirButton As System.Windows.Forms.ToolStripButton
    Private WithEvents funcionarioTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents descricaoFuncionarioTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents funcaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoFuncaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents rhControleTextBox As System.Windows.Forms.TextBox
    Private WithEvents descricaoRhControleTextBox As System.Windows.Forms.TextBox
    Private WithEvents localTrabalhoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoLocalTrabalhoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents mesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents exercicioComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
End Class

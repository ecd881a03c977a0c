<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalculoPeriodosForm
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
        Me.funcionarioTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioLabel = New System.Windows.Forms.Label()
        Me.nomeTextBox = New System.Windows.Forms.TextBox()
        Me.nomeLabel = New System.Windows.Forms.Label()
        Me.periodoInicialTextBox = New System.Windows.Forms.TextBox()
        Me.periodoInicialLabel = New System.Windows.Forms.Label()
        Me.periodoFinalTextBox = New System.Windows.Forms.TextBox()
        Me.periodoFinalLabel = New System.Windows.Forms.Label()
        Me.calcularButton = New System.Windows.Forms.Button()
        Me.sairButton = New System.Windows.Forms.Button()
        Me.calculoProgressBar = New System.Windows.Forms.ProgressBar()
        Me.logListBox = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        'funcionarioLabel
        Me.funcionarioLabel.AutoSize = True
        Me.funcionarioLabel.Location = New System.Drawing.Point(10, 8)
        Me.funcionarioLabel.Name = "funcionarioLabel"
        Me.funcionarioLabel.Text = "Funcionário*"
        'funcionarioTextBox
        Me.funcionarioTextBox.MaxLength = 9
        Me.funcionarioTextBox.Location = New System.Drawing.Point(10, 24)
        Me.funcionarioTextBox.Name = "funcionarioTextBox"
        Me.funcionarioTextBox.Size = New System.Drawing.Size(80, 21)
        Me.funcionarioTextBox.TabIndex = 2
        'nomeLabel
        Me.nomeLabel.AutoSize = True
        Me.nomeLabel.Location = New System.Drawing.Point(95, 8)
        Me.nomeLabel.Name = "nomeLabel"
        Me.nomeLabel.Text = "Nome"
        'nomeTextBox
        Me.nomeTextBox.ReadOnly = True
        Me.nomeTextBox.Location = New System.Drawing.Point(95, 24)
        Me.nomeTextBox.Name = "nomeTextBox"
        Me.nomeTextBox.Size = New System.Drawing.Size(370, 21)
        Me.nomeTextBox.TabIndex = 4
        'periodoInicialLabel
        Me.periodoInicialLabel.AutoSize = True
        Me.periodoInicialLabel.Location = New System.Drawing.Point(10, 50)
        Me.periodoInicialLabel.Name = "periodoInicialLabel"
        Me.periodoInicialLabel.Text = "Período inicial* (MM/AAAA)"
        'periodoInicialTextBox
        Me.periodoInicialTextBox.MaxLength = 7
        Me.periodoInicialTextBox.Location = New System.Drawing.Point(10, 66)
        Me.periodoInicialTextBox.Name = "periodoInicialTextBox"
        Me.periodoInicialTextBox.Size = New System.Drawing.Size(100, 21)
        Me.periodoInicialTextBox.TabIndex = 6
        'periodoFinalLabel
        Me.periodoFinalLabel.AutoSize = True
        Me.periodoFinalLabel.Location = New System.Drawing.Point(180, 50)
        Me.periodoFinalLabel.Name = "periodoFinalLabel"
        Me.periodoFinalLabel.Text = "Período final* (MM/AAAA)"
        'periodoFinalTextBox
        Me.periodoFinalTextBox.MaxLength = 7
        Me.periodoFinalTextBox.Location = New System.Drawing.Point(180, 66)
        Me.periodoFinalTextBox.Name = "periodoFinalTextBox"
        Me.periodoFinalTextBox.Size = New System.Drawing.Size(100, 21)
        Me.periodoFinalTextBox.TabIndex = 8
        'calcularButton
        Me.calcularButton.Location = New System.Drawing.Point(290, 65)
        Me.calcularButton.Name = "calcularButton"
        Me.calcularButton.Size = New System.Drawing.Size(85, 23)
        Me.calcularButton.TabIndex = 9
        Me.calcularButton.Text = "&Calcular"
        Me.calcularButton.UseVisualStyleBackColor = True
        'sairButton
        Me.sairButton.Location = New System.Drawing.Point(380, 65)
        Me.sairButton.Name = "sairButton"
        Me.sairButton.Size = New System.Drawing.Size(85, 23)
        Me.sairButton.TabIndex = 10
        Me.sairButton.Text = "Sai&r"
        Me.sairButton.UseVisualStyleBackColor = True
        'calculoProgressBar
        Me.calculoProgressBar.Location = New System.Drawing.Point(10, 96)
        Me.calculoProgressBar.Name = "calculoProgressBar"
        Me.calculoProgressBar.Size = New System.Drawing.Size(455, 18)
        Me.calculoProgressBar.TabIndex = 11
        'logListBox
        Me.logListBox.Location = New System.Drawing.Point(10, 120)
        Me.logListBox.Name = "logListBox"
        Me.logListBox.Size = New System.Drawing.Size(455, 200)
        Me.logListBox.TabIndex = 12
        'CalculoPeriodosForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 330)
        Me.Controls.Add(Me.funcionarioTextBox)
        Me.Controls.Add(Me.funcionarioLabel)
        Me.Controls.Add(Me.nomeTextBox)
        Me.Controls.Add(Me.nomeLabel)
        Me.Controls.Add(Me.periodoInicialTextBox)
        Me.Controls.Add(Me.periodoInicialLabel)
        Me.Controls.Add(Me.periodoFinalTextBox)
        Me.Controls.Add(Me.periodoFinalLabel)
        Me.Controls.Add(Me.calcularButton)
        Me.Controls.Add(Me.sairButton)
        Me.Controls.Add(Me.calculoProgressBar)
        Me.Controls.Add(Me.logListBox)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "CalculoPeriodosForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cálculo por período [CalculoPeriodosForm]"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents funcionarioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents funcionarioLabel As System.Windows.Forms.Label
    Friend WithEvents nomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeLabel As System.Windows.Forms.Label
    Friend WithEvents periodoInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents periodoInicialLabel As System.Windows.Forms.Label
    Friend WithEvents periodoFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents periodoFinalLabel As System.Windows.Forms.Label
    Friend WithEvents calcularButton As System.Windows.Forms.Button
    Friend WithEvents sairButton As System.Windows.Forms.Button
    Friend WithEvents calculoProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents logListBox As System.Windows.Forms.ListBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImprimirComparaForm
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
        Me.funcionarioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioInicialLabel = New System.Windows.Forms.Label()
        Me.funcionarioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.funcionarioFinalLabel = New System.Windows.Forms.Label()
        Me.itemInicialTextBox = New System.Windows.Forms.TextBox()
        Me.itemInicialLabel = New System.Windows.Forms.Label()
        Me.itemFinalTextBox = New System.Windows.Forms.TextBox()
        Me.itemFinalLabel = New System.Windows.Forms.Label()
        Me.diferencaCheckBox = New System.Windows.Forms.CheckBox()
        Me.codigoRadioButton = New System.Windows.Forms.RadioButton()
        Me.nomeRadioButton = New System.Windows.Forms.RadioButton()
        Me.competenciaLabel = New System.Windows.Forms.Label()
        Me.imprimirButton = New System.Windows.Forms.Button()
        Me.sairButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        'funcionarioInicialLabel
        Me.funcionarioInicialLabel.AutoSize = True
        Me.funcionarioInicialLabel.Location = New System.Drawing.Point(10, 8)
        Me.funcionarioInicialLabel.Name = "funcionarioInicialLabel"
        Me.funcionarioInicialLabel.Text = "Funcionário de"
        'funcionarioInicialTextBox
        Me.funcionarioInicialTextBox.MaxLength = 9
        Me.funcionarioInicialTextBox.Location = New System.Drawing.Point(10, 24)
        Me.funcionarioInicialTextBox.Name = "funcionarioInicialTextBox"
        Me.funcionarioInicialTextBox.Size = New System.Drawing.Size(90, 21)
        Me.funcionarioInicialTextBox.TabIndex = 2
        'funcionarioFinalLabel
        Me.funcionarioFinalLabel.AutoSize = True
        Me.funcionarioFinalLabel.Location = New System.Drawing.Point(110, 8)
        Me.funcionarioFinalLabel.Name = "funcionarioFinalLabel"
        Me.funcionarioFinalLabel.Text = "até"
        'funcionarioFinalTextBox
        Me.funcionarioFinalTextBox.MaxLength = 9
        Me.funcionarioFinalTextBox.Location = New System.Drawing.Point(110, 24)
        Me.funcionarioFinalTextBox.Name = "funcionarioFinalTextBox"
        Me.funcionarioFinalTextBox.Size = New System.Drawing.Size(90, 21)
        Me.funcionarioFinalTextBox.TabIndex = 4
        'itemInicialLabel
        Me.itemInicialLabel.AutoSize = True
        Me.itemInicialLabel.Location = New System.Drawing.Point(215, 8)
        Me.itemInicialLabel.Name = "itemInicialLabel"
        Me.itemInicialLabel.Text = "Item de"
        'itemInicialTextBox
        Me.itemInicialTextBox.MaxLength = 4
        Me.itemInicialTextBox.Location = New System.Drawing.Point(215, 24)
        Me.itemInicialTextBox.Name = "itemInicialTextBox"
        Me.itemInicialTextBox.Size = New System.Drawing.Size(80, 21)
        Me.itemInicialTextBox.TabIndex = 6
        'itemFinalLabel
        Me.itemFinalLabel.AutoSize = True
        Me.itemFinalLabel.Location = New System.Drawing.Point(305, 8)
        Me.itemFinalLabel.Name = "itemFinalLabel"
        Me.itemFinalLabel.Text = "até"
        'itemFinalTextBox
        Me.itemFinalTextBox.MaxLength = 4
        Me.itemFinalTextBox.Location = New System.Drawing.Point(305, 24)
        Me.itemFinalTextBox.Name = "itemFinalTextBox"
        Me.itemFinalTextBox.Size = New System.Drawing.Size(80, 21)
        Me.itemFinalTextBox.TabIndex = 8
        'diferencaCheckBox
        Me.diferencaCheckBox.Location = New System.Drawing.Point(10, 56)
        Me.diferencaCheckBox.Name = "diferencaCheckBox"
        Me.diferencaCheckBox.Size = New System.Drawing.Size(300, 20)
        Me.diferencaCheckBox.TabIndex = 9
        Me.diferencaCheckBox.Text = "Somente itens com diferença de valor"
        Me.diferencaCheckBox.UseVisualStyleBackColor = True
        'codigoRadioButton
        Me.codigoRadioButton.Location = New System.Drawing.Point(10, 82)
        Me.codigoRadioButton.Name = "codigoRadioButton"
        Me.codigoRadioButton.Size = New System.Drawing.Size(150, 20)
        Me.codigoRadioButton.TabIndex = 10
        Me.codigoRadioButton.Text = "Ordem por código"
        Me.codigoRadioButton.UseVisualStyleBackColor = True
        'nomeRadioButton
        Me.nomeRadioButton.Location = New System.Drawing.Point(170, 82)
        Me.nomeRadioButton.Name = "nomeRadioButton"
        Me.nomeRadioButton.Size = New System.Drawing.Size(150, 20)
        Me.nomeRadioButton.TabIndex = 11
        Me.nomeRadioButton.Text = "Ordem por nome"
        Me.nomeRadioButton.UseVisualStyleBackColor = True
        'competenciaLabel
        Me.competenciaLabel.Location = New System.Drawing.Point(10, 110)
        Me.competenciaLabel.Name = "competenciaLabel"
        Me.competenciaLabel.Size = New System.Drawing.Size(400, 16)
        Me.competenciaLabel.TabIndex = 12
        Me.competenciaLabel.Text = ""
        'imprimirButton
        Me.imprimirButton.Location = New System.Drawing.Point(220, 150)
        Me.imprimirButton.Name = "imprimirButton"
        Me.imprimirButton.Size = New System.Drawing.Size(90, 23)
        Me.imprimirButton.TabIndex = 13
        Me.imprimirButton.Text = "&Imprimir"
        Me.imprimirButton.UseVisualStyleBackColor = True
        'sairButton
        Me.sairButton.Location = New System.Drawing.Point(318, 150)
        Me.sairButton.Name = "sairButton"
        Me.sairButton.Size = New System.Drawing.Size(90, 23)
        Me.sairButton.TabIndex = 14
        Me.sairButton.Text = "Sai&r"
        Me.sairButton.UseVisualStyleBackColor = True
        'ImprimirComparaForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 190)
        Me.Controls.Add(Me.funcionarioInicialTextBox)
        Me.Controls.Add(Me.funcionarioInicialLabel)
        Me.Controls.Add(Me.funcionarioFinalTextBox)
        Me.Controls.Add(Me.funcionarioFinalLabel)
        Me.Controls.Add(Me.itemInicialTextBox)
        Me.Controls.Add(Me.itemInicialLabel)
        Me.Controls.Add(Me.itemFinalTextBox)
        Me.Controls.Add(Me.itemFinalLabel)
        Me.Controls.Add(Me.diferencaCheckBox)
        Me.Controls.Add(Me.codigoRadioButton)
        Me.Controls.Add(Me.nomeRadioButton)
        Me.Controls.Add(Me.competenciaLabel)
        Me.Controls.Add(Me.imprimirButton)
        Me.Controls.Add(Me.sairButton)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ImprimirComparaForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Imprimir comparação de meses [ImprimirComparaForm]"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents funcionarioInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents funcionarioInicialLabel As System.Windows.Forms.Label
    Friend WithEvents funcionarioFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents funcionarioFinalLabel As System.Windows.Forms.Label
    Friend WithEvents itemInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents itemInicialLabel As System.Windows.Forms.Label
    Friend WithEvents itemFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents itemFinalLabel As System.Windows.Forms.Label
    Friend WithEvents diferencaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents codigoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents nomeRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents competenciaLabel As System.Windows.Forms.Label
    Friend WithEvents imprimirButton As System.Windows.Forms.Button
    Friend WithEvents sairButton As System.Windows.Forms.Button
End Class

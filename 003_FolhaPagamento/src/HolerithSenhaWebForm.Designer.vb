<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HolerithSenhaWebForm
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
        Me.filtroTextBox = New System.Windows.Forms.TextBox()
        Me.filtroLabel = New System.Windows.Forms.Label()
        Me.filtrarButton = New System.Windows.Forms.Button()
        Me.selecionarButton = New System.Windows.Forms.Button()
        Me.sairButton = New System.Windows.Forms.Button()
        Me.senhaDataGridView = New System.Windows.Forms.DataGridView()
        Me.situacaoLabel = New System.Windows.Forms.Label()
        CType(Me.senhaDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'filtroLabel
        Me.filtroLabel.AutoSize = True
        Me.filtroLabel.Location = New System.Drawing.Point(7, 8)
        Me.filtroLabel.Name = "filtroLabel"
        Me.filtroLabel.Text = "Funcionário ou CPF"
        'filtroTextBox
        Me.filtroTextBox.MaxLength = 14
        Me.filtroTextBox.Location = New System.Drawing.Point(7, 24)
        Me.filtroTextBox.Name = "filtroTextBox"
        Me.filtroTextBox.Size = New System.Drawing.Size(150, 21)
        Me.filtroTextBox.TabIndex = 2
        'filtrarButton
        Me.filtrarButton.Location = New System.Drawing.Point(162, 23)
        Me.filtrarButton.Name = "filtrarButton"
        Me.filtrarButton.Size = New System.Drawing.Size(80, 23)
        Me.filtrarButton.TabIndex = 3
        Me.filtrarButton.Text = "&Filtrar"
        Me.filtrarButton.UseVisualStyleBackColor = True
        'selecionarButton
        Me.selecionarButton.Location = New System.Drawing.Point(375, 23)
        Me.selecionarButton.Name = "selecionarButton"
        Me.selecionarButton.Size = New System.Drawing.Size(85, 23)
        Me.selecionarButton.TabIndex = 4
        Me.selecionarButton.Text = "&Selecionar"
        Me.selecionarButton.UseVisualStyleBackColor = True
        'sairButton
        Me.sairButton.Location = New System.Drawing.Point(465, 23)
        Me.sairButton.Name = "sairButton"
        Me.sairButton.Size = New System.Drawing.Size(85, 23)
        Me.sairButton.TabIndex = 5
        Me.sairButton.Text = "Sai&r"
        Me.sairButton.UseVisualStyleBackColor = True
        'senhaDataGridView
        Me.senhaDataGridView.AllowUserToAddRows = False
        Me.senhaDataGridView.AllowUserToDeleteRows = False
        Me.senhaDataGridView.ReadOnly = True
        Me.senhaDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.senhaDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.senhaDataGridView.Location = New System.Drawing.Point(7, 52)
        Me.senhaDataGridView.Name = "senhaDataGridView"
        Me.senhaDataGridView.Size = New System.Drawing.Size(546, 320)
        Me.senhaDataGridView.TabIndex = 6
        'situacaoLabel
        Me.situacaoLabel.Location = New System.Drawing.Point(7, 378)
        Me.situacaoLabel.Name = "situacaoLabel"
        Me.situacaoLabel.Size = New System.Drawing.Size(546, 16)
        Me.situacaoLabel.TabIndex = 7
        Me.situacaoLabel.Text = ""
        'HolerithSenhaWebForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 400)
        Me.Controls.Add(Me.filtroTextBox)
        Me.Controls.Add(Me.filtroLabel)
        Me.Controls.Add(Me.filtrarButton)
        Me.Controls.Add(Me.selecionarButton)
        Me.Controls.Add(Me.sairButton)
        Me.Controls.Add(Me.senhaDataGridView)
        Me.Controls.Add(Me.situacaoLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "HolerithSenhaWebForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Usuário e senha do holerith web [HolerithSenhaWebForm]"
        CType(Me.senhaDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents filtroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents filtroLabel As System.Windows.Forms.Label
    Friend WithEvents filtrarButton As System.Windows.Forms.Button
    Friend WithEvents selecionarButton As System.Windows.Forms.Button
    Friend WithEvents sairButton As System.Windows.Forms.Button
    Friend WithEvents senhaDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents situacaoLabel As System.Windows.Forms.Label
End Class

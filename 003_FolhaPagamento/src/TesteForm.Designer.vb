<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TesteForm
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
        Me.funcionariosDataGridView = New System.Windows.Forms.DataGridView()
        Me.todosCheckBox = New System.Windows.Forms.CheckBox()
        Me.dependentesDataGridView = New System.Windows.Forms.DataGridView()
        Me.situacaoLabel = New System.Windows.Forms.Label()
        CType(Me.funcionariosDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dependentesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'funcionariosDataGridView
        Me.funcionariosDataGridView.AllowUserToAddRows = False
        Me.funcionariosDataGridView.AllowUserToDeleteRows = False
        Me.funcionariosDataGridView.ReadOnly = True
        Me.funcionariosDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.funcionariosDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.funcionariosDataGridView.Location = New System.Drawing.Point(7, 7)
        Me.funcionariosDataGridView.Name = "funcionariosDataGridView"
        Me.funcionariosDataGridView.Size = New System.Drawing.Size(686, 200)
        Me.funcionariosDataGridView.TabIndex = 1
        'todosCheckBox
        Me.todosCheckBox.Location = New System.Drawing.Point(7, 212)
        Me.todosCheckBox.Name = "todosCheckBox"
        Me.todosCheckBox.Size = New System.Drawing.Size(300, 20)
        Me.todosCheckBox.TabIndex = 2
        Me.todosCheckBox.Text = "Dependentes de todos os funcionários"
        Me.todosCheckBox.UseVisualStyleBackColor = True
        'dependentesDataGridView
        Me.dependentesDataGridView.AllowUserToAddRows = False
        Me.dependentesDataGridView.AllowUserToDeleteRows = False
        Me.dependentesDataGridView.ReadOnly = True
        Me.dependentesDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dependentesDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dependentesDataGridView.Location = New System.Drawing.Point(7, 236)
        Me.dependentesDataGridView.Name = "dependentesDataGridView"
        Me.dependentesDataGridView.Size = New System.Drawing.Size(686, 196)
        Me.dependentesDataGridView.TabIndex = 3
        'situacaoLabel
        Me.situacaoLabel.Location = New System.Drawing.Point(7, 437)
        Me.situacaoLabel.Name = "situacaoLabel"
        Me.situacaoLabel.Size = New System.Drawing.Size(686, 16)
        Me.situacaoLabel.TabIndex = 4
        Me.situacaoLabel.Text = ""
        'TesteForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 460)
        Me.Controls.Add(Me.funcionariosDataGridView)
        Me.Controls.Add(Me.todosCheckBox)
        Me.Controls.Add(Me.dependentesDataGridView)
        Me.Controls.Add(Me.situacaoLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "TesteForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Funcionários e Dependentes [TesteForm]"
        CType(Me.funcionariosDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dependentesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents funcionariosDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents todosCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents dependentesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents situacaoLabel As System.Windows.Forms.Label
End Class

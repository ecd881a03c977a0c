<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NoticiasForm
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

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NoticiasForm))
        Me.NoticiasUserControl2 = New FolhaPagamento.NoticiasUserControl()
        Me.SuspendLayout()
        '
        'NoticiasUserControl2
        '
        Me.NoticiasUserControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NoticiasUserControl2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoticiasUserControl2.Location = New System.Drawing.Point(0, 0)
        Me.NoticiasUserControl2.Name = "NoticiasUserControl2"
        Me.NoticiasUserControl2.Size = New System.Drawing.Size(823, 429)
        Me.NoticiasUserControl2.TabIndex = 0
        '
        'NoticiasForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(823, 429)
        Me.Controls.Add(Me.NoticiasUserControl2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NoticiasForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Notícias Folha de Pagamento"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NoticiasUserControl1 As FolhaPagamento.NoticiasUserControl
    Friend WithEvents NoticiasUserControl2 As FolhaPagamento.NoticiasUserControl
End Class

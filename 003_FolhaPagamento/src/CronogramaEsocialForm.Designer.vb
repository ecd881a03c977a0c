<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CronogramaEsocialForm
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
        Me.imagemPictureBox = New System.Windows.Forms.PictureBox()
        CType(Me.imagemPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'imagemPictureBox
        Me.imagemPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imagemPictureBox.Image = Global.FolhaPagamento.My.Resources.Resources.CronogramaDEFINITIVO
        Me.imagemPictureBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imagemPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.imagemPictureBox.Name = "imagemPictureBox"
        Me.imagemPictureBox.Size = New System.Drawing.Size(800, 600)
        Me.imagemPictureBox.TabIndex = 1
        'CronogramaEsocialForm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.imagemPictureBox)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "CronogramaEsocialForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cronograma eSocial [CronogramaEsocialForm]"
        CType(Me.imagemPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imagemPictureBox As System.Windows.Forms.PictureBox
End Class

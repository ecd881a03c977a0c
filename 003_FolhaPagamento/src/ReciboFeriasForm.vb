Public Class ReciboFeriasForm

    ''' <summary>
    ''' Set before showing the form; Load reads it once.
    ''' </summary>
    Public codigo As String

    Private Sub ReciboFeriasForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area, e.g. (1024 - 500) / 2 = 262.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        Me.mesTextBox.Focus()
        Me.funcionarioTextBox.Text = codigo
        Me.descricaoTextBox.Text = New Business.FuncionarioBusiness().GetNome(Me.funcionarioTextBox.Text)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click

    End Sub
End Class

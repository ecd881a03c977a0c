Imports Business.Data
Imports Business

Public Class RelCTPSForm

    ''' <summary>
    ''' Set this before showing the form. It fills both ends of the range, so the range starts as
    ''' one employee.
    ''' </summary>
    Public codigo As String

    Private Sub RelCTPSForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        'Centraliza o formulário
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        'Coloca o formulário em primeiro plano
        Me.Activate()

        dataTextBox.Text = Now.ToString("dd/MM/yyyy")
        funcionarioInicialTextBox.Text = Me.codigo
        funcionarioFinalTextBox.Text = Me.codigo
        descricaoInicialTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioInicialTextBox.Text)
        descricaoFinalTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioFinalTextBox.Text)

    End Sub


    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click

    End Sub

    Private Sub anoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataTextBox.KeyPress
        Dim codigo As Short = Asc(e.KeyChar)
        codigo = Utils.SoNumeros(codigo, "")
        ' A zero result from SoNumeros rejects the key.
        If codigo = 0 Then e.Handled = True

        '' coloca o caracter "/" só na máscara
        If (Len(dataTextBox.Text) = 2 Or Len(dataTextBox.Text) = 5) And codigo <> Keys.Back Then
            ' At lengths 2 and 5 a slash is added before the typed digit lands, so "12" plus "0"
            ' gives "12/0", matching dd/MM/yyyy. Backspace is excluded.
            dataTextBox.Text = dataTextBox.Text + "/"
            dataTextBox.SelectionStart = Len(dataTextBox.Text) + 1
        End If
    End Sub

End Class

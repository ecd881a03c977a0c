' Computes a keyed HMAC-SHA1 digest of a file, creates a folder on an FTP server, and handles some
' of the form's UI events. Changing either checkbox resets the progress bar and clears that
' checkbox's image. Pressing Enter in the period fields moves focus through start month, start
' year, end month and end year, then to the send-path button. A toolbar button opens the import
' form as a modal dialog.
Imports System.Security.Cryptography
Imports Business

Partial Public Class RPPSForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The key is the fixed text encoded as UTF-16 little-endian bytes, so the result is always a
    ''' 20-byte HMAC-SHA1 digest. On any error it shows a message box and returns Nothing, so
    ''' callers must check for Nothing.
    ''' </summary>
    Public Function GeraChecksum(ByVal filePath As String) As Byte()
        Try
            ' Se o arquivo não for encontrado...
            If My.Computer.FileSystem.FileExists(filePath) = False Then
                ' This is caught by the Catch below, so a missing file produces a message box and
                ' Nothing instead of an exception for the caller.
                Throw New System.IO.FileNotFoundException()
            End If

            ' Retorna o hash code do arquivo
            Dim ue As New System.Text.UnicodeEncoding
            ' Cria a chave secreta para o HMACSHA1
            Dim key As Byte() = ue.GetBytes("CHAVE_HMAC_AQUI")

            Using Arq1 As System.IO.Stream = New System.IO.FileStream(filePath, System.IO.FileMode.Open, _
                                                                    System.IO.FileAccess.Read)
            Dim HMACSHA1 As New System.Security.Cryptography.HMACSHA1(key, True)
            ' Computa o hash code do arquivo
            Dim hashbytes As Byte() = HMACSHA1.ComputeHash(Arq1)

            Arq1.Close()
            Return hashbytes
            End Using
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Return Nothing
        End Try
    End Function

    Private Function FtpFolderCreate(ByVal folder_name As String, ByVal username As String, ByVal password As String) As Boolean
        Dim request As System.Net.FtpWebRequest = System.Net.WebRequest.Create(folder_name)
        request.Credentials = New System.Net.NetworkCredential(username, password)
        request.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory

        Try
            ' The response is disposed at once, because reaching the end of GetResponse without an
            ' exception already means the server accepted the command.
            Using response As System.Net.FtpWebResponse = request.GetResponse()
            End Using
        Catch ex As Net.WebException
            Dim response As Net.FtpWebResponse = ex.Response
            ' A 550 reply returns False just as every other failure does, so callers cannot tell
            ' one failure from another.
            If (response IsNot Nothing AndAlso response.StatusCode = Net.FtpStatusCode.ActionNotTakenFileUnavailable) Then
                Return False
            End If
            Return False
        End Try
        Return True


    End Function

    Private Sub baseContribuicaoCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles ComposicaoContribuicoesCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        ComposicaoContribuicoesCheckBox.Image = Nothing
    End Sub

    Private Sub mesInicioTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles mesInicioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.anoInicioTextBox.Focus()
        End If
    End Sub

    Private Sub anoInicioTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles anoInicioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.mesFinalTextBox.Focus()
        End If
    End Sub

    Private Sub mesFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles mesFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.anoFinalTextBox.Focus()
        End If
    End Sub

    Private Sub anoFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles anoFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.caminhoEnvioButton.Select()
        End If
    End Sub

    Private Sub tempoContribuicaoCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles deducaoTempoContribuicaoCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        deducaoTempoContribuicaoCheckBox.Image = Nothing
    End Sub

    Private Sub importarGestorPrevToolStripButton_Click(sender As Object, e As EventArgs) Handles importarGestorPrevToolStripButton.Click
        ' ShowDialog blocks until the dialog closes, and Using then disposes the form.
        Using form As New IntegracaoGestorPrevForm
            form.ShowDialog()
        End Using
    End Sub
End Class

Imports System.IO
Imports System.Data.SqlClient

''' <summary>
''' Backs up the current database (and the eSocial one, when the eSocial setting names it) to the
''' server folder kept in the registry, and restores a chosen backup file over it.
''' </summary>
Public Class BackupForm

    ''' <summary>
    ''' Opens on the Master database rather than the working one, with the server and login held in
    ''' Business.Shared. The database listing, every backup and every restore in this form run
    ''' through this one connection.
    ''' </summary>
    Private sqlconn As New SqlConnection("Server=" & Business.Shared.Servidor & ";Database=Master;User Id=" & Business.Shared.UsuarioBanco & ";Password=" & Business.Shared.SenhaBanco & ";")
    ''' <summary>
    ''' Name of the eSocial database, read from the registry under Folha\Padrao\eSocial. An empty
    ''' value means the backup button saves only the current database.
    ''' </summary>
    Private BancoeSocial As String = GetSetting("Folha", "Padrao", "eSocial", "")

    ''' <summary>
    ''' True when any open form is a BackupForm, which includes this instance once it has been
    ''' shown. The function is untyped, so the result comes back as Object.
    ''' </summary>
    Function VerificaAbertura()
        Return Application.OpenForms.OfType(Of BackupForm)().Any
    End Function

    Private Sub BackupForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        ' The saved paths come from BackupBusiness; when it returns Nothing the three path boxes
        ' stay blank.
        Dim registro As Backup = New BackupBusiness().GetRegistro()
        If registro IsNot Nothing Then
            caminhoServidorTextBox.Text = registro.CaminhoServidor
            caminhoCompartilhadoTextBox.Text = registro.CaminhoCompartilhado
            caminhoLocalTextBox.Text = registro.CaminhoLocal
        End If
        bancoLabel.Text = "Banco atual: " & Business.Shared.Banco
        bancosListBox.DataSource = New BackupBusiness().GetBancos(sqlconn)
        ' Must run after the path boxes are filled, because it reads the server folder from
        ' caminhoServidorTextBox.
        CarregarArquivos()
    End Sub

    ''' <summary>
    ''' Fills the list with the bare names of the .bak files in the server folder. A blank or
    ''' nonexistent folder leaves the list empty. Restore passes the chosen name and the folder back
    ''' separately.
    ''' </summary>
    Private Sub CarregarArquivos()
        arquivosListBox.Items.Clear()
        If caminhoServidorTextBox.Text <> "" AndAlso Directory.Exists(caminhoServidorTextBox.Text) Then
            For Each arquivo In Directory.GetFiles(caminhoServidorTextBox.Text, "*.bak")
                arquivosListBox.Items.Add(Path.GetFileName(arquivo))
            Next
        End If
    End Sub

    Private Function AlimentaObjeto() As Backup
        Dim registro As New Backup
        registro.CaminhoServidor = caminhoServidorTextBox.Text
        registro.CaminhoCompartilhado = caminhoCompartilhadoTextBox.Text
        registro.CaminhoLocal = caminhoLocalTextBox.Text
        Return registro
    End Function

    ''' <summary>
    ''' Only the server path is required; the shared and local paths may be left blank.
    ''' </summary>
    Private Function VerificaCaminho() As Boolean
        If caminhoServidorTextBox.Text = "" Then
            MsgBox("Campo Caminho Servidor obrigatorio em branco!", MsgBoxStyle.Information)
            caminhoServidorTextBox.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        If Not VerificaCaminho() Then Exit Sub
        ' The file list is rebuilt only when the save succeeds, since the server folder may now be
        ' a different one.
        If New BackupBusiness().SalvarRegistro(AlimentaObjeto()) Then CarregarArquivos()
    End Sub

    Private Sub backupButton_Click(sender As Object, e As EventArgs) Handles backupButton.Click
        If Not VerificaCaminho() Then Exit Sub
        Dim caminhoServidor As String = caminhoServidorTextBox.Text
        If Not Directory.Exists(caminhoServidor) Then Directory.CreateDirectory(caminhoServidor)
        ' Mid with the string's length as start returns its last character, so "D:\Bak" becomes
        ' "D:\Bak\" while "D:\Bak\" is left as is.
        If Mid(caminhoServidor, caminhoServidor.Length, 1) <> "\" Then caminhoServidor &= "\"
        Cursor = Cursors.WaitCursor
        Dim retorno As Boolean = New BackupBusiness().Backup(sqlconn, caminhoServidor)
        ' The eSocial backup runs only after the main one succeeds and only when an eSocial
        ' database is configured. Its result replaces retorno, so the success message needs both
        ' backups to succeed.
        If retorno AndAlso BancoeSocial <> "" Then retorno = New BackupBusiness().BackupESocial(sqlconn, caminhoServidor)
        Cursor = Cursors.Arrow
        If retorno Then
            MsgBox("Backup realizado com sucesso!", MsgBoxStyle.Information)
            CarregarArquivos()
        End If
    End Sub

    Private Sub restaurarButton_Click(sender As Object, e As EventArgs) Handles restaurarButton.Click
        If arquivosListBox.SelectedItem Is Nothing Then
            MsgBox("Selecione o arquivo de backup!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim arquivo As String = arquivosListBox.SelectedItem
        ' The destination is chosen from the file name alone. Names beginning with "eSocial", in
        ' any case, go to the eSocial database; every other file goes to the current one.
        Dim eSocial As Boolean = arquivo.StartsWith("eSocial", StringComparison.OrdinalIgnoreCase)
        If MsgBox("Deseja realmente restaurar o arquivo " & arquivo & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim negocio As New BackupBusiness
        Cursor = Cursors.WaitCursor
        Dim retorno As Boolean
        If eSocial Then
            ' When VerificaBancoESocial counts more than zero, the existing database is dropped
            ' before the restore.
            If negocio.VerificaBancoESocial(sqlconn) > 0 Then negocio.DeleteBancoESocial(sqlconn)
            retorno = negocio.RestaurarBackupEsocial(sqlconn, caminhoServidorTextBox.Text, arquivo)
        Else
            If negocio.VerificaBanco(sqlconn) > 0 Then negocio.DeleteBanco(sqlconn)
            ' The folder comes from the text box, not from the saved registry value, so an unsaved
            ' edit to the path changes where the file is read from.
            retorno = negocio.RestaurarBackup(sqlconn, caminhoServidorTextBox.Text, arquivo)
        End If
        Cursor = Cursors.Arrow
        If retorno Then MsgBox("Banco restaurado com sucesso!", MsgBoxStyle.Information)
    End Sub

    Private Sub BackupForm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Enter moves the focus to the next control in tab order, wrapping past the last one.
        If e.KeyCode = Keys.Enter Then SelectNextControl(ActiveControl, True, True, True, True)
    End Sub
End Class

Imports Business
Imports Dapper

''' <summary>
''' The files published for the web (table FTP_FOLHA of the MySQL web database): lists them, sends
''' a new one (its name, folder, MD5 checksum and size are recorded), takes one back to a chosen
''' folder (checking its checksum) and removes one from the list.
''' </summary>
Public Class FTPForm

    Dim arquivoList As List(Of FTP)

    Private Sub FTPForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' The form is centred on the primary screen's work area, so a 1280-wide area and a
        ' 600-wide form give X = 340.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        Dim negocio As New FTPBusiness
        ' The table is created only when the check reports it missing; the list is loaded even
        ' when creating it fails.
        If Not negocio.VerificaTabelaBanco Then
            If Not negocio.CreateTableFTP_FOLHA Then
                MsgBox("Erro ao acessar o banco de dados web!", MsgBoxStyle.Critical)
            End If
        End If
        Carregar()
    End Sub

    Private Sub Carregar()
        Try
            ' Only rows with SITUACAO 1 are listed, newest first and then by name. DATAHORA is
            ' aliased to Data so it fills that property. Any failure, such as no connection,
            ' leaves an empty grid with no message.
            arquivoList = (New FTPBusiness).conn.Query(Of FTP)("SELECT NOME, CAMINHO, CHECKSUM, TAMANHO, DATAHORA AS Data FROM FTP_FOLHA WHERE SITUACAO = 1 ORDER BY DATAHORA DESC, NOME").ToList
        Catch ex As Exception
            arquivoList = New List(Of FTP)
        End Try
        ' Each row gets its own icons, which the grid's image columns bound to ImageExcluir and
        ' ImageBaixar display.
        For Each arquivo In arquivoList
            arquivo.ImageExcluir = My.Resources.excluirButton
            arquivo.ImageBaixar = My.Resources.download_icon
        Next
        ' The click handler indexes arquivoList by the grid's row index, so the rows must stay in
        ' the list's order.
        arquivosDataGridView.DataSource = arquivoList
        situacaoLabel.Text = arquivoList.Count & " arquivo(s) publicado(s)"
    End Sub

    ''' <summary>
    ''' Records one file as published. The name keeps 20 characters and the folder 50, the sizes of
    ''' the FTP_FOLHA columns.
    ''' </summary>
    Public Function Enviar(ByVal arquivo As String) As Boolean
        Try
            Dim info As New System.IO.FileInfo(arquivo)
            ' Dapper fills each @ parameter from the anonymous object's property of the same name.
            ' TAMANHO is the length in bytes as text. Reading the file for its checksum can throw,
            ' and that makes the function return False.
            Call (New FTPBusiness).conn.Execute("INSERT INTO FTP_FOLHA (NOME, CAMINHO, CHECKSUM, SITUACAO, TAMANHO, MAQUINA, USUARIO, DATAHORA) VALUES (@Nome, @Caminho, @Checksum, 1, @Tamanho, @Maquina, @Usuario, @DataHora)",
                                 New With {.Nome = Strings.Left(info.Name, 20), .Caminho = Strings.Left(info.DirectoryName, 50), .Checksum = Checksum(arquivo), .Tamanho = info.Length.ToString,
                                           .Maquina = Strings.Left(Environment.MachineName, 50), .Usuario = Strings.Left([Shared].Usuario, 50), .DataHora = Now})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function Checksum(ByVal arquivo As String) As String
        ' The hash and the stream are both disposed when the Using block ends, even if hashing
        ' throws.
        Using md5 = System.Security.Cryptography.MD5.Create(), leitor = System.IO.File.OpenRead(arquivo)
            ' Hash bytes 0F and A1 give "0F-A1" and then "0FA1", so an MD5 hash becomes 32
            ' uppercase hex characters.
            Return BitConverter.ToString(md5.ComputeHash(leitor)).Replace("-", "")
        End Using
    End Function

    Private Sub enviarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enviarButton.Click
        Using dialogo As New OpenFileDialog
            dialogo.Title = "Arquivo a enviar"
            ' Cancelling leaves through Exit Sub, so the list is not reloaded.
            If dialogo.ShowDialog <> DialogResult.OK Then Exit Sub
            If Not Enviar(dialogo.FileName) Then
                MsgBox("Erro ao enviar o arquivo!", MsgBoxStyle.Critical)
            End If
        End Using
        Carregar()
    End Sub

    Private Sub atualizarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles atualizarButton.Click
        Carregar()
    End Sub

    Private Sub arquivosDataGridView_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles arquivosDataGridView.CellContentClick, arquivosDataGridView.CellDoubleClick
        ' Header clicks give an index of -1 and are ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        Dim arquivo As FTP = arquivoList(e.RowIndex)
        ' The action is chosen by the column's bound property, not its position.
        Select Case arquivosDataGridView.Columns(e.ColumnIndex).DataPropertyName
            Case "ImageExcluir"
                If MsgBox("Deseja realmente excluir o arquivo " & arquivo.Nome & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
                Excluir(arquivo)
                Carregar()
            Case "ImageBaixar"
                Using dialogo As New FolderBrowserDialog
                    If dialogo.ShowDialog <> DialogResult.OK Then Exit Sub
                    MsgBox(Baixar(arquivo, dialogo.SelectedPath), MsgBoxStyle.Information)
                End Using
        End Select
    End Sub

    ''' <summary>
    ''' The entry leaves the list (SITUACAO 0); the row stays as a record of the publication.
    ''' </summary>
    Public Function Excluir(ByVal arquivo As FTP) As Boolean
        Try
            ' Every active row with this name and checksum is hidden together. The anonymous
            ' object's property names, Nome and CHECKSUM, are inferred from the fields.
            Call (New FTPBusiness).conn.Execute("UPDATE FTP_FOLHA SET SITUACAO = 0 WHERE NOME = @Nome AND CHECKSUM = @Checksum", New With {arquivo.Nome, arquivo.CHECKSUM})
            Return True
        Catch ex As Exception
            MsgBox("Erro ao excluir o arquivo!", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    Public Function Baixar(ByVal arquivo As FTP, ByVal pasta As String) As String
        ' The source is the folder and name recorded when the file was sent, so that path must
        ' still hold the file.
        Dim origem As String = System.IO.Path.Combine(arquivo.Caminho, arquivo.Nome)
        If Not System.IO.File.Exists(origem) Then Return "Arquivo " & origem & " não encontrado!"
        Dim destino As String = System.IO.Path.Combine(pasta, arquivo.Nome)
        ' A file with the same name in the chosen folder is overwritten.
        System.IO.File.Copy(origem, destino, True)
        ' The copy is hashed again, and a result that differs from the recorded checksum is
        ' reported.
        If Checksum(destino) <> arquivo.CHECKSUM Then Return "Arquivo " & arquivo.Nome & " copiado, mas difere do publicado!"
        Return "Arquivo copiado para " & destino
    End Function

    Public Function VerificaAbertura()
        ' This is True whenever any FTPForm is open, including this instance.
        If Application.OpenForms.OfType(Of FTPForm).Any Then
            Return True
        End If
        Return False
    End Function
End Class

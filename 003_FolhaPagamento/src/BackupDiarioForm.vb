' Runs a daily backup when the form loads, showing a progress panel while it works. The backup
' folder is read from an INI file with "\BackupDiario" appended, mapped to its network share when
' it sits on a mapped drive, and created if it does not exist. Files older than 30 days are then
' deleted, judged by a date embedded in their names. Next the main database is backed up and, when
' an eSocial setting exists, the eSocial database too, and the form closes itself.
Imports System.IO

Public Class BackupDiarioForm

    ''' <summary>
    ''' Returns True when any instance of this form is already open.
    ''' </summary>
    Function VerificaAbertura()
        Dim a = Application.OpenForms.OfType(Of BackupDiarioForm)()
        If a.Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Dim wkNome As String = ""

    ''' <summary>
    ''' Both connections point at the Master database with the shared server credentials; the second
    ''' is used only for the eSocial backup.
    ''' </summary>
    Dim sqlconn = New SqlClient.SqlConnection("Server=" & Business.Shared.Servidor & ";Database=Master;User Id=" & Business.Shared.UsuarioBanco & ";Password=" & Business.Shared.SenhaBanco & ";")
    Dim sqleSocial = New SqlClient.SqlConnection("Server=" & Business.Shared.Servidor & ";Database=Master;User Id=" & Business.Shared.UsuarioBanco & ";Password=" & Business.Shared.SenhaBanco & ";")

    ''' <summary>
    ''' The configured database folder with "\BackupDiario" appended; the Load handler replaces it
    ''' with its resolved, separator-terminated form.
    ''' </summary>
    Dim caminhoServidor As String = New Utils().LeArquivoINI("C:\SyveLio\Folha.ini", "CaminhoBancoDados", "1", "") & "\BackupDiario"
    ''' <summary>
    ''' Read from the Visual Basic registry settings; an empty value means no eSocial backup is
    ''' attempted.
    ''' </summary>
    Dim BancoeSocial As String = GetSetting("Folha", "Padrao", "eSocial", "")

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.progressPanel1.AutoHeight = True
    End Sub

    Public Sub SetCaption(ByVal caption As String)
        Me.progressPanel1.Caption = caption
    End Sub

    Public Sub SetDescription(ByVal description As String)
        Me.progressPanel1.Description = description
    End Sub

    Private Sub BackupDiarioForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form within the primary screen's working area, which excludes the taskbar.
        Me.Location = New System.Drawing.Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.progressPanel1.Visible = True
            Business.Shared.wkLabel1 = "Carregando..."
            Business.Shared.wkLabel2 = "Por favor, aguarde."
            Me.progressPanel1.Caption = Business.Shared.wkLabel1
            Me.progressPanel1.Description = Business.Shared.wkLabel2
            ' Lets the panel repaint before the long backup work blocks the UI thread.
            Application.DoEvents()
        Catch ex As Exception
            MsgBox("Erro")
        End Try

        ' Descobre o caminho do Servidor
        caminhoServidor = RetornaMapeamento(caminhoServidor)
        ' RetornaMapeamento returns an empty string on any failure other than missing WMI support.
        If caminhoServidor = "" Then
            MsgBox("Houve uma falha na verificação do Caminho.", MsgBoxStyle.Information)
            Me.Close()
        Else
            'Verifica se Drive Existe
            If Not Directory.Exists(caminhoServidor) Then
                Try
                    Directory.CreateDirectory(caminhoServidor)
                Catch ex As Exception
                    Me.Cursor = Cursors.Arrow
                    Application.DoEvents()
                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                    Me.progressPanel1.Visible = False
                    MsgBox("Houve uma falha na verificação do Caminho.", MsgBoxStyle.Information)
                    Me.Close()
                    Exit Sub
                End Try
            End If
            'Verifica '\
            If Mid(caminhoServidor, caminhoServidor.Length, 1) <> "\" Then
                caminhoServidor &= "\"
            End If
            'Exclui Backups Antigos
            Try
                For Each foundFile As String In Directory.GetFiles(caminhoServidor)
                    Try
                        ' The last segment after splitting on "\" is the bare file name.
                        Dim wk1() = Split(foundFile, "\")
                        Dim wkQtd As Int32 = wk1.Count
                        Dim wkArquivoBackup As String = wk1(wkQtd - 1)
                        Dim wkArq() = Split(wkArquivoBackup, ".")
                        ' File names must end in ddMMyyyy before the first dot, so "Folha01022024.bak"
                        ' gives 01/02/2024, read in the current culture. A name that does not fit
                        ' is skipped and the cleanup goes on with the next file.
                        Dim wkDt = Utils.Right(wkArq(0), 8)
                        Dim wkDtArq As Date = Mid(wkDt, 1, 2) & "/" & Mid(wkDt, 3, 2) & "/" & Mid(wkDt, 5, 4)
                        ' DateDiff counts calendar-day boundaries, so a file dated 01/02/2024
                        ' checked on 03/03/2024 gives 31 and is deleted.
                        Dim wkDiasArq As Integer = DateDiff(DateInterval.Day, wkDtArq, Now)
                        If wkDiasArq > 30 Then
                            File.Delete(foundFile)
                        End If
                    Catch exArq As Exception
                    End Try
                Next
            Catch ex As Exception
                MsgBox("Houve uma falha na verificação de Backup.", MsgBoxStyle.Information)
                Me.Close()
            End Try
            Application.DoEvents()

            Dim retorno As Boolean = False

            ' The main backup always runs, whether or not the eSocial backup is configured.
            retorno = New Business.BackupBusiness().Backup(sqlconn, caminhoServidor)

            Dim retornoeSocial As Boolean = False
            ' A failed eSocial backup shows its own error message and does not affect the main
            ' backup's result.
            If BancoeSocial <> "" Then
                retornoeSocial = New Business.BackupBusiness().BackupESocial(sqleSocial, caminhoServidor)

                If retornoeSocial = False Then
                    Me.Cursor = Cursors.Arrow
                    Application.DoEvents()
                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                    Me.progressPanel1.Visible = False
                    MsgBox("Erro ao fazer Backup Automatico eSocial!" & vbCrLf & vbCrLf, MsgBoxStyle.Critical)
                    Me.Close()
                End If
            End If

            Me.Cursor = Cursors.Arrow
            Application.DoEvents()
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            Me.progressPanel1.Visible = False

            If retorno = True Then
                Me.Close()
            Else
                MsgBox("Erro ao fazer Backup Automatico!" & vbCrLf & vbCrLf, MsgBoxStyle.Critical)
                Me.Close()
            End If
        End If
    End Sub
    Public Function RetornaMapeamento(filePath As String) As String
        Try

            ' For "Z:\Dados\BackupDiario" the root "Z:\" becomes "Z:", the form the WMI Caption
            ' property uses.
            Dim driveLetter As String = Path.GetPathRoot(filePath).Replace("\", "")

            Dim networkDrive As String = driveLetter
            Dim scope = New Management.ObjectQuery("select * from Win32_LogicalDisk")
            Using searcher As New Management.ManagementObjectSearcher(scope)
                For Each drive As Management.ManagementObject In searcher.Get
                    ' DriveType 4 is the Win32_LogicalDisk code for a network drive; local drives
                    ' keep the path unchanged.
                    If drive("DriveType").ToString = "4" Then
                        If driveLetter = drive("Caption").ToString Then
                            ' ProviderName holds the share path behind the mapped letter, for
                            ' example "\\srv\dados", which gives "\\srv\dados\Dados\BackupDiario".
                            networkDrive = drive("ProviderName").ToString
                            Exit For
                        End If
                    End If
                Next
            End Using
            ' When no mapped drive matches, networkDrive still equals driveLetter, so the replace
            ' leaves the path as it was.
            Return filePath.Replace(driveLetter, networkDrive)
        Catch ex As NotImplementedException ' no WMI (Mono): no mapped drive to resolve, the path stays as given
            Return filePath
        Catch
            Return ""
        End Try
    End Function
End Class

' Maintains the FolhaAuxiliar database from inside its own Load event and then closes itself.
' VerificaChamada, set by the caller before the form is shown, picks the branch: either run
' ItemESocial_Alimenta(0) and keep its result in retorno, or drop any existing FolhaAuxiliar
' database and restore it from FolhaAuxiliar.bak. A DevExpress wait form is shown while the form
' is disabled. RetornaMapeamento uses WMI to turn a mapped network drive letter in the backup
' folder into its share path before the restore gets that folder.
Imports System.IO
Imports System.Windows.Forms.Form
Imports System.Data.SqlClient
Imports System.Management
Imports DevExpress.XtraSplashScreen
Imports System.Drawing.Printing
Imports System.Windows
Imports System.Security.Cryptography

Public Class ManutencaoForm
    ''' <summary>
    ''' Targets master rather than FolhaAuxiliar, because SQL Server cannot drop or restore a
    ''' database the connection is using.
    ''' </summary>
    Private sqlconn = New SqlConnection("Server=" + Business.Shared.Servidor + ";Database=Master;User Id=" + Business.Shared.UsuarioBanco + ";Password=" + Business.Shared.SenhaBanco + ";")
    ''' <summary>
    ''' Read once at construction from key CaminhoBancoDados in section "1" of the INI file, then
    ''' rewritten by RetornaMapeamento in Load.
    ''' </summary>
    Private caminhoServidor As String = (New Utils).LeArquivoINI("C:\SyveLio\Folha.ini", "CaminhoBancoDados", "1", "") + "\FolhaAuxiliar"
    ''' <summary>
    ''' Read only in Load, so it must be set before the form is shown.
    ''' </summary>
    Public VerificaChamada As Boolean = False
    ''' <summary>
    ''' Assigned only in the e-Social branch, so the caller can read it after the form closes.
    ''' </summary>
    Public retorno As Boolean

    ''' <summary>
    ''' Returns True whenever any ManutencaoForm is open, including this instance once it is shown.
    ''' </summary>
    Function VerificaAbertura()
        Dim frm As ManutencaoForm = Application.OpenForms.OfType(Of ManutencaoForm).FirstOrDefault()
        If Not frm Is Nothing Then
            VerificaAbertura = True
        Else
            VerificaAbertura = False
        End If
    End Function
    Private Sub ManutencaoForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim wkSucesso As Boolean
        Dim NomeArquivo As String
        Dim NomeBanco As String
        Dim BancoExiste As Int32


        Me.WindowState = FormWindowState.Normal
        ' Centers on the primary screen's working area, e.g. width 1920 and form width 600 give x
        ' = 660.
        Me.Location = New System.Drawing.Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        Me.Activate()  'joga o foco para a tela de manutencao
        Application.EnableVisualStyles()
        ' Must run before the restore branch, which passes caminhoServidor to
        ' RestaurarBackupManutencao.
        caminhoServidor = RetornaMapeamento(caminhoServidor)

        'Apresenta tela avisando verificacao banco.

        If VerificaChamada Then

            Try
                Me.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                Business.Shared.wkLabel1 = "Manutençao e-Social..."
                Business.Shared.wkLabel2 = "Por favor, aguarde."
                Me.Enabled = False
                SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                Application.DoEvents()
            Catch ex As Exception
            End Try

            retorno = (New ItemForm).ItemESocial_Alimenta(0)
            Application.DoEvents()

            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            Application.DoEvents()
            SplashScreenManager.CloseForm(False, True)
            Me.Enabled = True

            ' Closing from Load means the form only does its work and never stays open for input.
            Me.Close()

        Else

            Try
                Me.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                Business.Shared.wkLabel1 = "Atualizando FolhaAuxiliar..."
                Business.Shared.wkLabel2 = "Por favor, aguarde."
                Me.Enabled = False
                SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                Application.DoEvents()
            Catch ex As Exception
            End Try


            NomeArquivo = "FolhaAuxiliar.bak"
            NomeBanco = "FolhaAuxiliar"
            Application.DoEvents()

            ' Verifica se existe banco e deleta antes de restaurar versao.
            BancoExiste = (New Business.ManutencaoBusiness).VerificaBancoManutencao(sqlconn, NomeBanco)
            ' A result of zero or below skips the drop and goes straight to the restore.
            If BancoExiste > 0 Then
                wkSucesso = (New Business.ManutencaoBusiness).DeleteBancoManutencao(sqlconn, NomeBanco)
                ' If the delete fails, the restore is skipped and the form closes.
                If wkSucesso = False Then
                    Me.Enabled = True
                    Me.Cursor = Cursors.Arrow
                    SplashScreenManager.CloseForm(False, True)
                    Me.Close()
                    Exit Sub
                End If
                Application.DoEvents()

            End If
            Application.DoEvents()


            wkSucesso = (New Business.ManutencaoBusiness).RestaurarBackupManutencao(sqlconn, caminhoServidor, NomeArquivo) 'Foi usando DEVICE(caminhao) para a procedure conseguir buscar diretorio com espaco
            Application.DoEvents()

            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            Application.DoEvents()
            SplashScreenManager.CloseForm(False, True)
            Me.Enabled = True

            ' The restore result in wkSucesso is not checked here; the form closes either way.
            Me.Close()
        End If


    End Sub

    Function RetornaMapeamento(filePath As String) As String
        Try
            ' For "Z:\Dados" the root "Z:\" becomes "Z:", which matches the WMI Caption format.
            Dim baseLetter As String = Path.GetPathRoot(filePath).Replace("\", "")
            Dim networkLettertoPath As String = baseLetter
            Dim searchString As String = "select * from Win32_LogicalDisk"
            Dim query As ObjectQuery = New ObjectQuery(searchString)
            Using Search As New ManagementObjectSearcher(query)
                For Each mgmtObject As ManagementObject In Search.[Get]
                    ' DriveType 4 marks a network drive in Win32_LogicalDisk.
                    If mgmtObject("DriveType").ToString() = "4" AndAlso baseLetter = mgmtObject("Caption").ToString Then
                        ' assign network path
                        networkLettertoPath = mgmtObject("ProviderName").ToString()
                        Exit For
                    End If
                Next
            End Using
            ' If Z: maps to \\srv\share, "Z:\Dados\FolhaAuxiliar" becomes
            ' "\\srv\share\Dados\FolhaAuxiliar". A local or unmatched letter replaces itself, so
            ' the path is unchanged.
            Return filePath.Replace(baseLetter, networkLettertoPath)
        Catch ex As Exception
            ' A relative path has an empty root, and Replace with an empty search string throws.
            ' That lands here, as does any WMI failure, and the input is returned as is.
            Return filePath
        End Try
    End Function
End Class

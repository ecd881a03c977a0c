Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the SQL Server stand-in on a free port with a fresh data folder and points the
''' Folha\Padrao settings at it before any Business class reads them.
''' </summary>
Public Class Ambiente
    Implements IDisposable

    Public Shared ReadOnly Raiz As String = AcharRaiz()
    Public Shared ReadOnly Dados As String = Path.Combine(Path.GetTempPath(), "folha-testes-" & Process.GetCurrentProcess().Id)
    Private ReadOnly servidor As Process
    ' A dialog no test answers (a message box or a modal screen) is cancelled after 20 seconds, so a
    ' test fails instead of hanging the run.
    Private ReadOnly vigia As New Threading.Timer(AddressOf Vigiar, Nothing, 5000, 5000)
    Private Shared ReadOnly abertos As New Dictionary(Of Form, Date)

    Private Shared Sub Vigiar(estado As Object)
        Try
            For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                If Not f.Modal Then Continue For
                SyncLock abertos
                    If Not abertos.ContainsKey(f) Then
                        abertos(f) = Now
                    ElseIf (Now - abertos(f)).TotalSeconds > 20 Then
                        abertos.Remove(f)
                        f.BeginInvoke(New Action(Sub() f.DialogResult = DialogResult.Cancel))
                    End If
                End SyncLock
            Next
        Catch
        End Try
    End Sub

    Public Sub New()
        Directory.CreateDirectory(Dados)
        Dim escuta As New TcpListener(IPAddress.Loopback, 0)
        escuta.Start()
        Dim porta = CType(escuta.LocalEndpoint, IPEndPoint).Port
        escuta.Stop()
        Dim exe = Path.Combine(Raiz, "stubs", "SqlServer", "bin", "Debug", "SqlServerStub.exe")
        Dim schema = Path.Combine(Raiz, "001_Business", "sql")
        servidor = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" {porta} ""{Dados}"" ""{schema}""") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        servidor.StandardOutput.ReadLine()
        Task.Run(Sub() servidor.StandardOutput.ReadToEnd())
        SaveSetting("Folha", "Padrao", "IP", "127.0.0.1," & porta)
        SaveSetting("Folha", "Padrao", "UltimoBanco", "FolhaTeste")
        SaveSetting("Folha", "Padrao", "USUARIO", "sa")
        SaveSetting("Folha", "Padrao", "SENHA", "sa")
        Environment.SetEnvironmentVariable("FOLHA_REPORT_DIR", Dados)
        Environment.SetEnvironmentVariable("FOLHA_PRINTER_FILE", Path.Combine(Dados, "impressora.txt"))
        ' The program runs in the folder tests/run.sh lays out as drive C (the runner starts in the
        ' test assembly's folder): its C:\ paths name files there.
        Dim pasta = Environment.GetEnvironmentVariable("FOLHA_PASTA")
        If Not String.IsNullOrEmpty(pasta) Then Environment.CurrentDirectory = pasta
    End Sub

    Private Shared Function AcharRaiz() As String
        Dim d = New DirectoryInfo(Path.GetDirectoryName(GetType(Ambiente).Assembly.Location))
        While d IsNot Nothing AndAlso Not File.Exists(Path.Combine(d.FullName, "FolhaPagamento.sln"))
            d = d.Parent
        End While
        Return d.FullName
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        vigia.Dispose()
        If Not servidor.HasExited Then servidor.Kill()
    End Sub
End Class

<CollectionDefinition("Banco")>
Public Class BancoCollection
    Implements ICollectionFixture(Of Ambiente)
End Class

''' <summary>Runs the statements that set up a test's data on the current database.</summary>
Public Module BancoTeste
    Public Sub Executar(ParamArray comandos As String())
        Using banco = (New Business.Connection).banco
            banco.Open()
            For Each comando In comandos
                Using cmd As New SqlClient.SqlCommand(comando, banco)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>Runs one statement with the parameters it names.</summary>
    Public Sub Executa(sql As String, Optional parametros As Object = Nothing)
        Dapper.SqlMapper.Execute((New Business.Connection).banco, sql, parametros)
    End Sub

    Public Function Valor(Of T)(sql As String) As T
        Return Dapper.SqlMapper.ExecuteScalar(Of T)((New Business.Connection).banco, sql)
    End Function

    Public Function Valor(sql As String) As Object
        Return Dapper.SqlMapper.ExecuteScalar((New Business.Connection).banco, sql)
    End Function
End Module

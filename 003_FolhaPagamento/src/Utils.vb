' Shared helpers for the payroll application: they fill the process-wide [Shared] state, read and
' write .ini keys, register the report library's assemblies, and validate keystrokes, CPF numbers
' and ages. AlimentaShared and UltimaCompetencia write the [Shared] fields that RetornaShared
' reads back, so the values seen later depend on which of them ran last. The .ini helpers share
' one line format, "chave=valor" under a "[secao]" header, matched without regard to case. Most
' routines catch exceptions and return a default or show a message instead of passing the error
' on.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.IO
Imports System.Security.Cryptography
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports Microsoft.VisualBasic.CallType
Imports DevExpress.XtraReports.UI
Imports System.Deployment.Application
Imports Business


Partial Public Class Utils

    ''' <summary>
    ''' Copies the session's company, period, user, closed flag and movement into [Shared], then
    ''' loads the database connection details from the application's saved settings.
    ''' </summary>
    Public Sub AlimentaShared(ByVal wkEmpresa As Integer, ByVal wkFirma As Integer, ByVal wkAno As Integer,
                              ByVal wkMes As Integer, ByVal wkUsuario As String, ByVal wkEncerrado As Boolean, ByVal wkMovimento As Integer)
        [Shared].Empresa = wkEmpresa
        [Shared].Firma = wkFirma
        [Shared].Ano = wkAno
        [Shared].Mes = wkMes
        [Shared].Usuario = wkUsuario
        [Shared].Encerrado = wkEncerrado
        [Shared].Movimento = wkMovimento
        ' GetSetting reads the values stored by SaveSetting under the "Folha"/"Padrao" keys for
        ' the current Windows user, so each user can keep different connection settings.
        [Shared].Banco = GetSetting("Folha", "Padrao", "UltimoBanco")
        [Shared].Servidor = GetSetting("Folha", "Padrao", "IP")
        [Shared].UsuarioBanco = GetSetting("Folha", "Padrao", "USUARIO")
        [Shared].SenhaBanco = GetSetting("Folha", "Padrao", "SENHA")
    End Sub
    ''' <summary>
    ''' Loads the company record's DATA field into [Shared].Data; any failure, such as an unparsable
    ''' date, leaves [Shared].Data as it was.
    ''' </summary>
    Public Shared Sub UltimaCompetencia()
        Try
            Dim empresaModel = New EntidadeBusiness().Empresa()
            Dim data = CDate(empresaModel.DATA)
            ' Formatting and parsing again keeps only whole seconds, so any fraction of a second
            ' is dropped.
            [Shared].Data = CDate(data.ToString("yyyy/MM/dd HH:mm:ss"))
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns the closed flag as an Object, so the caller gets a boxed Boolean.
    ''' </summary>
    Public Function RetornaShared() As Object
        RetornaShared = [Shared].Encerrado
    End Function
    ''' <summary>
    ''' Runs ngen for each of the thirteen report-library assemblies and then installs each one into
    ''' the GAC; the GAC step runs even when ngen is not found.
    ''' </summary>
    Public Sub InstallToGacGen()
        Dim strings = New String() {"Design", "Base", "Controls", "Controls.Win", "Editor", "Database", "Report",
                               "Report.Web", "Report.Win", "Report.Compare", "Report.Check", "Report.Design", "Report.Helper"}
        Try

            ' ngen is taken from the running CLR's own directory, so the native images match the
            ' current runtime version.
            Dim ngenFileName = Path.Combine(RuntimeEnvironment.GetRuntimeDirectory(), "ngen.exe")

            'Yes, NGen installed
            If File.Exists(ngenFileName) Then
                ' DoEvents between the blocking steps lets the form repaint while each ngen
                ' process runs.
                Application.DoEvents()

                For Each assembly In strings
                    Application.DoEvents()

                    Try

                        ' Builds an argument such as "install Stimulsoft.Design.dll", resolved
                        ' against the fixed working directory; a failure on one assembly is
                        ' swallowed and the loop goes on.
                        Dim processStartInfo = New ProcessStartInfo(ngenFileName, String.Concat("install Stimulsoft.", assembly, ".dll")) With {
                            .WindowStyle = ProcessWindowStyle.Hidden,
                            .WorkingDirectory = "C:\SyveLio\Folha_Net"
                        }

                        Using ngenProcess = Process.Start(processStartInfo)
                            ngenProcess.WaitForExit()
                        End Using


                    Catch
                    End Try
                Next

            Else
                MessageBox.Show("File ngen.exe is not found. Please place this file into directory with Installer.exe.")
            End If

        Catch ex As Exception
            MsgBox("Erro ao registrar DLL's de geração do relatorio!", MsgBoxStyle.Information)
        End Try
        Try
            For Each assembly In strings
                Application.DoEvents()
                Try
                    ' Publish.GacInstall copies the DLL from the fixed install folder into the
                    ' GAC; each failure is shown in the report library's own error dialog, and the
                    ' next assembly is still tried.
                    Dim publish = New System.EnterpriseServices.Internal.Publish()
                    publish.GacInstall("C:\SyveLio\Folha_Net\Stimulsoft." + assembly + ".dll")
                Catch e1 As Exception
                    Stimulsoft.Base.StiExceptionProvider.Show(e1, False)
                End Try
            Next
        Catch ex As Exception
            MsgBox("Erro ao registrar DLL's de geração do relatorio!", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Reads key chave of section [secao] from an .ini file (lines "chave=valor"); a missing file,
    ''' section or key gives padrao.
    ''' </summary>
    Public Function LeArquivoINI(ByVal arquivo As String, ByVal secao As String, ByVal chave As String, ByVal padrao As String) As String
        Try
            ' A line starting with "[" changes the current section, so a key is matched only under
            ' its own header; the first match wins, and lines without "=" are skipped.
            If Not File.Exists(arquivo) Then Return padrao
            Dim naSecao As Boolean = False
            For Each linha In File.ReadAllLines(arquivo, System.Text.Encoding.Default)
                Dim l = linha.Trim()
                If l.StartsWith("[") Then
                    naSecao = String.Equals(l.Trim("["c, "]"c), secao, StringComparison.OrdinalIgnoreCase)
                ElseIf naSecao AndAlso l.Contains("=") AndAlso String.Equals(l.Substring(0, l.IndexOf("=")).Trim(), chave, StringComparison.OrdinalIgnoreCase) Then
                    ' Splits at the first "=", so "Banco = a=b" gives key "Banco" and value "a=b".
                    Return l.Substring(l.IndexOf("=") + 1).Trim()
                End If
            Next
        Catch ex As Exception
        End Try
        Return padrao
    End Function

    ''' <summary>
    ''' Writes chave=valor into section [secao] of an .ini file, creating the file, section or key
    ''' as needed. Returns "1" when written and "0" when not (no path, or the file can't be written).
    ''' </summary>
    Public Function EscreverIni(ByVal arquivo As String, ByVal secao As String, ByVal chave As String, ByVal valor As String) As String
        Try
            ' The whole file is read into memory, edited as a list of lines, and written back in
            ' one step.
            If String.IsNullOrEmpty(arquivo) Then Return "0"
            Dim linhas As New List(Of String)
            If File.Exists(arquivo) Then linhas.AddRange(File.ReadAllLines(arquivo, System.Text.Encoding.Default))
            Dim inicio As Integer = linhas.FindIndex(Function(x) String.Equals(x.Trim(), "[" & secao & "]", StringComparison.OrdinalIgnoreCase))
            ' A missing section is added at the end of the file along with its key.
            If inicio < 0 Then
                linhas.Add("[" & secao & "]")
                linhas.Add(chave & "=" & valor)
            Else
                Dim i As Integer = inicio + 1
                ' Scans the section's lines until the next header or the end of the file, and
                ' stops early on a line whose key matches.
                Do While i < linhas.Count AndAlso Not linhas(i).Trim().StartsWith("[")
                    If linhas(i).Contains("=") AndAlso String.Equals(linhas(i).Substring(0, linhas(i).IndexOf("=")).Trim(), chave, StringComparison.OrdinalIgnoreCase) Then Exit Do
                    i += 1
                Loop
                ' If the key was found, its line is replaced; otherwise the new line goes just
                ' before the next header. For example, setting y=2 in [A] of "[A]","x=1","[B]"
                ' inserts it at index 2.
                If i < linhas.Count AndAlso Not linhas(i).Trim().StartsWith("[") Then
                    linhas(i) = chave & "=" & valor
                Else
                    linhas.Insert(i, chave & "=" & valor)
                End If
            End If
            File.WriteAllLines(arquivo, linhas, System.Text.Encoding.Default)
            Return "1"
        Catch ex As Exception
            Return "0"
        End Try
    End Function

    ''' <summary>
    ''' Treats the report library as usable only if a known template file loads without an
    ''' exception.
    ''' </summary>
    Public Function VerificaStimul() As Boolean
        Try


            Dim report = New Stimulsoft.Report.StiReport()
            report.Load("C:\SyveLio\Folha_Net\relatorios\comprovanteRendimento.mrt")
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Keystroke filter that keeps letters, including Ç and some accented vowels, and returns 0 to
    ''' reject any other key.
    ''' </summary>
    Public Shared Function SoLETRAS(ByVal KeyAscii As Integer) As Integer

        ' The key is upper-cased before the test, so 'a' (97) is returned as 65.
        KeyAscii = Asc(UCase(Chr(KeyAscii)))

        If InStr("AÃÁBCÇDEÉÊFGHIÍJKLMNOPQRSTUÚVWXYZ", Chr(KeyAscii)) = 0 Then
            SoLETRAS = 0
        Else
            SoLETRAS = KeyAscii
        End If

        ' Backspace, Enter and Space are always let through, even though they are not in the
        ' letter list.
        If KeyAscii = 8 Then SoLETRAS = KeyAscii
        If KeyAscii = 13 Then SoLETRAS = KeyAscii
        If KeyAscii = 32 Then SoLETRAS = KeyAscii

    End Function

    ''' <summary>
    ''' Checks an 11-digit CPF by recomputing both check digits; separators such as dots or dashes
    ''' make the length wrong, so the number is rejected.
    ''' </summary>
    Public Shared Function ValidaCPF(ByVal CPF As String) As Boolean

        Dim Invalidos(9) As String
        Dim digitoAposOsDoisPontos As Integer
        Dim multiplicador As Integer
        Dim soma As Integer
        Dim resto As Integer
        Dim I As Integer

        Invalidos(0) = "11111111111"
        Invalidos(1) = "22222222222"
        Invalidos(2) = "33333333333"
        Invalidos(3) = "44444444444"
        Invalidos(4) = "55555555555"
        Invalidos(5) = "66666666666"
        Invalidos(6) = "77777777777"
        Invalidos(7) = "88888888888"
        Invalidos(8) = "99999999999"
        Invalidos(9) = "00000000000"

        CPF = CPF.Trim()

        'Invalidos
        For I = 0 To Invalidos.Length - 1
            ' Any length other than 11, or a string of one repeated digit, is rejected at once.
            If (CPF.Length <> 11) Or (Invalidos(I).Equals(CPF)) Then
                Return False
            End If
        Next

        ' Pass 0 weights the first nine digits 10 down to 2 and checks the tenth; pass 1 weights
        ' the first ten digits 11 down to 2 and checks the eleventh.
        For digitoAposOsDoisPontos = 0 To 1

            soma = 0

            For multiplicador = 0 To (8 + digitoAposOsDoisPontos)
                soma = soma + (Val(CPF.Substring(multiplicador, 1)) * ((10 + digitoAposOsDoisPontos) - multiplicador))
            Next

            ' soma mod 11 is subtracted from 11; results 10 and 11 become 0. For 11144477735 the
            ' first sum is 162, 162 mod 11 = 8, and 11-8 = 3, which matches the tenth digit.
            resto = (11 - ((soma - ((Int(soma / 11)) * 11))))

            If (resto = 10 Or resto = 11) Then
                resto = 0
            End If

            If resto <> Val(CPF.Substring(9 + digitoAposOsDoisPontos, 1)) Then
                Return False
            End If

        Next

        Return True
    End Function

    ''' <summary>
    ''' Works out age in whole years by taking the difference in calendar years and subtracting one
    ''' if this year's birthday has not yet come.
    ''' </summary>
    Public Shared Function BuscaIdadeGlobal(Data As Date) As Long

        Dim Idade As Integer

        Idade = Today.Year - Data.Year
        ' For someone born in June, checked in March, the year difference of 24 becomes 23,
        ' because today's date minus 24 years falls before the birth date.
        If Data > (Today.AddYears(-Idade)) Then Idade -= 1
        Return Idade

    End Function
End Class

' Builds three fixed-width text files from the form's pending records, and handles the form's
' input events. Each generator (GeraReformaTransferencia, GeraBaixaTempoDeterminado,
' GeraBaixaConcursoPublico) keeps only the records whose Status is Valores.Pendente. It then
' creates a fresh file in the folder typed in caminhoTextBox, named from [Shared].Mes,
' [Shared].Ano and today's date. Into that file it appends every line from its PrimeiraLinha
' builder, then every line from the matching SegundaLinha builder. The builders turn each record
' into one string by padding fields to set widths; on failure they show the message on the wait
' form and rethrow. The event handlers fill the responsible and preparer codes, look up their
' names, and reset the progress state when a file choice changes.
Imports Business
Imports DevExpress.XtraSplashScreen
Imports System.IO

Partial Public Class SISCAAForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only records with Status 2 are written. If there are none, no file is created and an earlier
    ''' file of the same name is left as it is. Any failure, including a null list or a bad folder
    ''' path, ends here with the error message.
    ''' </summary>
    Public Function GeraReformaTransferencia()
        Try
            ' The folder comes straight from caminhoTextBox and is created, with any missing
            ' parent folders, before the list is filtered. So the folder appears even when no file
            ' follows.
            Dim diretorio As String = caminhoTextBox.Text
            If Not Directory.Exists(diretorio) Then
                Directory.CreateDirectory(diretorio)
            End If

            ' Where clause and ToList build a new list, so the form's
            ' reformaTransfrenciaSISCAAList is not reordered or shortened here, and no Status
            ' value is changed.
            Dim dt As List(Of ReformaTransferanciaSISCAA) = reformaTransfrenciaSISCAAList.Where(Function(x) x.Status = Valores.Pendente).ToList

            Dim texto As String = ""

            If dt.Count > 0 Then
                ' The name joins a fixed prefix, the current culture's month name for
                ' [Shared].Mes, [Shared].Ano with no separator, and today's date as eight digits
                ' (ddMMyyyy). A second run on the same day with the same Mes and Ano therefore
                ' targets the same file.
                Dim diretorioArquivo As String = "ReformaTransferência-" & MonthName([Shared].Mes) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
                Dim fullPath As String = diretorio & "\" & diretorioArquivo
                ' File.Create truncates any existing file of that name, and the handle is closed
                ' at once so the two append passes below start from an empty file. The file exists
                ' from here on, even if building the lines then throws; it is then left empty and
                ' the outer Catch shows the message.
                Dim arq As FileStream = File.Create(fullPath)
                arq.Close()

                ' Lines are built before any writer opens, and the builder rethrows, so a bad
                ' record jumps straight to the outer Catch. For 3 pending records the file ends
                ' with 3 type-1 lines followed by 3 type-2 lines, in list order, not as pairs per
                ' record.
                Dim primeiraLinha As Object = ReformaTransferenciaPrimeiraLinha(dt)
                ' Errors while opening or writing the file are caught by this inner block and
                ' dropped. They reach neither the outer Catch nor the user, and the second pass
                ' still runs.
                Try
                    Dim path As String = fullPath

                    If File.Exists(path) Then
                        ' True opens the file in append mode, which lets this pass and the next
                        ' one add to the same file in turn.
                        Using sw As StreamWriter = New StreamWriter(path, True)

                            If Not primeiraLinha Is Nothing Then
                                For Each objeto In primeiraLinha
                                    ' Entries that compare equal to Nothing are skipped; in Visual
                                    ' Basic that comparison is also true for an empty string.
                                    If objeto <> Nothing Then
                                        sw.WriteLine(objeto)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                End Try

                ' Same write pattern for the type-2 lines, appending after whatever the first pass
                ' left in the file.
                Dim segundaLinha As Object = ReformaTransferenciaSegundaLinha(dt)
                Try
                    Dim path As String = fullPath

                    If File.Exists(path) Then
                        Using sw As StreamWriter = New StreamWriter(path, True)

                            If Not segundaLinha Is Nothing Then
                                For Each objeto In segundaLinha
                                    If objeto <> Nothing Then
                                        sw.WriteLine(objeto)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                End Try
            End If


        Catch ex As Exception
            ' Errors from the folder step, the filter (for example a list that is Nothing) or
            ' either builder land here. The message box is the only report, and the function then
            ' ends.
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Turns each record into one type-1 line: 2, then 1, then Exercicio zero-padded to 4, then
    ''' Elaborador and Responsavel each space-padded to 40. Exercicio 23 gives 0023, and a line
    ''' whose fields fit is 86 characters. PadRight never cuts, so a longer Elaborador or
    ''' Responsavel widens the line and shifts every later column.
    ''' </summary>
    Public Function ReformaTransferenciaPrimeiraLinha(dt As List(Of ReformaTransferanciaSISCAA))
        Dim lista As New ArrayList

        Try
            Dim linha As String

            ' An empty list gives back an empty ArrayList. A list that is Nothing fails on Count,
            ' and the error is reported and rethrown below.
            If dt.Count > 0 Then
                For Each objt In dt

                    linha = "2"
                    'tipo(1)
                    linha &= "1"
                    'exercício(4)
                    linha &= objt.Exercicio.ToString.PadLeft(4, "0")
                    'elaborador(40)
                    linha &= objt.Elaborador.ToString.PadRight(40, " ")
                    'responsavel(40)
                    linha &= objt.Responsavel.ToString.PadRight(40, " ")

                    lista.Add(linha)
                Next
            End If
        Catch ex As Exception
            ' On failure, the message goes to the wait form and the exception on to the caller,
            ' which shows it.
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            ' Throw with no operand rethrows the same exception with its original stack trace.
            Throw

        End Try

        Return lista
    End Function

    ''' <summary>
    ''' Builds one type-2 line per record: 2 and 2, Nome padded to 60, PIS zero-padded to 11,
    ''' DataDemissao as a ten-character day/month/year, the one-character ReformaTransferencia, the
    ''' rule text at exactly 60, NumeroProcesso padded to 30 and NumeroRegistro zero-padded to 9.
    ''' When every field fits, the line is 183 characters; PIS 123 becomes 00000000123.
    ''' </summary>
    Public Function ReformaTransferenciaSegundaLinha(dt As List(Of ReformaTransferanciaSISCAA))
        Dim lista As New ArrayList

        Try
            Dim linha As String

            If dt.Count > 0 Then
                For Each objt In dt

                    ' DataDemissao is read through .Value, so a record without that date throws
                    ' InvalidOperationException, which is reported and rethrown. The slash in the
                    ' format is the culture's date separator. RegraAposentadoriaSisCAA is the only
                    ' field cut to its width: after PadRight(60), Substring(0, 60) always has 60
                    ' characters to take.
                    linha = "2"
                    'tipo(1)
                    linha &= "2"
                    'nome(60)
                    linha &= objt.Nome.ToString.PadRight(60, " ").ToString
                    'pis(11)
                    linha &= objt.PIS.ToString.PadLeft(11, "0")
                    'data de demissão(10)
                    linha &= objt.DataDemissao.Value.ToString("dd/MM/yyyy")
                    'reforma transferência(1)
                    linha &= objt.ReformaTransferencia.ToString.PadRight(1, " ")
                    'regra aposentadoria SISCAA(60)
                    linha &= objt.RegraAposentadoriaSisCAA.ToString.PadRight(60, " ").Substring(0, 60)
                    'numero processo SISCFP(30)
                    linha &= objt.NumeroProcesso.ToString.PadRight(30, " ")
                    'numero registro(9)
                    linha &= objt.NumeroRegistro.ToString.PadLeft(9, "0")

                    lista.Add(linha)
                Next
            End If
        Catch ex As Exception
            ' The rethrown exception reaches the outer Catch of GeraReformaTransferencia, which
            ' shows it in a message box.
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw

        End Try

        Return lista
    End Function

    ''' <summary>
    ''' Same steps as GeraReformaTransferencia, applied to baixaTempoDeterminadoSISCAAList with the
    ''' two BaixaTempoDeterminado builders. Only pending records are used, no file is made when none
    ''' remain, the file is recreated on each run, and type-1 lines come before type-2 lines.
    ''' </summary>
    Public Function GeraBaixaTempoDeterminado()
        Try
            Dim diretorio As String = caminhoTextBox.Text
            If Not Directory.Exists(diretorio) Then
                Directory.CreateDirectory(diretorio)
            End If

            Dim dt As List(Of BaixaTempoDeterminadoSISCAA) = baixaTempoDeterminadoSISCAAList.Where(Function(x) x.Status = Valores.Pendente).ToList

            Dim texto As String = ""

            If dt.Count > 0 Then
                ' Built like the reform file's name with a different prefix, so one folder can
                ' hold all three files for the same Mes, Ano and day without one replacing
                ' another.
                Dim diretorioArquivo As String = "Baixa por Tempo Determinado-" & MonthName([Shared].Mes) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
                Dim fullPath As String = diretorio & "\" & diretorioArquivo
                ' Truncates any earlier file of the same name before the two append passes.
                Dim arq As FileStream = File.Create(fullPath)
                arq.Close()

                Dim primeiraLinha As Object = BaixaTempoDeterminadoPrimeiraLinha(dt)
                ' As in the reform file, failures while writing are caught and dropped here.
                Try
                    Dim path As String = fullPath

                    If File.Exists(path) Then
                        Using sw As StreamWriter = New StreamWriter(path, True)

                            If Not primeiraLinha Is Nothing Then
                                For Each objeto In primeiraLinha
                                    If objeto <> Nothing Then
                                        sw.WriteLine(objeto)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception

                End Try

                Dim segundaLinha As Object = BaixaTempoDeterminadoSegundaLinha(dt)
                Try
                    Dim path As String = fullPath

                    If File.Exists(path) Then
                        Using sw As StreamWriter = New StreamWriter(path, True)

                            If Not segundaLinha Is Nothing Then
                                For Each objeto In segundaLinha
                                    If objeto <> Nothing Then
                                        sw.WriteLine(objeto)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                End Try
            End If


        Catch ex As Exception
            ' Failures from the folder step, the filter or either builder end here as a message
            ' box.
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Type-1 line: 8 and 1, Exercicio zero-padded to 4, FuncaoDescricao at exactly 40, Numero
    ''' padded to 20, Elaborador and Responsavel to 40 each, Demissao as it is, then Secao and
    ''' NumeroProcesso each padded to 255. The padded parts add to 656 characters, so a 10-character
    ''' Demissao gives 666.
    ''' </summary>
    Public Function BaixaTempoDeterminadoPrimeiraLinha(dt As List(Of BaixaTempoDeterminadoSISCAA))
        Dim lista As New ArrayList

        Try
            Dim linha As String

            If dt.Count > 0 Then
                For Each objt In dt

                    ' Demissao is concatenated directly, with no padding or .Value, so its own
                    ' text decides how many columns it takes. Any padded field longer than its
                    ' width also lengthens the line.
                    linha = "8"
                    'tipo(1)
                    linha &= "1"
                    'exercício(4)
                    linha &= objt.Exercicio.ToString.PadLeft(4, "0")
                    'funcao descricao(40)
                    linha &= objt.FuncaoDescricao.ToString.PadRight(40, " ").Substring(0, 40)
                    'numero(20)
                    linha &= objt.Numero.ToString.PadRight(20, " ")
                    'elaborador(40)
                    linha &= objt.Elaborador.ToString.PadRight(40, " ")
                    'responsavel(40)
                    linha &= objt.Responsavel.ToString.PadRight(40, " ")
                    'data demissão(10)
                    linha &= objt.Demissao
                    'secao(255)
                    linha &= objt.Secao.ToString.PadRight(255, " ")
                    'numero processo(255)
                    linha &= objt.NumeroProcesso.ToString.PadRight(255, " ")

                    lista.Add(linha)
                Next
            End If
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw

        End Try

        Return lista
    End Function

    ''' <summary>
    ''' Type-2 line: 8 and 2, Nome padded to 60, PIS zero-padded to 11, then DataAdmissao and
    ''' DataDemissao as ten-character dates; 93 characters when Nome fits. Both dates are read with
    ''' .Value, so a record missing either one throws, and the exception is rethrown after the wait
    ''' form shows the message.
    ''' </summary>
    Public Function BaixaTempoDeterminadoSegundaLinha(dt As List(Of BaixaTempoDeterminadoSISCAA))
        Dim lista As New ArrayList

        Try
            Dim linha As String

            If dt.Count > 0 Then
                For Each objt In dt

                    linha = "8"
                    'tipo(1)
                    linha &= "2"
                    'nome(60)
                    linha &= objt.Nome.ToString.PadRight(60, " ").ToString
                    'pis(11)
                    linha &= objt.PIS.ToString.PadLeft(11, "0")
                    'data admissao(10)
                    linha &= objt.DataAdmissao.Value.ToString("dd/MM/yyyy")
                    'data demissao(10)
                    linha &= objt.DataDemissao.Value.ToString("dd/MM/yyyy")

                    lista.Add(linha)
                Next
            End If
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw

        End Try

        Return lista
    End Function

    ''' <summary>
    ''' Third generator of the same shape, for baixaConcursoPublicoSISCAAList with the
    ''' BaixaConcursoPublico builders. Its behaviour on empty lists, on reruns the same day and on
    ''' errors matches the other two.
    ''' </summary>
    Public Function GeraBaixaConcursoPublico()
        Try
            Dim diretorio As String = caminhoTextBox.Text
            If Not Directory.Exists(diretorio) Then
                Directory.CreateDirectory(diretorio)
            End If

            Dim dt As List(Of BaixaConcursoPublicoSISCAA) = baixaConcursoPublicoSISCAAList.Where(Function(x) x.Status = Valores.Pendente).ToList

            Dim texto As String = ""

            If dt.Count > 0 Then
                Dim diretorioArquivo As String = "Baixa por Concurso Público-" & MonthName([Shared].Mes) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
                Dim fullPath As String = diretorio & "\" & diretorioArquivo
                ' Recreates the day's file empty, so earlier contents of the same name are lost
                ' before the new lines go in.
                Dim arq As FileStream = File.Create(fullPath)
                arq.Close()

                Dim primeiraLinha As Object = BaixaConcursoPublicoPrimeiraLinha(dt)
                Try
                    Dim path As String = fullPath

                    If File.Exists(path) Then
                        Using sw As StreamWriter = New StreamWriter(path, True)

                            If Not primeiraLinha Is Nothing Then
                                For Each objeto In primeiraLinha
                                    If objeto <> Nothing Then
                                        sw.WriteLine(objeto)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                End Try

                Dim segundaLinha As Object = BaixaConcursoPublicoSegundaLinha(dt)
                Try
                    Dim path As String = fullPath

                    If File.Exists(path) Then
                        Using sw As StreamWriter = New StreamWriter(path, True)

                            If Not segundaLinha Is Nothing Then
                                For Each objeto In segundaLinha
                                    If objeto <> Nothing Then
                                        sw.WriteLine(objeto)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                End Try
            End If


        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Type-1 line with the same fields as BaixaTempoDeterminadoPrimeiraLinha, but it starts with 9
    ''' and places Numero (20) before the description. Descricao is cut to exactly 40. The padded
    ''' parts again add to 656 characters, plus whatever Demissao produces.
    ''' </summary>
    Public Function BaixaConcursoPublicoPrimeiraLinha(dt As List(Of BaixaConcursoPublicoSISCAA))
        Dim lista As New ArrayList

        Try
            Dim linha As String

            If dt.Count > 0 Then
                For Each objt In dt

                    linha = "9"
                    'tipo(1)
                    linha &= "1"
                    'exercício(4)
                    linha &= objt.Exercicio.ToString.PadLeft(4, "0")
                    'numero(20)
                    linha &= objt.Numero.ToString.PadRight(20, " ")
                    'descriçao(40)
                    linha &= objt.Descricao.ToString.PadRight(40, " ").Substring(0, 40)
                    'elaborador(40)
                    linha &= objt.Elaborador.ToString.PadRight(40, " ")
                    'responsavel(40)
                    linha &= objt.Responsavel.ToString.PadRight(40, " ")
                    'data demissão(10)
                    linha &= objt.Demissao
                    'secao(255)
                    linha &= objt.Secao.ToString.PadRight(255, " ")
                    'numero processo(255)
                    linha &= objt.NumeroProcesso.ToString.PadRight(255, " ")

                    lista.Add(linha)
                Next
            End If
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw

        End Try

        Return lista
    End Function

    ''' <summary>
    ''' Type-2 line: 9 and 2, Nome to 60, PIS to 11, DataAdmissao, a 100-character observation, then
    ''' DataDemissao. That is 193 characters when Nome and Observacao fit; both dates need a value
    ''' or the line throws.
    ''' </summary>
    Public Function BaixaConcursoPublicoSegundaLinha(dt As List(Of BaixaConcursoPublicoSISCAA))
        Dim lista As New ArrayList

        Try
            Dim linha As String

            If dt.Count > 0 Then
                For Each objt In dt

                    linha = "9"
                    'tipo(1)
                    linha &= "2"
                    'nome(60)
                    linha &= objt.Nome.ToString.PadRight(60, " ").ToString
                    'pis(11)
                    linha &= objt.PIS.ToString.PadLeft(11, "0")
                    'data admissao(10)
                    linha &= objt.DataAdmissao.Value.ToString("dd/MM/yyyy")
                    'observação(100)
                    If objt.Observacao = "" Then
                        ' In Visual Basic, = "" is also true when Observacao is Nothing, so a
                        ' missing observation becomes 100 spaces here and never reaches the
                        ' ToString call below.
                        linha &= " ".ToString.PadRight(100, " ")
                    Else
                        ' A longer observation is padded but never cut, so it pushes DataDemissao
                        ' further right.
                        linha &= objt.Observacao.ToString.PadRight(100, " ")
                    End If
                    'data demissao(10)
                    linha &= objt.DataDemissao.Value.ToString("dd/MM/yyyy")


                    lista.Add(linha)
                Next
            End If
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw

        End Try

        Return lista
    End Function


#Region "Eventos de formulário"
    ''' <summary>
    ''' Enter on an empty responsible code opens the search dialog and copies its Codigo into the
    ''' box. That assignment raises TextChanged, which fills the name. Enter then always moves focus
    ''' on to the preparer code, whether or not the dialog was shown.
    ''' </summary>
    Private Sub codigoResponsavelTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles codigoResponsavelTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If codigoResponsavelTextBox.Text = "" Then
                Dim restrito As New PesquisaResponsavelInformacaoesEletronicaForm
                Dim result As DialogResult = restrito.ShowDialog
                codigoResponsavelTextBox.Text = restrito.Codigo
                ' Disposed here because a form shown with ShowDialog is only hidden, not disposed,
                ' when it closes.
                restrito.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            codigoElaboradorTextBox.Focus()
        End If
    End Sub

    Private Sub codigoResponsavelTextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles codigoResponsavelTextBox.TextChanged
        ' Runs on every change, typed or set by the dialog. Each time it creates a new business
        ' object and shows whatever GetSingle returns, even for a partial or empty code.
        nomeResponsavelTextBox.Text = New ResponsavelInformacoesEletronicaBusiness().GetSingle(codigoResponsavelTextBox.Text)
    End Sub

    Private Sub codigoResponsavelTextBox_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles codigoResponsavelTextBox.KeyPress
        ' When Utils.SoNumeros gives back 0, the key is marked handled and the character is not
        ' entered. Only typed characters pass through KeyPress; pasted text does not.
        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same search flow as the responsible code. Here, though, Enter leaves the text fields: focus
    ''' goes to the toolbar and gerarButton is selected.
    ''' </summary>
    Private Sub codigoElaboradorTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles codigoElaboradorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If codigoElaboradorTextBox.Text = "" Then
                Dim restrito As New PesquisaResponsavelInformacaoesEletronicaForm
                Dim result As DialogResult = restrito.ShowDialog
                codigoElaboradorTextBox.Text = restrito.Codigo
                restrito.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            gerarButton.Select()
        End If
    End Sub

    Private Sub codigoElaboradorTextBox_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles codigoElaboradorTextBox.KeyPress
        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub codigoElaboradorTextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles codigoElaboradorTextBox.TextChanged
        ' Fills the preparer name by the same lookup used for the responsible name.
        nomeEleboradorTextBox.Text = New ResponsavelInformacoesEletronicaBusiness().GetSingle(codigoElaboradorTextBox.Text)
    End Sub

    ''' <summary>
    ''' Toggling any of the seven file check boxes either way resets the shared progress bar to 0
    ''' and clears that box's own image, so what was shown before the change does not remain.
    ''' </summary>
    Private Sub concursoPublicoCheckBox01_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles concursoPublicoCheckBox01.CheckedChanged
        arquivoProgressBar.EditValue = 0
        concursoPublicoCheckBox01.Image = Nothing
    End Sub

    Private Sub tempoDeterminadoCheckBox02_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles tempoDeterminadoCheckBox02.CheckedChanged
        arquivoProgressBar.EditValue = 0
        tempoDeterminadoCheckBox02.Image = Nothing
    End Sub

    Private Sub pensaoCheckBox03_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles pensaoCheckBox03.CheckedChanged
        arquivoProgressBar.EditValue = 0
        pensaoCheckBox03.Image = Nothing
    End Sub

    Private Sub aposentadoriaCheckBox05_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles aposentadoriaCheckBox05.CheckedChanged
        arquivoProgressBar.EditValue = 0
        aposentadoriaCheckBox05.Image = Nothing
    End Sub

    Private Sub reformaTransferenciaCheckBox07_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles reformaTransferenciaCheckBox07.CheckedChanged
        arquivoProgressBar.EditValue = 0
        reformaTransferenciaCheckBox07.Image = Nothing
    End Sub

    Private Sub baixaTempoDeterminadoCheckBox09_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles baixaTempoDeterminadoCheckBox09.CheckedChanged
        arquivoProgressBar.EditValue = 0
        baixaTempoDeterminadoCheckBox09.Image = Nothing
    End Sub

    Private Sub baixarConcursoPublicoCheckBox10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles baixarConcursoPublicoCheckBox10.CheckedChanged
        arquivoProgressBar.EditValue = 0
        baixarConcursoPublicoCheckBox10.Image = Nothing
    End Sub

#End Region


    Private Sub abrirButton_Click(sender As System.Object, e As System.EventArgs) Handles abrirButton.Click
        ' Process.Start with a web address asks the shell to open it, normally in the default
        ' browser. The address is fixed, and nothing from the form is passed along.
        System.Diagnostics.Process.Start("https://sso.tce.sp.gov.br/cas-server/login?service=https%3A%2F%2Fsso.tce.sp.gov.br%2FPortal/j_spring_cas_security_check")
    End Sub

End Class

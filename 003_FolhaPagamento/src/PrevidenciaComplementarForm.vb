' Builds two fixed-width text files of supplementary pension data from records loaded through
' Business.PrevidenciaComplementarBusiness: a participant layout file and a return file. Each
' button handler validates its inputs, clears the form-level PrevComplementarList, copies the
' loaded records into it while advancing the progress bar, and then calls GeraTodos or
' GeraRetorno. Those writers take no data argument and read that same list, so it must be filled
' before they run. They turn each record into one line through ServidoresLinha or RetornoLinha,
' which assemble it from Campo, SomenteNumeros, CampoData and the number formatters in the layout
' region.
Imports Business.Shared
Imports System.IO
Imports DevExpress.XtraSplashScreen

Public Class PrevidenciaComplementarForm
    ''' <summary>
    ''' Both click handlers clear and refill this list, and their writers read it. It is rebuilt on
    ''' every click, so the last button pressed decides whether it holds layout or return records.
    ''' </summary>
    Dim PrevComplementarList As New List(Of Business.PrevidenciaComplementar)
    ''' <summary>
    ''' GeraTodos and GeraRetorno set this to the base name of the file they last created, without
    ''' the folder.
    ''' </summary>
    Dim nomeArquivo As String = ""

    ''' <summary>
    ''' True when any open form is of this type, including this instance once it is shown, because
    ''' Application.OpenForms lists only forms that are currently open.
    ''' </summary>
    Public Function VerificaAbertura()
        Return Application.OpenForms.OfType(Of PrevidenciaComplementarForm).Any
    End Function

    Private Sub PrevidenciaComplementarForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centres the form in the primary screen's working area, which excludes the taskbar. The /
        ' division yields a Double that is converted to Integer for Point, e.g. (1920 - 800) / 2 =
        ' 560.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()
    End Sub

    Private Sub gerarButton_Click(sender As Object, e As EventArgs) Handles gerarButton.Click
        Dim percentualDecimal As Decimal

        ' Validation follows screen order and stops at the first gap: percentage, Adesão
        ' Automática, Migração, then destination. The percentage must parse as Decimal in the
        ' current culture and be above zero, so the zero the Validating handler writes into an
        ' empty box is rejected here.
        If percentualContribuicaoTextBox.Text <> "" AndAlso Decimal.TryParse(percentualContribuicaoTextBox.Text, percentualDecimal) AndAlso percentualDecimal > 0 Then
            If adesaoAutomaticaComboBox.Text = "" Then
                MsgBox("Favor preencher o campo Adesão Automática!", MsgBoxStyle.Information)
                adesaoAutomaticaComboBox.Focus()
            Else
                If migracaoComboBox.Text = "" Then
                    MsgBox("Favor preencher o campo Migração!", MsgBoxStyle.Information)
                    migracaoComboBox.Focus()
                Else
                    If destinoTextBox.Text = "" Then
                        MsgBox("Favor selecionar um Destino para o Arquivo!", MsgBoxStyle.Information)
                        destinoTextBox.Focus()
                    Else


                        ' Clearing first keeps records from an earlier click, including return
                        ' records from retornoButton_Click, out of the layout file.
                        PrevComplementarList.Clear()

                        Dim listPrevComplementar As New List(Of Business.PrevidenciaComplementar)
                        Dim prevComplementarListTemp As New List(Of Business.PrevidenciaComplementar)

                        ' An empty result skips the copy loop, but the code below still runs, and
                        ' GeraTodos then creates a file with no lines.
                        listPrevComplementar = (New Business.PrevidenciaComplementarBusiness).Pessoas()

                        If listPrevComplementar.Count > 0 Then
                            arquivoProgressBar.EditValue = 0
                            ' Maximum equals the record count, so the bar is full once each record
                            ' has added one.
                            arquivoProgressBar.Properties.Maximum = listPrevComplementar.Count
                            gerarButton.Enabled = False
                            retornoButton.Enabled = False

                            For Each item As Business.PrevidenciaComplementar In listPrevComplementar
                                ' Only the fields assigned below are copied. Properties that
                                ' ServidoresLinha also writes, such as CodigoMovimento, Banco,
                                ' Agencia, DataDemissao or NomeConjuge, keep whatever a new
                                ' PrevidenciaComplementar starts with.
                                Dim novoItem As New Business.PrevidenciaComplementar

                                novoItem.RegimeContratacao = item.RegimeContratacao

                                novoItem.CadastroEntidade = item.CadastroEntidade

                                novoItem.Orgao = item.Orgao

                                novoItem.UO = item.UO

                                novoItem.Codigo = item.Codigo

                                novoItem.Nome = item.Nome

                                novoItem.Endereco = item.Endereco

                                novoItem.Numero = item.Numero

                                novoItem.CEP = item.CEP

                                novoItem.Complemento = item.Complemento

                                novoItem.Bairro = item.Bairro

                                novoItem.UF = item.UF

                                novoItem.Cidade = item.Cidade

                                novoItem.Telefone = item.Telefone

                                novoItem.Celular = item.Celular

                                novoItem.Email = item.Email

                                novoItem.NumeroRG = item.NumeroRG

                                novoItem.OrgaoExpRG = item.OrgaoExpRG

                                novoItem.DataExpedicaoRG = item.DataExpedicaoRG

                                novoItem.Naturalidade = item.Naturalidade

                                ' A Nothing CPF becomes empty and then eleven zeros. Shorter
                                ' values are left-padded, e.g. "1234567890" becomes "01234567890".
                                ' Values of eleven or more characters, such as a formatted
                                ' "123.456.789-01", are kept as they are, and ServidoresLinha
                                ' later strips their punctuation.
                                Dim cpfAux As String = If(item.CPF, "")
                                If cpfAux.Length < 11 Then
                                    novoItem.CPF = cpfAux.PadLeft(11, "0")
                                Else
                                    novoItem.CPF = cpfAux
                                End If

                                novoItem.CTPS = item.CTPS

                                novoItem.Sexo = item.Sexo

                                novoItem.EstadoCivil = item.EstadoCivil

                                novoItem.DataAdesao = item.DataAdesao

                                novoItem.DataNascimento = item.DataNascimento

                                novoItem.DataIngresso = item.DataIngresso

                                novoItem.Cargo = item.Cargo

                                novoItem.Instrucao = item.Instrucao

                                novoItem.Formacao = item.Formacao

                                novoItem.SalarioParticipacao = item.SalarioParticipacao

                                novoItem.ValorPrevComplementarFunc = item.ValorPrevComplementarFunc

                                novoItem.ValorPrevComplementarPatro = item.ValorPrevComplementarPatro

                                Dim percentualContribTemp As Decimal
                                ' The box is re-parsed for every record, so all records get the
                                ' same percentage. It is stored as text in the current culture's
                                ' format, and FormatarPercentualLinha converts it back to Decimal.
                                If Decimal.TryParse(percentualContribuicaoTextBox.Text, percentualContribTemp) Then
                                    novoItem.PercentualContribuicao = percentualContribTemp.ToString()
                                Else
                                    novoItem.PercentualContribuicao = "0"
                                End If

                                ' Only the exact text "Sim" maps to "S"; any other non-empty
                                ' choice becomes "N". Migração below follows the same rule.
                                If adesaoAutomaticaComboBox.Text = "Sim" Then
                                    novoItem.AdesaoAutomatica = "S"
                                Else
                                    novoItem.AdesaoAutomatica = "N"
                                End If

                                If migracaoComboBox.Text = "Sim" Then
                                    novoItem.Migracao = "S"
                                Else
                                    novoItem.Migracao = "N"
                                End If



                                PrevComplementarList.Add(novoItem)

                                ' The object already added stays in the list; this only rebinds
                                ' the local variable.
                                novoItem = New Business.PrevidenciaComplementar

                                ' DoEvents lets the progress bar repaint during the copy. It also
                                ' runs pending clicks, so both buttons stay disabled during the
                                ' loop.
                                Application.DoEvents()
                                arquivoProgressBar.EditValue += 1
                            Next
                            ' The buttons are re-enabled only inside this branch; when Pessoas
                            ' returns no records they were never disabled.
                            gerarButton.Enabled = True
                            retornoButton.Enabled = True
                        End If


                        ' The folder is checked only after the list has been rebuilt. On failure
                        ' the list keeps the copied records, no file is written, and the user must
                        ' pick a folder and click again.
                        If Not System.IO.Directory.Exists(destinoTextBox.Text) Then
                            MsgBox("Destino invalido. Favor selecionar um Destino para o Arquivo e Gerar Novamente!", MsgBoxStyle.Critical)
                            destinoTextBox.Clear()
                            Me.Cursor = Cursors.Arrow
                            gerarButton.Enabled = True
                            Application.DoEvents()
                            caminhoEnvioButton.Select()
                            Exit Sub
                        End If

                        ' GeraTodos reads PrevComplementarList and the destination box directly.
                        ' It returns False only on exceptions, not on an empty list.
                        Dim retorno = GeraTodos()
                        If retorno Then
                            MsgBox("Arquivos Gerados com Sucesso!", MsgBoxStyle.Information)
                            Me.Cursor = Cursors.Arrow
                            gerarButton.Enabled = True
                            Application.DoEvents()
                        Else
                            MsgBox("Erro na Geração dos Arquivos!", MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Arrow
                            gerarButton.Enabled = True
                            Application.DoEvents()
                        End If
                    End If
                End If
            End If
        Else
            MsgBox("Favor preencher um valor para o Percentual de Contribuição!", MsgBoxStyle.Information)
            percentualContribuicaoTextBox.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Creates or empties Leiautes-&lt;month name&gt;&lt;year&gt;-&lt;today as ddMMyyyy&gt;.txt in
    ''' the chosen folder, then appends one layout line per record in PrevComplementarList. Month
    ''' and year come from Business.Shared.Mes and Ano, and MonthName with False gives the full
    ''' month name. A second run on the same day therefore targets the same file.
    ''' </summary>
    Public Function GeraTodos() As Boolean
        Try

            Dim Destino As String = destinoTextBox.Text
            Dim diretorio As String = ""
            Dim NomeBase As String = "Leiautes-" & MonthName(Business.Shared.Mes, False) & CType(Business.Shared.Ano, String) & "-" & DateAndTime.Today.ToString("ddMMyyyy") & ".txt"
            nomeArquivo = NomeBase
            Dim caminhoRealNovo As String = Destino & "\" & NomeBase

            ' File.Create truncates an existing file with the same name. Without it, the
            ' append-mode StreamWriter below would add lines after the earlier output of the day.
            Dim arqui As FileStream = File.Create(caminhoRealNovo)
            arqui.Close()
            Dim linha As String
            Dim listPC As New List(Of Business.PrevidenciaComplementar)

            ' ToList takes a copy, so the writer works on a snapshot of the shared list.
            listPC = PrevComplementarList.ToList

            If listPC.Count > 0 Then
                ' ServidoresLinha returns Nothing when building a line throws. The writer then
                ' skips its loop and leaves the newly created file empty.
                Dim linhas As List(Of String) = Me.ServidoresLinha(listPC)


                ' A write error returns False, as does a failure while building the name or
                ' creating the file.
                Try

                    If File.Exists(caminhoRealNovo) Then
                        Using oSW = New StreamWriter(caminhoRealNovo, True)

                            If Not linhas Is Nothing _
                            Then
                                For Each linha In linhas
                                    ' In VB, comparing a string with Nothing treats Nothing as
                                    ' empty, so this skips both Nothing and empty lines.
                                    If linha <> Nothing Then
                                        oSW.WriteLine(linha)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Return False
                End Try



            End If
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Follows the same steps as GeraTodos, but uses the ArquivoRetorno- prefix and RetornoLinha as
    ''' the line builder. It also stores its base name in nomeArquivo.
    ''' </summary>
    Public Function GeraRetorno() As Boolean
        Try

            Dim Destino As String = destinoTextBox.Text
            Dim diretorio As String = ""
            Dim NomeBase As String = "ArquivoRetorno-" & MonthName(Business.Shared.Mes, False) & CType(Business.Shared.Ano, String) & "-" & DateAndTime.Today.ToString("ddMMyyyy") & ".txt"
            nomeArquivo = NomeBase
            Dim caminhoRealNovo As String = Destino & "\" & NomeBase

            ' Truncates any file with the same name so the append writer starts from empty.
            Dim arqui As FileStream = File.Create(caminhoRealNovo)
            arqui.Close()
            Dim linha As String
            Dim listPC As New List(Of Business.PrevidenciaComplementar)

            listPC = PrevComplementarList.ToList

            If listPC.Count > 0 Then
                Dim linhas As List(Of String) = Me.RetornoLinha(listPC)


                Try

                    If File.Exists(caminhoRealNovo) Then
                        Using oSW = New StreamWriter(caminhoRealNovo, True)

                            If Not linhas Is Nothing _
                            Then
                                For Each linha In linhas
                                    If linha <> Nothing Then
                                        oSW.WriteLine(linha)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    Return False
                End Try



            End If
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Sub retornoButton_Click(sender As Object, e As EventArgs) Handles retornoButton.Click
        ' Unlike gerarButton_Click, this checks the destination before loading any data, so an
        ' invalid folder leaves PrevComplementarList unchanged.
        If destinoTextBox.Text = "" Then
            MsgBox("Favor selecionar um Destino para o Arquivo!", MsgBoxStyle.Information)
            destinoTextBox.Focus()
        Else
            If Not System.IO.Directory.Exists(destinoTextBox.Text) Then
                MsgBox("Destino invalido. Favor selecionar um Destino para o Arquivo e Gerar Novamente!", MsgBoxStyle.Critical)
                destinoTextBox.Clear()
                caminhoEnvioButton.Select()

                Exit Sub
            End If


            ' Clearing here replaces any layout records left by gerarButton_Click with return
            ' records.
            PrevComplementarList.Clear()


            Dim listPrevComplementar As New List(Of Business.PrevidenciaComplementar)

            listPrevComplementar = (New Business.PrevidenciaComplementarBusiness).PessoasRetorno()

            ' Nothing and an empty list are both treated as no data: a message is shown and no
            ' file is created.
            If listPrevComplementar Is Nothing OrElse listPrevComplementar.Count = 0 Then
                MsgBox("Nenhum registro encontrado para geração do retorno!", MsgBoxStyle.Information)
            Else

                arquivoProgressBar.EditValue = 0
                arquivoProgressBar.Properties.Maximum = listPrevComplementar.Count
                gerarButton.Enabled = False
                retornoButton.Enabled = False

                For Each item As Business.PrevidenciaComplementar In listPrevComplementar
                    ' Copies only the fields RetornoLinha writes, applying the same
                    ' eleven-character CPF padding as gerarButton_Click.
                    Dim novoItem As New Business.PrevidenciaComplementar
                    novoItem.CodigoCliente = item.CodigoCliente
                    novoItem.Populacao = item.Populacao
                    novoItem.MatriculaServidor = item.MatriculaServidor
                    novoItem.Codigo = item.Codigo
                    novoItem.Orgao = item.Orgao
                    novoItem.UO = item.UO
                    novoItem.PV = item.PV
                    Dim cpfAux As String = If(item.CPF, "")
                    If cpfAux.Length < 11 Then
                        novoItem.CPF = cpfAux.PadLeft(11, "0")
                    Else
                        novoItem.CPF = cpfAux
                    End If
                    novoItem.AnoMes = item.AnoMes
                    novoItem.AnoMesReferencia = item.AnoMesReferencia
                    novoItem.CodigoRubrica = item.CodigoRubrica
                    novoItem.NomeRubrica = item.NomeRubrica
                    novoItem.Valor = item.Valor
                    novoItem.Percentual = item.Percentual
                    novoItem.Natureza = item.Natureza

                    PrevComplementarList.Add(novoItem)

                    ' DoEvents lets the bar repaint. The buttons were disabled above, so a click
                    ' processed here cannot restart the copy.
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next
                ' The buttons come back before the file is written. GeraRetorno then runs on the
                ' UI thread, so no click is handled until it returns.
                gerarButton.Enabled = True
                retornoButton.Enabled = True

                Dim retorno = GeraRetorno()
                If retorno Then
                    MsgBox("Arquivo de Retorno Gerado com Sucesso!", MsgBoxStyle.Information)
                Else
                    MsgBox("Erro na Geração do Arquivo de Retorno!", MsgBoxStyle.Critical)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one 114-character line per record, as long as Valor fits in 15 digits after scaling
    ''' and Percentual stays below 100000. Numeric codes are left-padded with zeros, while
    ''' NomeRubrica and Natureza are right-padded with spaces. Any exception message goes to
    ''' SplashScreenManager.Default.SetWaitFormDescription, and Nothing is returned instead of a
    ''' partial list.
    ''' </summary>
    Public Function RetornoLinha(dt As List(Of Business.PrevidenciaComplementar)) As List(Of String)
        Try

            Dim linhas As New List(Of String)
            If dt.Count > 0 Then


                For Each item As Business.PrevidenciaComplementar In dt
                    Dim linha As String = ""
                    linha &= Campo(item.CodigoCliente, 3, True, "0")
                    linha &= Campo(item.Populacao, 1, True, "0")
                    ' SomenteNumeros drops punctuation before padding, e.g. a matrícula "12.345-6"
                    ' becomes "00123456".
                    linha &= Campo(SomenteNumeros(item.MatriculaServidor), 8, True, "0")
                    linha &= Campo(SomenteNumeros(item.Orgao), 2, True, "0")
                    linha &= Campo(SomenteNumeros(item.UO), 3, True, "0")
                    linha &= Campo(item.PV, 2, True, "0")
                    linha &= Campo(SomenteNumeros(item.CPF), 11, True, "0")
                    linha &= Campo(SomenteNumeros(item.AnoMes), 6, True, "0")
                    linha &= Campo(SomenteNumeros(item.AnoMesReferencia), 6, True, "0")
                    linha &= Campo(SomenteNumeros(item.CodigoRubrica), 6, True, "0")
                    linha &= Campo(item.NomeRubrica, 45, False, " ")
                    ' Valor and Percentual bypass Campo, so they are not trimmed, cut or
                    ' upper-cased, and their width depends only on the formatter.
                    linha &= FormatarValor(item.Valor)
                    linha &= FormatarPercentual(item.Percentual)
                    linha &= Campo(item.Natureza, 1, False, " ")

                    linhas.Add(linha)
                Next


            End If
            Return linhas
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds one layout line per record from the fields in fixed order. Campo always returns
    ''' exactly its width and CampoData always returns eight characters, so every line is 1376
    ''' characters. Errors are handled as in RetornoLinha: the message goes to the wait form
    ''' description and Nothing is returned.
    ''' </summary>
    Public Function ServidoresLinha(dt As List(Of Business.PrevidenciaComplementar)) As List(Of String)
        Try
            Dim linhas As New List(Of String)
            If dt.Count > 0 Then
                For Each item As Business.PrevidenciaComplementar In dt

                    Dim linha As String = ""

                    linha &= Campo(item.RegimeContratacao, 2, False, " ")

                    linha &= Campo(item.Orgao, 2, False, " ")

                    linha &= Campo(item.UO, 3, False, " ")

                    ' Codigo keeps only its digits and is zero-filled to 15, e.g. "A-42" becomes
                    ' "000000000000042".
                    linha &= Campo(SomenteNumeros(item.Codigo), 15, True, "0")

                    linha &= Campo(item.Nome, 60, False, " ")

                    linha &= Campo(item.Endereco, 100, False, " ")

                    linha &= Campo(item.Numero, 5, False, " ")

                    linha &= Campo(SomenteNumeros(item.CEP), 8, True, "0")

                    linha &= Campo(item.Complemento, 45, False, " ")

                    linha &= Campo(item.Bairro, 45, False, " ")

                    linha &= Campo(item.UF, 2, False, " ")

                    linha &= Campo(item.Cidade, 45, False, " ")

                    linha &= Campo(item.CodigoMovimento, 2, False, " ")

                    ' Phone numbers are reduced to digits but, unlike the zero-filled numeric
                    ' fields, stay left-aligned and space-filled.
                    linha &= Campo(SomenteNumeros(item.Telefone), 15, False, " ")

                    linha &= Campo(SomenteNumeros(item.Celular), 15, False, " ")

                    linha &= Campo(item.Email, 40, False, " ")

                    ' Only dots, hyphens and slashes are removed from the RG, so letters and other
                    ' characters survive and are then upper-cased by Campo.
                    linha &= Campo(If(item.NumeroRG, "").Replace(".", "").Replace("-", "").Replace("/", ""), 20, False, " ")

                    linha &= Campo(item.OrgaoExpRG, 20, False, " ")

                    linha &= CampoData(item.DataExpedicaoRG)

                    linha &= Campo(item.Naturalidade, 47, False, " ")

                    ' The CPF was already padded when copied. A value like "123.456.789-0" kept
                    ' its punctuation then, and is stripped and re-padded here, giving
                    ' "01234567890".
                    linha &= Campo(SomenteNumeros(item.CPF), 11, True, "0")

                    linha &= Campo(SomenteNumeros(item.CTPS), 15, True, "0")

                    linha &= Campo(item.Sexo, 1, False, " ")


                    linha &= Campo(item.EstadoCivil, 1, False, " ")
                    linha &= Campo(item.NumeroDependente, 2, False, " ")

                    linha &= Campo(item.Banco, 3, False, " ")

                    linha &= Campo(item.Agencia, 4, False, " ")

                    linha &= Campo(item.ContaCorrente, 15, False, " ")

                    linha &= CampoData(item.DataAtualizacao)
                    linha &= CampoData(item.DataAdesao)
                    linha &= CampoData(item.DataNascimento)
                    linha &= CampoData(item.DataIngresso)
                    linha &= CampoData(item.DataDemissao)



                    linha &= Campo(item.CentroCusto, 40, False, " ")

                    linha &= Campo(item.Cargo, 40, False, " ")

                    linha &= Campo(item.Departamento, 40, False, " ")

                    linha &= Campo(item.Secao, 40, False, " ")

                    linha &= CampoData(item.DataNascimentoConjuge)

                    linha &= Campo(item.NomeConjuge, 60, False, " ")

                    linha &= Campo(item.PV, 2, False, " ")

                    linha &= Campo(item.Instrucao, 1, False, " ")

                    linha &= Campo(item.Formacao, 45, False, " ")

                    linha &= Campo(item.Classe, 45, False, " ")

                    linha &= Campo(item.Funcao, 45, False, " ")

                    linha &= Campo(item.UnidadeOrgao, 45, False, " ")

                    linha &= Campo(item.Setor, 45, False, " ")

                    linha &= Campo(item.EnderecoFuncional, 100, False, " ")

                    linha &= Campo(item.NumeroEnderecoFuncional, 5, False, " ")

                    linha &= Campo(item.ComplementoEnderecoFuncional, 45, False, " ")

                    linha &= Campo(item.BairroEnderecoFuncional, 45, False, " ")

                    linha &= Campo(SomenteNumeros(item.CEPEnderecoFuncional), 8, True, "0")

                    linha &= Campo(item.CidadeEnderecoFuncional, 45, False, " ")

                    linha &= Campo(item.UFEnderecoFuncional, 2, False, " ")

                    linha &= Campo(SomenteNumeros(item.TelefoneFuncional), 15, False, " ")

                    linha &= Campo(SomenteNumeros(item.CelularFuncional), 15, False, " ")

                    linha &= Campo(item.EmailFuncional, 40, False, " ")

                    linha &= Campo(item.ManutencaoAliquota, 1, False, " ")

                    ' PercentualContribuicao is text and is converted to Decimal for the call,
                    ' e.g. 8.5 gives "08500". Percentages of 100 or more give six digits, and
                    ' Campo keeps the first five.
                    linha &= Campo(FormatarPercentualLinha(item.PercentualContribuicao), 5, False, " ")

                    linha &= Campo(item.OpcaoTributacao, 1, False, " ")

                    linha &= Campo(item.AdesaoAutomatica, 1, False, " ")

                    linha &= Campo(item.Migracao, 1, False, " ")

                    linhas.Add(linha)
                Next


            End If
            Return linhas
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' The chosen path is only checked for existence when a file is generated, not here.
    ''' </summary>
    Private Sub caminhoEnvioButton_Click(sender As Object, e As EventArgs) Handles caminhoEnvioButton.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            destinoTextBox.Text = FolderBrowserDialog1.SelectedPath
            botoesToolStrip.Focus()
            gerarButton.Select()
        End If
    End Sub

#Region "Layout do Arquivo"

    ''' <summary>
    ''' Turns any value into a fixed-width field. Nothing becomes empty; the text is then trimmed,
    ''' passed through Utils.RemoveAcent, upper-cased, cut to tamanho keeping its leftmost
    ''' characters, and padded on the chosen side. E.g. Campo("abc", 5, True, "0") gives "00ABC" and
    ''' Campo("123456", 3) gives "123".
    ''' </summary>
    Private Function Campo(ByVal valor As Object, ByVal tamanho As Integer, Optional ByVal padLeft As Boolean = False, Optional ByVal caractere As Char = " ") As String
        Dim valorAux = (If(valor, "")).ToString()
        valorAux = valorAux.Trim()
        valorAux = Utils.RemoveAcent(valorAux).ToUpper()
        If valorAux.Length > tamanho Then
            valorAux = valorAux.Substring(0, tamanho)
        End If

        If padLeft Then
            Return valorAux.PadLeft(tamanho, caractere)
        Else
            Return valorAux.PadRight(tamanho, caractere)
        End If
    End Function

    ''' <summary>
    ''' Keeps only the characters Char.IsDigit accepts, e.g. "123.456.789-01" gives "12345678901".
    ''' Nothing or empty input gives an empty string, which Campo then pads.
    ''' </summary>
    Private Function SomenteNumeros(ByVal valor As String) As String
        If String.IsNullOrEmpty(valor) Then Return ""
        Return New String(valor.Where(Function(c) Char.IsDigit(c)).ToArray())
    End Function

    ''' <summary>
    ''' Writes the amount in cents with no separator, zero-filled to 15. For example, 12.345 becomes
    ''' 1234.5, which Math.Round on Decimal rounds to even as 1234, written "000000000001234".
    ''' Amounts that need more than 15 digits are not cut.
    ''' </summary>
    Private Function FormatarValor(ByVal valor As Decimal) As String
        Return CLng(Math.Round(valor * 100D, 0)).ToString().PadLeft(15, "0")
    End Function

    ''' <summary>
    ''' Keeps only the whole part, truncating toward zero, e.g. 7.9 gives "00007". Unlike
    ''' FormatarPercentualLinha, it applies no scaling.
    ''' </summary>
    Private Function FormatarPercentual(ByVal percentual As Decimal) As String
        Dim percentualInteiro As Integer = CInt(Math.Truncate(percentual))
        Return percentualInteiro.ToString().PadLeft(5, "0")
    End Function

    ''' <summary>
    ''' Scales by 1000 and rounds midpoints away from zero, giving three implied decimals: 2.1235
    ''' becomes 2123.5, rounds to 2124 and is written "02124".
    ''' </summary>
    Private Function FormatarPercentualLinha(ByVal percentual As Decimal) As String
        Dim percentualInteiro As Integer = CInt(Math.Round(percentual * 1000D, 0, MidpointRounding.AwayFromZero))
        Return percentualInteiro.ToString("00000")
    End Function

    ''' <summary>
    ''' Always returns eight characters: Nothing, DBNull, or text that does not parse as a date each
    ''' become eight spaces. Any other value, a DateTime included, is turned into text and parsed
    ''' again with the current culture before being written as ddMMyyyy.
    ''' </summary>
    Private Function CampoData(valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then
            Return Space(8)
        End If
        Dim dataValor As DateTime
        If DateTime.TryParse(valor.ToString(), dataValor) Then
            Return dataValor.ToString("ddMMyyyy")
        End If
        Return Space(8)
    End Function

#End Region

    Private Sub percentualContribuicaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles percentualContribuicaoTextBox.KeyDown
        ' Enter moves through the fields in the order gerarButton_Click validates them:
        ' percentage, Adesão Automática, Migração, then the generate button.
        If e.KeyCode = Keys.Enter Then
            adesaoAutomaticaComboBox.Focus()
        End If
    End Sub

    Private Sub percentualContribuicaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles percentualContribuicaoTextBox.KeyPress
        ' Utils.SoDecimal receives the character code and the text box. A returned 0 marks the key
        ' as handled, so the character never reaches the box.
        Dim codigo As Short = Asc(e.KeyChar)
        codigo = Utils.SoDecimal(codigo, sender)
        If codigo = 0 Then e.Handled = True
    End Sub

    Private Sub percentualContribuicaoTextBox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles percentualContribuicaoTextBox.Validating
        ' An empty box becomes 0 before formatting, so FormatNumber never receives an empty
        ' string.
        If percentualContribuicaoTextBox.Text = "" Then
            percentualContribuicaoTextBox.Text = 0
        End If

        ' Rewrites the value with four decimals in the current culture, e.g. 1234.5 shows as
        ' 1,234.5000 in a US locale. Decimal.TryParse in gerarButton_Click accepts the group
        ' separator, so this text parses back.
        percentualContribuicaoTextBox.Text = FormatNumber(percentualContribuicaoTextBox.Text, 4)
    End Sub

    Private Sub adesaoAutomaticaComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles adesaoAutomaticaComboBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            migracaoComboBox.Focus()
        End If
    End Sub

    Private Sub migracaoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles migracaoComboBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Uses the same two-step focus as caminhoEnvioButton_Click: first the tool strip, then
            ' gerarButton.
            botoesToolStrip.Focus()
            gerarButton.Select()
        End If
    End Sub
End Class

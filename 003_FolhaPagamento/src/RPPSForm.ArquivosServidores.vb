' Turns lists of pension-scheme records (insured people, dependents, contributions, contribution
' breakdowns and service-time deductions) into pipe-delimited text lines, and writes the
' dependents and contributions lines to files in a folder the user picks. Each Gera* method reads
' the folder from destinoTextBox and keeps only the Pendente items of the form's list. It then
' calls the matching *Linha builder to get an ArrayList of strings, recreates the target file
' empty and appends the lines to it. The builders share one error path: they post the exception
' message to the DevExpress wait form and rethrow, so the caller's Catch decides what the user
' sees. The check box handlers clear progress and icons whenever a selection changes, and two
' helpers format byte sizes and turn checksum bytes into hex.
Imports Business
Imports System.IO
Imports DevExpress.XtraSplashScreen

Partial Public Class RPPSForm
    Inherits System.Windows.Forms.Form

    'Lista dos dados

    ''' <summary>
    ''' Builds one pipe-delimited line per insured person, in the fixed column order below. Values
    ''' are not escaped, so a "|" inside any text field shifts every later column. Any exception
    ''' discards the whole batch: the message goes to the wait form and the exception is rethrown.
    ''' </summary>
    Public Function ServidoresLinha(ByVal dt As List(Of PessoasRPPS))
        Try
            ' The function has no As clause, so this ArrayList of String goes back to the caller
            ' typed as Object, and callers must cast it, as GeraDependentes does with DirectCast
            ' to IEnumerable. An empty input list gives an empty ArrayList, not Nothing.
            Dim arr As ArrayList = New ArrayList()
            If dt.Count > 0 Then
                For Each row In dt
                    Dim str As String
                    ' The first three columns and Deficiente, CPF and DataNascimento further down
                    ' call ToString with no empty check. If any of them is a Nothing reference,
                    ' the call throws and the whole batch is lost through the Catch below.
                    str = row.Segurado.ToString
                    str += "|"
                    str += row.Nome.ToString
                    str += "|"
                    str += row.Sexo.ToString
                    str += "|"
                    ' VB's = on strings treats Nothing as equal to "", so this test, and every =
                    ' "" test below, covers both a missing and an empty value. Either way the
                    ' column is written empty, because "".ToString appends nothing.
                    If (row.EstadoCivil = "") Then
                        str += "".ToString
                    Else
                        str += row.EstadoCivil.ToString
                    End If
                    str += "|"
                    If (row.Cor = "") Then
                        str += "".ToString
                    Else
                        str += row.Cor.ToString
                    End If
                    str += "|"
                    If (row.Escolaridade = "") Then
                        str += "".ToString
                    Else
                        str += row.Escolaridade.ToString
                    End If
                    str += "|"
                    If (row.Formacao = "") Then
                        str += "".ToString
                    Else
                        str += row.Formacao.ToString
                    End If
                    str += "|"
                    str += row.Deficiente.ToString
                    str += "|"
                    ' Column 9 is the literal "1" and does not come from the row. The same literal
                    ' also fills columns 12, 22 and 30, so they must stay at these positions for
                    ' the column count to hold.
                    str += "1"
                    str += "|"
                    str += row.CPF.ToString
                    str += "|"
                    If (row.NumeroRG = "") Then
                        str += "".ToString
                    Else
                        str += row.NumeroRG.ToString
                    End If
                    str += "|"
                    str += "1".ToString
                    str += "|"
                    If (row.UFRG = "") Then
                        str += "".ToString
                    Else
                        str += row.UFRG.ToString
                    End If
                    str += "|"
                    ' For a nullable date, Is Nothing is true when it has no value, so .Value is
                    ' read only when a date exists. The other three nullable dates in this method
                    ' are guarded the same way, but DataNascimento is not.
                    If (row.DataExpedicaoRG Is Nothing) Then
                        str += "".ToString
                    Else
                        ' In a custom format string the "/" is replaced by the current culture's
                        ' date separator, so the dates in this file follow the machine's culture
                        ' unless that separator is already "/".
                        str += row.DataExpedicaoRG.Value.ToString("dd/MM/yyyy")
                    End If
                    str += "|"
                    If (row.NIS = "") Then
                        str += "".ToString
                    Else
                        str += row.NIS.ToString
                    End If
                    str += "|"
                    If (row.NumCertReservista = "") Then
                        str += "".ToString
                    Else
                        str += row.NumCertReservista.ToString
                    End If
                    str += "|"
                    ' A stored "0" counts as empty for the voter-title number, zone and section,
                    ' so zero is never written in these three columns. Or does not short-circuit,
                    ' but both string comparisons are harmless.
                    If (row.NumTituloEleitoral = "0" Or row.NumTituloEleitoral = "") Then
                        str += "".ToString
                    Else
                        str += row.NumTituloEleitoral.ToString
                    End If
                    str += "|"
                    If (row.ZonaEleitoral = "0" Or row.ZonaEleitoral = "") Then
                        str += "".ToString
                    Else
                        str += row.ZonaEleitoral.ToString
                    End If
                    str += "|"
                    If (row.SecaoTituloEleitoral = "0" Or row.SecaoTituloEleitoral = "") Then
                        str += "".ToString
                    Else
                        str += row.SecaoTituloEleitoral.ToString
                    End If
                    str += "|"
                    If (row.UFEleitoral = "") Then
                        str += "".ToString
                    Else
                        str += row.UFEleitoral.ToString
                    End If
                    str += "|"
                    If (row.NumDocNacIdentidade = "") Then
                        str += "".ToString
                    Else
                        str += row.NumDocNacIdentidade.ToString
                    End If
                    str += "|"
                    str += "1".ToString
                    str += "|"
                    If (row.UFDNI = "") Then
                        str += "".ToString
                    Else
                        str += row.UFDNI.ToString
                    End If
                    str += "|"
                    If (row.DataEmissaoDNI Is Nothing) Then
                        str += "".ToString
                    Else
                        str += row.DataEmissaoDNI.Value.ToString("dd/MM/yyyy")
                    End If
                    str += "|"
                    If (row.NumeroCTPS = "") Then
                        str += "".ToString
                    Else
                        str += row.NumeroCTPS.ToString
                    End If
                    str += "|"
                    If (row.SerieCTPS = "") Then
                        str += "".ToString
                    Else
                        str += row.SerieCTPS.ToString
                    End If
                    str += "|"
                    If (row.UFCTPS = "") Then
                        str += "".ToString
                    Else
                        str += row.UFCTPS.ToString
                    End If
                    str += "|"
                    If (row.DataEmissaoCTPS Is Nothing) Then
                        str += "".ToString
                    Else
                        str += row.DataEmissaoCTPS.Value.ToString("dd/MM/yyyy")
                    End If
                    str += "|"
                    If (row.NumeroCNH = "") Then
                        str += "".ToString
                    Else
                        str += row.NumeroCNH.ToString
                    End If
                    str += "|"
                    str += "1".ToString
                    str += "|"
                    If (row.UFCNH = "") Then
                        str += "".ToString
                    Else
                        str += row.UFCNH.ToString
                    End If
                    str += "|"
                    If (row.DataEmissaoCNH Is Nothing) Then
                        str += "".ToString
                    Else
                        str += row.DataEmissaoCNH.Value.ToString("dd/MM/yyyy")
                    End If
                    str += "|"
                    If (row.DataValidadeCNH Is Nothing) Then
                        str += "".ToString
                    Else
                        str += row.DataValidadeCNH.Value.ToString("dd/MM/yyyy")
                    End If
                    str += "|"
                    If (row.CategoriaCNH = "") Then
                        str += "".ToString
                    Else
                        str += row.CategoriaCNH.ToString
                    End If
                    str += "|"
                    If (row.NumeroRegNascimento = "") Then
                        str += "".ToString
                    Else
                        str += row.NumeroRegNascimento.ToString
                    End If
                    str += "|"
                    If (row.LivroRegNascimento = "") Then
                        str += "".ToString
                    Else
                        str += row.LivroRegNascimento.ToString
                    End If
                    str += "|"
                    If (row.FolhaRegNascimento = "") Then
                        str += "".ToString
                    Else
                        str += row.FolhaRegNascimento.ToString
                    End If
                    str += "|"
                    ' DataNascimento is read through .Value with no check. A row without a birth
                    ' date raises InvalidOperationException, and the Catch turns that into a
                    ' failure of the whole list, not a skipped row.
                    str += row.DataNascimento.Value.ToString("dd/MM/yyyy")
                    str += "|"
                    If (row.PaisNacionalidade = "") Then
                        str += "".ToString
                    Else
                        str += row.PaisNacionalidade.ToString
                    End If
                    str += "|"
                    If (row.CidadeNascimento = "") Then
                        str += "".ToString
                    Else
                        str += row.CidadeNascimento.ToString
                    End If
                    str += "|"
                    If (row.NomePai = "") Then
                        str += "".ToString
                    Else
                        str += row.NomePai.ToString
                    End If
                    str += "|"
                    If (row.NomeMae = "") Then
                        str += "".ToString
                    Else
                        str += row.NomeMae.ToString
                    End If
                    str += "|"
                    If (row.CEP = "") Then
                        str += "".ToString
                    Else
                        str += row.CEP.ToString
                    End If
                    str += "|"
                    If (row.TipoLogradouro = "") Then
                        str += "".ToString
                    Else
                        str += row.TipoLogradouro.ToString
                    End If
                    str += "|"
                    If (row.Endereco = "") Then
                        str += "".ToString
                    Else
                        str += row.Endereco.ToString
                    End If
                    str += "|"
                    If (row.Numero = "") Then
                        str += "".ToString
                    Else
                        str += row.Numero.ToString
                    End If
                    str += "|"
                    If (row.Bairro = "") Then
                        str += "".ToString
                    Else
                        str += row.Bairro.ToString
                    End If
                    str += "|"
                    If (row.Complemento = "") Then
                        str += "".ToString
                    Else
                        str += row.Complemento.ToString
                    End If
                    str += "|"
                    If (row.Cidade = "") Then
                        str += "".ToString
                    Else
                        str += row.Cidade.ToString
                    End If
                    str += "|"
                    If (row.DDDTelefone = "") Then
                        str += "".ToString
                    Else
                        str += row.DDDTelefone.ToString
                    End If
                    str += "|"
                    If (row.Telefone = "") Then
                        str += "".ToString
                    Else
                        str += row.Telefone.ToString
                    End If
                    str += "|"
                    If (row.DDDCelular = "") Then
                        str += "".ToString
                    Else
                        str += row.DDDCelular.ToString
                    End If
                    str += "|"
                    If (row.Celular = "") Then
                        str += "".ToString
                    Else
                        str += row.Celular.ToString
                    End If
                    str += "|"
                    ' Email is the 54th and last data column. Counting the four literals, every
                    ' line carries exactly 54 separators up to this point, even when every
                    ' optional field is empty.
                    If (row.Email = "") Then
                        str += "".ToString
                    Else
                        str += row.Email.ToString
                    End If
                    str += "|"
                    str = If(str, "")
                    ' str already holds text here, so the If leaves it unchanged. This extra
                    ' separator makes every line end in "||", one more trailing separator than the
                    ' dependents and contribution lines have.
                    str += "|"
                    ' Lines are added in the same order as the input list, so the file order
                    ' matches dt.
                    arr.Add(str)
                Next
            End If

            Return arr
        Catch ex As Exception
            ' The message goes to the wait form before the rethrow so it stays visible while the
            ' caller handles the exception.
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Builds the dependents file in the folder typed in destinoTextBox and creates the folder if
    ''' needed. DependentesRPPSList must be loaded first. An exception outside the write loop ends the
    ''' export with a message box, and the function returns Nothing in every case.
    ''' </summary>
    Public Function GeraDependentes()
        Try
            ' The text is used exactly as typed. A relative path resolves against the process's
            ' current directory, and a path that already ends in "\" gives a doubled separator
            ' when the file name is joined below.
            Dim destino As String = destinoTextBox.Text
            ' CreateDirectory also creates any missing parent folders, so a nested path that does
            ' not exist yet is accepted.
            If Not System.IO.Directory.Exists(destino) Then
                System.IO.Directory.CreateDirectory(destino)
            End If

            ' Only items still marked Pendente are exported. When there are none, no file is
            ' created or truncated, and the function ends without any message.
            Dim ItensList As List(Of DependentesRPPS) = DependentesRPPSList.Where(Function(x) x.Status = EnumHelper.Status.Pendente).ToList()
            Dim conteudo As String = ""
            If ItensList.Count > 0 Then
                ' The name is "Dependentes-" followed by the full month name from MonthName, the
                ' year with no separator, a dash, and today's day, month and year as ddMMyyyy.
                ' MonthName throws for a Mes outside 1 to 12, and two runs on the same day with
                ' the same Mes and Ano target the same file.
                Dim arquivonome As String = "Dependentes-" & MonthName([Shared].Mes) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
                Dim destinoArquivo As String = destino & "\" & arquivonome
                ' If DependentesLinha fails it throws before the file is created or emptied.
                Dim linhas = DependentesLinha(ItensList)
                ' File.Create empties any existing file. Close must run before the StreamWriter
                ' opens the same path, or the open handle would block it with an IOException.
                ' Because the file is recreated empty, append mode below writes only this run's
                ' lines.
                Dim fs As FileStream = File.Create(destinoArquivo)
                fs.Close()

                Try
                    If File.Exists(destinoArquivo) Then
                        Using yorFile As System.IO.StreamWriter = New StreamWriter(destinoArquivo, True)
                            If Not (linhas Is Nothing) Then
                                ' linhas is typed Object because DependentesLinha declares no
                                ' return type, so it must be cast before For Each can walk it.
                                For Each str As Object In DirectCast(linhas, IEnumerable)
                                    If (str <> Nothing) Then
                                        yorFile.WriteLine(str)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception

                End Try
            End If

        Catch ex As Exception
            ' This Catch covers folder creation, filtering, naming, the line builder and
            ' File.Create. The user sees the message, and the caller gets Nothing like in every
            ' other path.
            MsgBox("Ocorreu um erro ao gerar o arquivo de dependentes:" + vbNewLine + ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' One line per dependent. CPF may be empty, but both birth dates are required. A missing one
    ''' throws, and the exception is rethrown for the whole list.
    ''' </summary>
    Public Function DependentesLinha(ByVal dt As List(Of DependentesRPPS))
        Try
            Dim arr As ArrayList = New ArrayList()
            If dt.Count > 0 Then
                For Each row In dt
                    Dim str As String
                    ' Columns 2 and 3 hold CPFSegurado and DataNascimentoSegurado, and the
                    ' dependent's own CPF and birth date follow in columns 4 and 5.
                    str = row.Dependente.ToString
                    str += "|"
                    str += row.CPFSegurado.ToString
                    str += "|"
                    str += row.DataNascimentoSegurado.Value.ToString("dd/MM/yyyy")
                    str += "|"
                    If (row.CPF = "") Then
                        str += "".ToString
                    Else
                        str += row.CPF.ToString
                    End If
                    str += "|"
                    str += row.DataNascimento.Value.ToString("dd/MM/yyyy")
                    str += "|"
                    ' The last five values are written with plain ToString and no empty check. A
                    ' Nothing reference among them aborts the whole list.
                    str += row.TipoDependente.ToString
                    str += "|"
                    str += row.IRRF.ToString
                    str += "|"
                    str += row.SalarioFamilia.ToString
                    str += "|"
                    str += row.Previdenciario.ToString
                    str += "|"
                    str += row.Trabalha.ToString
                    ' These lines end with a single separator, unlike the "||" ending of
                    ' ServidoresLinha.
                    str += "|"
                    arr.Add(str)
                Next
            End If
            Return arr
        Catch ex As Exception
            ' Because of the rethrow, GeraDependentes never creates the file and shows its own
            ' message box with the same text.
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Same flow as GeraDependentes. ContribuicoesRPPSList must be loaded first, and an empty
    ''' destinoTextBox makes CreateDirectory throw, which ends the export with a message box.
    ''' </summary>
    Public Function GeraContribuicoes()
        Try
            Dim destino As String = destinoTextBox.Text
            If Not System.IO.Directory.Exists(destino) Then
                System.IO.Directory.CreateDirectory(destino)
            End If

            ' As for dependents, only Pendente items are written. An empty result leaves any
            ' earlier file for the same name untouched.
            Dim ItensList As List(Of ContribuicoesRPPS) = ContribuicoesRPPSList.Where(Function(x) x.Status = EnumHelper.Status.Pendente).ToList()
            Dim conteudo As String = ""
            If ItensList.Count > 0 Then
                ' Same naming pattern as the dependents file, so both files from one run differ
                ' only in the prefix.
                Dim arquivonome As String = "Contribuições-" & MonthName([Shared].Mes) & [Shared].Ano & "-" & Today.ToString("ddMMyyyy") & ".txt"
                Dim destinoArquivo As String = destino & "\" & arquivonome
                ' The lines are built before File.Create, so a row that makes ContribuicoesLinha
                ' throw leaves an existing file with this name unchanged.
                Dim linhas = ContribuicoesLinha(ItensList)
                ' Recreating the file empty is what keeps the append-mode writer below from adding
                ' lines after those of an earlier run on the same day.
                Dim fs As FileStream = File.Create(destinoArquivo)
                fs.Close()

                Try
                    If File.Exists(destinoArquivo) Then
                        Using yorFile As System.IO.StreamWriter = New StreamWriter(destinoArquivo, True)
                            If Not (linhas Is Nothing) Then
                                For Each str As Object In DirectCast(linhas, IEnumerable)
                                    If (str <> Nothing) Then
                                        yorFile.WriteLine(str)
                                    End If
                                Next
                            End If
                        End Using
                    End If
                Catch ex As Exception

                End Try
            End If

        Catch ex As Exception
            ' The export ends here with a message box, and the function returns Nothing.
            MsgBox("Ocorreu um erro ao gerar o arquivo de contribuições:" + vbNewLine + ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' One line per contribution, in the column order below. A missing DataNascimento, or a Nothing
    ''' in any unchecked field, rethrows for the entire list.
    ''' </summary>
    Public Function ContribuicoesLinha(ByVal dt As List(Of ContribuicoesRPPS))
        Try
            Dim arr As ArrayList = New ArrayList()
            If dt.Count > 0 Then
                For Each row In dt
                    Dim str As String
                    ' Column order is Contribuicao, CNPJEntidade, CPF, birth date, CodigoSegurado,
                    ' the literal "1", Exercicio, Mes, Origem, TipoCalculo, CodigoIndentificador,
                    ' then the amounts.
                    str = row.Contribuicao.ToString
                    str += "|"
                    str += row.CNPJEntidade.ToString
                    str += "|"
                    str += row.CPF.ToString
                    str += "|"
                    str += row.DataNascimento.Value.ToString("dd/MM/yyyy")
                    str += "|"
                    str += row.CodigoSegurado.ToString
                    str += "|"
                    ' Column 6 is always "1", at the same position as in
                    ' ComposicaoContribuicoesLinha and DeducaoTempoContribuicao.
                    str += "1".ToString
                    str += "|"
                    str += row.Exercicio.ToString
                    str += "|"
                    str += row.Mes.ToString
                    str += "|"
                    str += row.Origem.ToString
                    str += "|"
                    str += row.TipoCalculo.ToString
                    str += "|"
                    str += row.CodigoIndentificador.ToString
                    str += "|"
                    ' Amounts are written by each value's own ToString, with no fixed format. Only
                    ' the dates get an explicit pattern.
                    str += row.Remuneracao.ToString
                    str += "|"
                    str += row.BasePatronal.ToString
                    str += "|"
                    str += row.ValorPatronal.ToString
                    str += "|"
                    ' TaxaAdministrativa and ContribuicaoAdicional are the only columns here
                    ' written empty when missing. Every other field must hold a value.
                    If (row.TaxaAdministrativa = "") Then
                        str += "".ToString
                    Else
                        str += row.TaxaAdministrativa.ToString
                    End If
                    str += "|"
                    If (row.ContribuicaoAdicional = "") Then
                        str += "".ToString
                    Else
                        str += row.ContribuicaoAdicional.ToString
                    End If
                    str += "|"
                    str += row.BaseFuncional.ToString
                    str += "|"
                    str += row.ValorFuncional.ToString
                    str += "|"
                    arr.Add(str)
                Next
            End If
            Return arr
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' One line per contribution breakdown entry. Only Referencia may be empty. Any exception
    ''' is rethrown for the whole list.
    ''' </summary>
    Public Function ComposicaoContribuicoesLinha(ByVal dt As List(Of ComposicaoContribuicoesRPPS))
        Try
            Dim arr As ArrayList = New ArrayList()
            If dt.Count > 0 Then
                For Each row In dt
                    Dim str As String
                    ' The first eleven columns match ContribuicoesLinha's layout, except that
                    ' column 5 takes CodigoVinculo where contributions use CodigoSegurado. The
                    ' event, amount and classification columns follow.
                    str = row.ComposicaoContribuicoes.ToString
                    str += "|"
                    str += row.CNPJEntidade.ToString
                    str += "|"
                    str += row.CPF.ToString
                    str += "|"
                    str += row.DataNascimento.Value.ToString("dd/MM/yyyy")
                    str += "|"
                    str += row.CodigoVinculo.ToString
                    str += "|"
                    str += "1".ToString
                    str += "|"
                    str += row.Exercicio.ToString
                    str += "|"
                    str += row.Mes.ToString
                    str += "|"
                    str += row.Origem.ToString
                    str += "|"
                    str += row.TipoCalculo.ToString
                    str += "|"
                    str += row.CodigoIndentificador.ToString
                    str += "|"
                    str += row.Evento.ToString
                    str += "|"
                    str += row.DescricaoEvento.ToString
                    str += "|"
                    ' A Nothing or empty Referencia gives an empty column between DescricaoEvento
                    ' and Valor, so the column count stays fixed.
                    If (row.Referencia = "") Then
                        str += "".ToString
                    Else
                        str += row.Referencia.ToString
                    End If
                    str += "|"
                    str += row.Valor.ToString
                    str += "|"
                    str += row.TipoRubrica.ToString
                    str += "|"
                    str += row.RPPS.ToString
                    str += "|"
                    ' Each line ends with a single separator after RPPS.
                    arr.Add(str)
                Next
            End If
            Return arr
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw
        End Try
    End Function


    ''' <summary>
    ''' One line per service-time deduction. DataInicio and DataFinal are formatted directly,
    ''' without .Value, while DataNascimento still needs a value or the whole list throws.
    ''' </summary>
    Public Function DeducaoTempoContribuicao(ByVal dt As List(Of DeducaoTempoContribuicaoRPPS))
        Try
            Dim arr As ArrayList = New ArrayList()
            If dt.Count > 0 Then
                For Each row In dt
                    Dim str As String
                    ' The layout starts like ComposicaoContribuicoesLinha: identifier, CNPJ, CPF,
                    ' birth date, CodigoVinculo and the literal "1". The period, day count,
                    ' deduction type and time columns follow.
                    str = row.DeducaoTempo.ToString
                    str += "|"
                    str += row.CNPJEntidade.ToString
                    str += "|"
                    str += row.CPF.ToString
                    str += "|"
                    str += row.DataNascimento.Value.ToString("dd/MM/yyyy")
                    str += "|"
                    str += row.CodigoVinculo.ToString
                    str += "|"
                    str += "1".ToString
                    str += "|"
                    str += row.DataInicio.ToString("dd/MM/yyyy")
                    str += "|"
                    str += row.DataFinal.ToString("dd/MM/yyyy")
                    str += "|"
                    ' Dias is written as stored. This method does not derive it from DataInicio
                    ' and DataFinal.
                    str += row.Dias.ToString
                    str += "|"
                    str += row.CodigoTipoDeducao.ToString
                    str += "|"
                    str += row.DescricaoTipoDeducao.ToString
                    str += "|"
                    str += row.TipoDeducaoSIPREV.ToString
                    str += "|"
                    ' The seven Tempo* columns are written one after another with ToString and no
                    ' empty check.
                    str += row.TempoContribuicaoGeral.ToString
                    str += "|"
                    str += row.TempoMagisterio.ToString
                    str += "|"
                    str += row.TempoEspecial.ToString
                    str += "|"
                    str += row.TempoDeficiencia.ToString
                    str += "|"
                    str += row.TempoCargo.ToString
                    str += "|"
                    str += row.TempoServicoPublico.ToString
                    str += "|"
                    str += row.TempoCarreira.ToString
                    str += "|"
                    arr.Add(str)
                Next
            End If
            ' An empty input list returns an empty ArrayList.
            Return arr
        Catch ex As Exception
            SplashScreenManager.Default.SetWaitFormDescription(ex.Message)
            Throw
        End Try
    End Function

    Private Sub caminhoEnvioButton_Click(sender As Object, e As EventArgs) Handles caminhoEnvioButton.Click
        ' Cancelling the dialog leaves destinoTextBox as it was.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            destinoTextBox.Text = FolderBrowserDialog1.SelectedPath
            ' Focus moves to the tool strip and then gerarButton is selected, so the generate
            ' button becomes the active control once a folder is chosen.
            botoesToolStrip.Focus()
            gerarButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, picks the control: this handler runs for
    ''' orgaoCheckBox. Any toggle, on or off, resets the progress bar to 0 and removes the check
    ''' box's image.
    ''' </summary>
    Private Sub entidadeCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles orgaoCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        orgaoCheckBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Bound to pessoasCheckBox despite its name. It clears progress and the icon the same way.
    ''' </summary>
    Private Sub servidoresCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles pessoasCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        pessoasCheckBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Bound to dependentesCheckBox despite its name.
    ''' </summary>
    Private Sub departamentosCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles dependentesCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        dependentesCheckBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Same reset for contribuicoesCheckBox.
    ''' </summary>
    Private Sub contribuicoesCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles contribuicoesCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        contribuicoesCheckBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Same reset for secoesCheckBox.
    ''' </summary>
    Private Sub secoesCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles secoesCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        secoesCheckBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Same reset for beneficiosCheckBox.
    ''' </summary>
    Private Sub beneficiosCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles beneficiosCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        beneficiosCheckBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Same reset for cargosCheckBox.
    ''' </summary>
    Private Sub cargosCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles cargosCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        cargosCheckBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Same reset for atoNormativoCheckBox.
    ''' </summary>
    Private Sub atoNormativoCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles atoNormativoCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        atoNormativoCheckBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Same reset for historicoFuncionalCheckBox.
    ''' </summary>
    Private Sub historicoFuncionalCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles historicoFuncionalCheckBox.CheckedChanged
        arquivoProgressBar.EditValue = 0
        historicoFuncionalCheckBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Formats a byte count with one decimal and a unit chosen by repeated division by 1024. The
    ''' unit index goes into SizeSuffixes.
    ''' </summary>
    Private Shared Function TamanhoArquivo(ByVal value As Integer) As String
        If value < 0 Then
            ' A negative value gets a "-" prefix, and its magnitude is formatted recursively.
            ' Integer.MinValue has no positive Integer counterpart, so value * -1 throws
            ' OverflowException for that input.
            Return "-" + TamanhoArquivo(value * -1)
        End If

        Dim i As Integer = 0
        Dim dValue As Decimal = value
        ' Math.Round on a Decimal rounds halves to even, so division continues only while dValue /
        ' 1024 rounds to 1 or more. For example, 512 gives 0.5, which rounds to 0, so it stays at
        ' index 0. 600 gives 0.586, which rounds to 1, so it becomes 0.586 at index 1. 2048
        ' becomes 2 at index 1.
        Do While Math.Round(dValue / 1024) >= 1
            dValue = dValue / 1024
            ' For the largest Integer, 2147483647, the loop stops with dValue near 2 and i = 3, so
            ' i never goes past 3.
            i += 1
        Loop

        ' The n1 format uses the current culture's decimal and group separators, so 600 comes out
        ' as "0.6" or "0,6" followed by the suffix.
        Return String.Format("{0:n1} {1}", dValue, SizeSuffixes(i))
    End Function

    ''' <summary>
    ''' Returns GeraChecksum's bytes as uppercase hex, or a fixed message when no bytes come back.
    ''' It returns "" after showing a message box when an error occurs.
    ''' </summary>
    Public Function RETORNA_SHA1(ByVal local As String)
        Try
            Dim checksum As Byte()
            Try
                ' A failure inside GeraChecksum is reported in its own message box and returns ""
                ' at once, before any formatting.
                checksum = GeraChecksum(local)
            Catch ex As Exception
                MsgBox("Ocorreu um erro ao tentar calcular o checksum :" + vbNewLine + vbCrLf + ex.Message)
                Return ("")
            End Try

            Dim sReturn As String
            If checksum Is Nothing Then
                ' A Nothing result gives this readable text instead of hex, so callers cannot tell
                ' from emptiness alone that no checksum exists.
                sReturn = "CheckSum não calculado."
            Else
                sReturn = ""
                For idx As Integer = 0 To checksum.Length - 1
                    ' X2 writes each byte as two uppercase hex digits with a leading zero. For
                    ' example, bytes 10 and 255 give "0AFF", so the result is twice as long as the
                    ' byte array.
                    sReturn += String.Format("{0:X2}", checksum(idx))
                Next idx
            End If
            Return (sReturn)
        Catch ex As Exception
            ' This Catch handles failures during the hex conversion. The message box shows the
            ' error, and "" is returned.
            MsgBox(ex.Message.ToString)
            Return ("")
        End Try
    End Function

End Class

Imports StiNamespace = Stimulsoft
Imports System.IO
Imports System.Text
Imports Business

Partial Public Class Atuarial2021Form
    Inherits System.Windows.Forms.Form

#Region "Exportar Excel"

    ''' <summary>
    ''' Exports the census as seven semicolon-separated files, in fixed order 1 to 7, into the
    ''' folder chosen in FolderBrowserDialog1. Each file is built fully in memory and then written
    ''' in one step. Each file has its own Try, so the first failure stops the export: files already
    ''' written stay on disk and the remaining ones are not produced.
    ''' </summary>
    Public Sub ExportarExcel()
        ' Everything runs on the UI thread. The folder dialog, seven build-and-write passes over
        ' in-memory lists and the final message happen in sequence inside this one call, and only
        ' the DoEvents calls keep the window responsive. The lists ativos, aposentados,
        ' pensionistas, dependentesList, ativoFalecidos, aposentadoFalecidos and
        ' pensionistaFalecidos are only read and reformatted here, never filled, so they must hold
        ' their data before the call.
        Try
            ' Stays empty unless the dialog returns OK. Every output path below is this value with
            ' a file name appended.
            Dim caminho As String = ""

            ' ShowDialog blocks until the user closes the dialog. Only OK continues; Cancel or
            ' closing the window takes the Else branch.
            If Me.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' SelectedPath is used unchanged for all seven files. Each section joins it to its
                ' own file name with a leading backslash, so every file goes into the same folder.
                caminho = Me.FolderBrowserDialog1.SelectedPath
            Else
                ' Leaving here writes nothing, changes neither the label nor the progress bar, and
                ' shows no message, so a cancelled export is silent.
                Return
            End If

            ' Lets the form repaint after the dialog closes, before the long loops start on the UI
            ' thread.
            Call System.Windows.Forms.Application.DoEvents()

            ' The bar is reset and sized to this list's count for each file. With one increment
            ' per record it reaches Maximum exactly when the last row is added; for an empty list
            ' it stays at 0 of 0.
            Me.atuarialProgressBar.EditValue = 0
            ' Count is read before the section's own Try begins. If ativos were Nothing, the
            ' NullReferenceException would reach the outer Catch rather than the section handler,
            ' and the export would still stop before any file is written. The same holds for the
            ' Count line before every later section.
            Me.atuarialProgressBar.Properties.Maximum = Me.ativos.Count

            ' Each section overwrites this label with its own text, and only a complete run ends
            ' with the success text. After a failure, the label therefore still names the section
            ' that failed.
            Me.informacaoLabel.Text = "Exportando dados dos segurados ativos para planilha do excel..."
            ' The loop below runs on the same thread as the label. Without this yield, the new
            ' text would not be painted until the loop had finished.
            Call System.Windows.Forms.Application.DoEvents()

            ' A failure in this section shows the exception and returns, so files 2 to 7 are not
            ' written and the success message is never shown.
            Try
                ' A new buffer is declared inside each section's Try. A failed section leaves
                ' nothing behind for the next one, and the whole file's text stays in memory until
                ' the single write.
                Dim sb As New StringBuilder

                ' 41 columns. The row built below must list its fields in exactly this order and
                ' number, or every later cell shifts under the wrong heading.
                sb.AppendLine("NU_ANO;NU_MES;CO_IBGE;NO_ENTE;SG_UF;CO_COMP_MASSA;CO_TIPO_FUNDO;" +
                              "NU_CNPJ_ORGAO;NO_ORGAO;CO_PODER;CO_TIPO_PODER;CO_TIPO_POPULACAO;CO_TIPO_CARGO;" +
                              "CO_CRITERIO_ELEGIBILIDADE;ID_SERVIDOR_MATRICULA;ID_SERVIDOR_CPF;ID_SERVIDOR_PIS_PASEP;" +
                              "CO_SEXO_SERVIDOR;CO_EST_CIVIL_SERVIDOR;DT_NASC_SERVIDOR;CO_SITUACAO_FUNCIONAL;" +
                              "CO_TIPO_VINCULO;DT_ING_SERV_PUB;DT_ING_ENTE;DT_ING_CARREIRA;NO_CARREIRA;DT_ING_CARGO;" +
                              "NO_CARGO;VL_BASE_CALCULO;VL_REMUNERACAO;VL_CONTRIBUICAO;NU_TEMPO_RGPS;" +
                              "NU_TEMPO_RPPS_MUN;NU_TEMPO_RPPS_EST;NU_TEMPO_RPPS_FED;NU_DEPENDENTES;" +
                              "IN_ABONO_PERMANENCIA;DT_INICIO_ABONO;IN_PREV_COMP;VL_TETO_ESPECIFICO;" +
                              "DT_PROV_APOSENT")

                ' The formatted values are assigned back onto the record objects, so after the
                ' export the list holds display strings, not the values it was loaded with.
                For Each ativo As AtuarialAtivos In Me.ativos
                    ' Short date in the current culture. Under pt-BR, for example, the 5th of
                    ' March 1980 becomes "05/03/1980".
                    If ativo.DataNascimento IsNot Nothing Then
                        ' Convert.ToDateTime(...).ToShortDateString always drops the time of day,
                        ' unlike the CDate calls below, which keep a non-midnight time. Only
                        ' Nothing is tested here, so an empty string would reach
                        ' Convert.ToDateTime, throw FormatException and stop file 1. If the method
                        ' runs again on the same list without reloading, the value parsed here is
                        ' the short-date text written by the previous run.
                        ativo.DataNascimento = Convert.ToDateTime(ativo.DataNascimento).ToShortDateString
                    Else
                        ' A missing value becomes an empty cell rather than being dropped, so the
                        ' row keeps its 41 fields.
                        ativo.DataNascimento = ""
                    End If

                    ' The empty string is tested as well because CDate("") throws
                    ' InvalidCastException.
                    If ativo.DataIngressoServicoPublico IsNot Nothing AndAlso
                        ativo.DataIngressoServicoPublico <> "" Then
                        ' CDate parses with the current culture. An unparsable value throws, the
                        ' Catch below reports it, and no file 1 is written.
                        ativo.DataIngressoServicoPublico = CDate(ativo.DataIngressoServicoPublico)
                    Else
                        ' Both Nothing and the empty string end here as an empty cell. This is the
                        ' only date in the whole method that is guarded against both.
                        ativo.DataIngressoServicoPublico = ""
                    End If

                    If ativo.DataIngressoEnte IsNot Nothing Then
                        ' CDate parses text with the current culture. The Date it returns becomes
                        ' text again no later than the concatenation, showing only the date when
                        ' the time is midnight. Under pt-BR, "15/03/2005" parses to 15 March 2005
                        ' and is written as "15/03/2005". Only Nothing is tested, so an empty
                        ' string makes CDate throw and stops file 1.
                        ativo.DataIngressoEnte = CDate(ativo.DataIngressoEnte)
                    Else
                        ' A missing entry date becomes an empty cell, so DT_ING_ENTE keeps its
                        ' position and the fields after it stay aligned.
                        ativo.DataIngressoEnte = ""
                    End If

                    If ativo.DataIngressoCarreiraAtual IsNot Nothing Then
                        ' This field goes under DT_ING_CARREIRA. A value whose time is not
                        ' midnight keeps that time in the cell, because CDate, unlike the
                        ' birth-date conversion above, does not drop it.
                        ativo.DataIngressoCarreiraAtual = CDate(ativo.DataIngressoCarreiraAtual)
                    Else
                        ' An empty cell keeps NO_CARREIRA, the next column, in its place.
                        ativo.DataIngressoCarreiraAtual = ""
                    End If

                    If ativo.DataExercicioCargo IsNot Nothing Then
                        ' DataExercicioCargo fills DT_ING_CARGO, the column between NO_CARREIRA
                        ' and NO_CARGO. A parse failure here also ends the export at file 1.
                        ativo.DataExercicioCargo = CDate(ativo.DataExercicioCargo)
                    Else
                        ' An empty cell for a missing date, as with the other dates in this loop.
                        ativo.DataExercicioCargo = ""
                    End If

                    ' A null amount is written as an empty cell, not as zero, so a missing amount
                    ' stays distinguishable from a real 0.
                    If ativo.BaseCalculoMensal IsNot Nothing Then
                        ' FormatDecimal is called with 2, and its result replaces the amount on
                        ' the record, so VL_BASE_CALCULO receives exactly that returned text. The
                        ' dates of this record have already been rewritten by this point, so an
                        ' exception from here on leaves the record partly converted.
                        ativo.BaseCalculoMensal = FormatDecimal(ativo.BaseCalculoMensal, 2)
                    Else
                        ativo.BaseCalculoMensal = ""
                    End If

                    If ativo.RemuneracaoMensal IsNot Nothing Then
                        ' RemuneracaoMensal fills VL_REMUNERACAO, the column right after
                        ' VL_BASE_CALCULO, with the same Nothing-to-empty rule.
                        ativo.RemuneracaoMensal = FormatDecimal(ativo.RemuneracaoMensal, 2)
                    Else
                        ativo.RemuneracaoMensal = ""
                    End If

                    If ativo.ContribuicaoMensal IsNot Nothing Then
                        ' ContribuicaoMensal fills VL_CONTRIBUICAO, the last amount before the
                        ' four contribution-time columns, which are written as held.
                        ativo.ContribuicaoMensal = FormatDecimal(ativo.ContribuicaoMensal, 2)
                    Else
                        ativo.ContribuicaoMensal = ""
                    End If

                    If ativo.TetoConstitucional IsNot Nothing Then
                        ' TetoConstitucional fills VL_TETO_ESPECIFICO, the next-to-last column.
                        ' DataProvavelAposentadoria follows it and is concatenated as held, with
                        ' no date conversion.
                        ativo.TetoConstitucional = FormatDecimal(ativo.TetoConstitucional, 2)
                    Else
                        ativo.TetoConstitucional = ""
                    End If

                    ' 41 fields joined by ";" in header order. Nothing is quoted, so a value
                    ' containing ";" or a line break would add columns or rows.
                    sb.AppendLine(ativo.Ano & ";" & ativo.Mes & ";" & ativo.CodigoEnteIBGE & ";" & ativo.NomeEnte & ";" & ativo.UFEnte & ";" &
                                  ativo.ComposicaoMassa & ";" & ativo.ComposicaoMassa2 & ";" & FormataCNPJ(ativo.CNPJ) & ";" & ativo.NomeEntidade & ";" &
                                  ativo.Poder & ";" & ativo.Tipo & ";" & ativo.PopulacaoCobertaA & ";" & ativo.EspecificacaoTipoCargoB & ";" &
                                  ativo.CriterioElegibilidadeC & ";" & ativo.Matricula & ";" & FormataCPF(ativo.CPF) & ";" & ativo.PISPASEP & ";" &
                                  ativo.Sexo & ";" & ativo.EstadoCivil & ";" & ativo.DataNascimento & ";" & ativo.SituacaoFuncional & ";" &
                                  ativo.TipoVinculo & ";" & ativo.DataIngressoServicoPublico & ";" & ativo.DataIngressoEnte & ";" & ativo.DataIngressoCarreiraAtual & ";" &
                                  ativo.NomeCarreira & ";" & ativo.DataExercicioCargo & ";" & ativo.NomeCargo & ";" & ativo.BaseCalculoMensal & ";" &
                                  ativo.RemuneracaoMensal & ";" & ativo.ContribuicaoMensal & ";" & ativo.TempoContribuicaoAntRGPS & ";" &
                                  ativo.TempoContribuicaoAntRPPS1 & ";" & ativo.TempoContribuicaoAntRPPS2 & ";" & ativo.TempoContribuicaoAntRPPS3 & ";" & ativo.NumeroDependentes & ";" &
                                  ativo.AbonoPermanencia & ";" & ativo.InicioAbonoPermanencia & ";" & ativo.PrevidenciaComplementar & ";" &
                                  ativo.TetoConstitucional & ";" & ativo.DataProvavelAposentadoria)
                    ' One step per record, matching the Maximum set from the list count.
                    Me.atuarialProgressBar.EditValue += 1
                    ' This yield runs once per record, after the row and the bar increment. The
                    ' bar therefore already shows the record just added, and the window keeps
                    ' responding throughout the loop.
                    Call System.Windows.Forms.Application.DoEvents()
                Next

                Dim local As String = "C:" & " \Transparencia" & [Shared].Mes & [Shared].Ano & ""
                ' The numeric prefix 1 to 7 keeps the files sorted in export order.
                Dim diretorio As String = caminho & "\1.SERVIDORES.csv"

                ' An existing file of the same name is replaced, not appended to. Because the rows
                ' were collected first, an error in the loop above leaves any earlier file of this
                ' name untouched.
                If File.Exists(diretorio) Then File.Delete(diretorio)

                ' StreamWriter on a path uses UTF-8 without a byte order mark and creates or
                ' truncates the file.
                Using arquivo As New StreamWriter(diretorio)
                    ' The buffer goes through Write(Object), which writes its ToString() in one call.
                    ' AppendLine used CRLF line ends.
                    arquivo.Write(sb)
                End Using

            Catch ex As Exception
                ' ex.ToString() includes the exception type and stack trace. Return skips all
                ' later files.
                MsgBox(ex.ToString(), MsgBoxStyle.Critical)
                ' Returning from inside this Catch skips the rest of the method, including the
                ' outer success message. Records already reformatted in this loop keep their new
                ' values in ativos.
                Return
            End Try

            ' This yields once more after file 1 is closed, so the full bar is drawn before the
            ' reset for the next list.
            Call System.Windows.Forms.Application.DoEvents()

            ' Each section restarts the bar from 0, so the bar shows progress through the current
            ' file only, not through the whole export.
            Me.atuarialProgressBar.EditValue = 0
            ' Same pattern as file 1, sized to the retirees list.
            Me.atuarialProgressBar.Properties.Maximum = Me.aposentados.Count

            ' The label for section 2 is set before its loop and painted by the DoEvents that
            ' follows.
            Me.informacaoLabel.Text = "Exportando dados dos aposentados para planilha do excel..."
            ' Lets the new label and the reset bar appear before the retiree loop starts.
            Call System.Windows.Forms.Application.DoEvents()

            ' File 2 has the same shape as file 1: header, one reformatted row per record, then a
            ' single write. Any exception is reported and ends the export.
            Try
                ' A fresh buffer, so no text from file 1 is carried into file 2.
                Dim sb As New StringBuilder

                ' 34 columns. CO_TIPO_APOSENTADORIA follows CO_TIPO_CARGO here, and there is no
                ' eligibility or functional-situation column.
                sb.AppendLine("NU_ANO;NU_MES;CO_IBGE;NO_ENTE;SG_UF;CO_COMP_MASSA;CO_TIPO_FUNDO;" +
                              "CNPJ_ORGAO;NO_ORGAO;CO_PODER;CO_TIPO_PODER;CO_TIPO_POPULACAO;CO_TIPO_CARGO;CO_TIPO_APOSENTADORIA;" +
                              "ID_APOSENTADO_MATRICULA;ID_APOSENTADO_CPF;ID_APOSENT_PIS_PASEP;CO_SEXO_APOSENTADO;" +
                              "CO_EST_CIVIL_APOSENTADO;DT_NASC_APOSENTADO;DT_ING_SERV_PUB;DATA DE INGRESSO NO ENTE;" +
                              "DT_INICIO_APOSENTADORIA;VL_APOSENTADORIA;VL_CONTRIBUICAO;" +
                              "VL_COMPENS_PREVID;IN_PARID_SERV;" +
                              "CO_CONDICAO_APOSENTADO;NU_DEPENDENTES;" +
                              "NU_TEMPO_RPPS_MUN;NU_TEMPO_RPPS_EST;NU_TEMPO_RPPS_FED;" &
                              "IN_PREV_COMP;VL_TETO_ESPECIFICO")

                ' Dates here go through CDate only. When concatenated, a Date whose time is
                ' midnight is converted to the short date alone.
                For Each aposentado As AtuarialAposentados In Me.aposentados
                    If aposentado.DataNascimento IsNot Nothing Then
                        ' CDate keeps any time of day, so a birth date stored with a non-midnight
                        ' time is written with it. File 1 uses ToShortDateString for its
                        ' birth-date column and always drops the time.
                        aposentado.DataNascimento = CDate(aposentado.DataNascimento)
                    Else
                        aposentado.DataNascimento = ""
                    End If

                    ' Only Nothing is tested here, unlike the matching field in file 1. An empty
                    ' string makes CDate throw InvalidCastException and stops the export at file
                    ' 2, with file 1 already on disk.
                    If aposentado.DataIngressoServicoPublico IsNot Nothing Then
                        aposentado.DataIngressoServicoPublico = CDate(aposentado.DataIngressoServicoPublico)
                    Else
                        aposentado.DataIngressoServicoPublico = ""
                    End If

                    ' DataIngressoEnte fills the column headed DATA DE INGRESSO NO ENTE. It is the
                    ' one heading in this file written as words rather than as a code.
                    If aposentado.DataIngressoEnte IsNot Nothing Then
                        aposentado.DataIngressoEnte = CDate(aposentado.DataIngressoEnte)
                    Else
                        aposentado.DataIngressoEnte = ""
                    End If

                    ' DataAposentadoria fills DT_INICIO_APOSENTADORIA, the last date column before
                    ' the amounts.
                    If aposentado.DataAposentadoria IsNot Nothing Then
                        aposentado.DataAposentadoria = CDate(aposentado.DataAposentadoria)
                    Else
                        aposentado.DataAposentadoria = ""
                    End If

                    If aposentado.ValorAposentadoria IsNot Nothing Then
                        ' Amounts follow the same rule as in file 1. FormatDecimal's text for 2
                        ' replaces the value, and Nothing becomes an empty cell.
                        aposentado.ValorAposentadoria = FormatDecimal(aposentado.ValorAposentadoria, 2)
                    Else
                        aposentado.ValorAposentadoria = ""
                    End If

                    If aposentado.ValorContribuicao IsNot Nothing Then
                        ' ValorContribuicao fills VL_CONTRIBUICAO, which sits between
                        ' VL_APOSENTADORIA and VL_COMPENS_PREVID.
                        aposentado.ValorContribuicao = FormatDecimal(aposentado.ValorContribuicao, 2)
                    Else
                        aposentado.ValorContribuicao = ""
                    End If

                    If aposentado.ValorMensalCompensacao IsNot Nothing Then
                        ' ValorMensalCompensacao is rewritten in place like the other amounts, so
                        ' the list holds the text after the export.
                        aposentado.ValorMensalCompensacao = FormatDecimal(aposentado.ValorMensalCompensacao, 2)
                    Else
                        aposentado.ValorMensalCompensacao = ""
                    End If

                    If aposentado.TetoConstitucional IsNot Nothing Then
                        ' TetoConstitucional is the last field of the row, under
                        ' VL_TETO_ESPECIFICO.
                        aposentado.TetoConstitucional = FormatDecimal(aposentado.TetoConstitucional, 2)
                    Else
                        aposentado.TetoConstitucional = ""
                    End If

                    ' 34 fields. TipoBeneficio fills CO_TIPO_APOSENTADORIA and
                    ' ValorMensalCompensacao fills VL_COMPENS_PREVID.
                    sb.AppendLine(aposentado.Ano & ";" & aposentado.Mes & ";" & aposentado.CodigoEnteIBGE & ";" & aposentado.NomeEnte & ";" & aposentado.UFEnte & ";" &
                                  aposentado.ComposicaoMassa & ";" & aposentado.ComposicaoMassa2 & ";" & FormataCNPJ(aposentado.CNPJ) & ";" & aposentado.NomeEntidade & ";" &
                                  aposentado.Poder & ";" & aposentado.Tipo & ";" & aposentado.PopulacaoCobertaA & ";" & aposentado.EspecificacaoTipoCargoB & ";" & aposentado.TipoBeneficio & ";" &
                                  aposentado.Matricula & ";" & FormataCPF(aposentado.CPF) & ";" & aposentado.PISPASEP & ";" & aposentado.Sexo & ";" &
                                  aposentado.EstadoCivil & ";" & aposentado.DataNascimento & ";" & aposentado.DataIngressoServicoPublico & ";" & aposentado.DataIngressoEnte & ";" & aposentado.DataAposentadoria & ";" &
                                  aposentado.ValorAposentadoria & ";" & aposentado.ValorContribuicao & ";" & aposentado.ValorMensalCompensacao & ";" & aposentado.IdentificadorParidade & ";" &
                                  aposentado.CondicaoAposentado & ";" & aposentado.NumeroDependentes & ";" &
                                  aposentado.TempoContribuicaoAntRPPS1 & ";" & aposentado.TempoContribuicaoAntRPPS2 & ";" & aposentado.TempoContribuicaoAntRPPS3 & ";" &
                                  aposentado.PrevidenciaComplementar & ";" & aposentado.TetoConstitucional)
                    ' One step per retiree.
                    Me.atuarialProgressBar.EditValue += 1
                    ' This runs once per retiree. It keeps the bar and label repainting and lets
                    ' the window handle input while the loop is running.
                    Call System.Windows.Forms.Application.DoEvents()
                Next

                Dim local As String = "C:" & " \Transparencia" & [Shared].Mes & [Shared].Ano & ""
                ' File 2 is written only if file 1 succeeded.
                Dim diretorio As String = caminho & "\2.APOSENTADOS.csv"

                ' A file held open by another process can make File.Delete throw IOException. The
                ' Catch reports it, and the export stops with file 1 written and file 2 missing.
                If File.Exists(diretorio) Then File.Delete(diretorio)

                ' Using disposes the writer even if Write throws, which closes the file before the
                ' Catch runs.
                Using arquivo As New StreamWriter(diretorio)
                    ' The whole buffer, header included, is written in one call, as in file 1.
                    arquivo.Write(sb)
                End Using

            Catch ex As Exception
                ' The same report as in every section: the full exception text in a critical
                ' message box.
                MsgBox(ex.ToString(), MsgBoxStyle.Critical)
                ' Ends the export after file 1 succeeded, so files 3 to 7 are not written.
                Return
            End Try

            ' Yields after file 2 is closed, before the bar is reset.
            Call System.Windows.Forms.Application.DoEvents()

            ' The bar restarts from 0 for the third list.
            Me.atuarialProgressBar.EditValue = 0
            ' Sized to the pensioners list.
            Me.atuarialProgressBar.Properties.Maximum = Me.pensionistas.Count

            ' The label for section 3 is painted by the next DoEvents.
            Me.informacaoLabel.Text = "Exportando dados dos pensionistas para planilha do excel..."
            ' Shows the new label and empty bar before the pensioner loop runs.
            Call System.Windows.Forms.Application.DoEvents()

            ' Section 3 reads pensionistas and writes 3.PENSIONISTAS.csv under the same
            ' stop-on-first-failure rule.
            Try
                ' A fresh buffer for file 3.
                Dim sb As New StringBuilder

                ' 35 columns, including the instituidor's sex and birth date before the
                ' pensioner's own fields.
                sb.AppendLine("NU_ANO;NU_MES;CO_IBGE;NO_ENTE;SG_UF;CO_COMP_MASSA;CO_TIPO_FUNDO;" +
                              "CNPJ_ORGAO;NO_ORGAO;CO_PODER;CO_TIPO_PODER;CO_TIPO_INSTITUIDOR;ID_INSTITUIDOR_MATRICULA;" +
                              "ID_INSTITUIDOR_CPF;ID_INSTITUIDOR_PIS_PASEP;CO_SEXO_INSTITUIDOR;DT_NASC_INSTITUIDOR;" +
                              "DT_OBITO_INSTITUIDOR;ID_PENSIONISTA_MATRICULA;ID_PENSIONISTA_CPF;CO_SEXO_PENSIONISTA;" +
                              "DT_NASC_PENSIONISTA;CO_TIPO_RELACAO;DT_INICIO_PENSAO;VL_BENEF_PENSAO;VL_TOT_PENSAO;" +
                              "VL_PCT_QUOTA;VL_CONTRIBUICAO;VL_COMPENS_PREVID;IN_PARID_SERV;CO_CONDICAO;CO_DURACAO;" +
                              "NU_TEMPO_DURACAO;IN_PREV_COMP;VL_TETO_ESPECIFICO")

                ' Only the pensioner's dates and the amounts are reformatted here; every other
                ' field is written as held on the object.
                For Each pensionista As AtuarialPensionista In Me.pensionistas
                    If pensionista.PensionistaNascimento IsNot Nothing Then
                        ' CDate keeps a non-midnight time. An empty string throws and stops the
                        ' export with files 1 and 2 already written.
                        pensionista.PensionistaNascimento = CDate(pensionista.PensionistaNascimento)
                    Else
                        pensionista.PensionistaNascimento = ""
                    End If

                    If pensionista.InicioPensao IsNot Nothing Then
                        ' InicioPensao fills DT_INICIO_PENSAO, between CO_TIPO_RELACAO and the
                        ' amounts.
                        pensionista.InicioPensao = CDate(pensionista.InicioPensao)
                    Else
                        pensionista.InicioPensao = ""
                    End If

                    If pensionista.ValorBeneficio IsNot Nothing Then
                        ' ValorBeneficio fills VL_BENEF_PENSAO, the first of the five amount
                        ' columns.
                        pensionista.ValorBeneficio = FormatDecimal(pensionista.ValorBeneficio, 2)
                    Else
                        pensionista.ValorBeneficio = ""
                    End If

                    If pensionista.ValorTotalPensao IsNot Nothing Then
                        ' ValorTotalPensao fills VL_TOT_PENSAO. ValorPercentualQuota, which
                        ' follows it under VL_PCT_QUOTA, is not passed through FormatDecimal and
                        ' is written as held.
                        pensionista.ValorTotalPensao = FormatDecimal(pensionista.ValorTotalPensao, 2)
                    Else
                        pensionista.ValorTotalPensao = ""
                    End If

                    If pensionista.ValorContribuicao IsNot Nothing Then
                        ' ValorContribuicao fills VL_CONTRIBUICAO, using the same rewrite in
                        ' place.
                        pensionista.ValorContribuicao = FormatDecimal(pensionista.ValorContribuicao, 2)
                    Else
                        pensionista.ValorContribuicao = ""
                    End If

                    ' ValorProRata is the value that lands in VL_COMPENS_PREVID.
                    If pensionista.ValorProRata IsNot Nothing Then
                        ' Nothing becomes an empty cell here too, so VL_COMPENS_PREVID keeps its
                        ' position.
                        pensionista.ValorProRata = FormatDecimal(pensionista.ValorProRata, 2)
                    Else
                        pensionista.ValorProRata = ""
                    End If

                    If pensionista.TetoConstitucional IsNot Nothing Then
                        ' TetoConstitucional fills the final column, VL_TETO_ESPECIFICO.
                        pensionista.TetoConstitucional = FormatDecimal(pensionista.TetoConstitucional, 2)
                    Else
                        pensionista.TetoConstitucional = ""
                    End If

                    ' 35 fields. TipoRelacaoPenSeg fills CO_TIPO_RELACAO, DuracaoBeneficio fills
                    ' CO_DURACAO and TempoDeducaoBeneficio fills NU_TEMPO_DURACAO.
                    sb.AppendLine(pensionista.Ano & ";" & pensionista.Mes & ";" & pensionista.CodigoEnteIBGE & ";" & pensionista.NomeEnte & ";" & pensionista.UFEnte & ";" &
                                  pensionista.ComposicaoMassa & ";" & pensionista.ComposicaoMassa2 & ";" & FormataCNPJ(pensionista.CNPJ) & ";" & pensionista.NomeEntidade & ";" &
                                  pensionista.Poder & ";" & pensionista.Tipo & ";" & pensionista.IndentificacaoInstituidorA1 & ";" & pensionista.InstituidorMatricula & ";" &
                                  FormataCPF(pensionista.InstituidorCPF) & ";" & pensionista.InstituidorPIS & ";" & pensionista.InstituidorSexo & ";" & pensionista.InstituidorDataNascimento & ";" &
                                  pensionista.InstituidorDataFalecimento & ";" & pensionista.PensionistaMatricula & ";" & FormataCPF(pensionista.PensionistaCPF) & ";" & pensionista.PensionistaSexo & ";" &
                                  pensionista.PensionistaNascimento & ";" & pensionista.TipoRelacaoPenSeg & ";" & pensionista.InicioPensao & ";" & pensionista.ValorBeneficio & ";" &
                                  pensionista.ValorTotalPensao & ";" & pensionista.ValorPercentualQuota & ";" & pensionista.ValorContribuicao & ";" & pensionista.ValorProRata & ";" &
                                  pensionista.IdentificadorParidade & ";" & pensionista.CondicaoPensionista & ";" & pensionista.DuracaoBeneficio & ";" & pensionista.TempoDeducaoBeneficio & ";" &
                                  pensionista.PrevidenciaComplementar & ";" & pensionista.TetoConstitucional)
                    ' One step per pensioner.
                    Me.atuarialProgressBar.EditValue += 1
                    ' One yield per pensioner keeps the window painting during the loop.
                    Call System.Windows.Forms.Application.DoEvents()
                Next

                Dim local As String = "C:" & " \Transparencia" & [Shared].Mes & [Shared].Ano & ""
                ' The third file, in the same folder as files 1 and 2.
                Dim diretorio As String = caminho & "\3.PENSIONISTAS.csv"

                ' An existing 3.PENSIONISTAS.csv is removed first. A lock on it throws here and
                ' ends the export.
                If File.Exists(diretorio) Then File.Delete(diretorio)

                ' The writer is disposed by Using whether or not Write succeeds.
                Using arquivo As New StreamWriter(diretorio)
                    ' Writes the full pensioner text in one call.
                    arquivo.Write(sb)
                End Using

            Catch ex As Exception
                ' Reports the exception with its stack trace.
                MsgBox(ex.ToString(), MsgBoxStyle.Critical)
                ' Ends the export with files 1 and 2 on disk.
                Return
            End Try

            ' Yields after file 3 is closed.
            Call System.Windows.Forms.Application.DoEvents()

            ' The bar restarts from 0 for the dependents.
            Me.atuarialProgressBar.EditValue = 0
            ' Sized to dependentesList, which holds AtuarialDependentes records.
            Me.atuarialProgressBar.Properties.Maximum = Me.dependentesList.Count

            ' The label for section 4.
            Me.informacaoLabel.Text = "Exportando dados dos dependentes para planilha do excel..."
            ' Paints the label before the dependents loop.
            Call System.Windows.Forms.Application.DoEvents()

            ' Section 4 writes 4.DEPENDENTES.csv. Its rows carry identifying fields of the insured
            ' person next to each dependent's own fields.
            Try
                ' The & operator turns Nothing into an empty string, so a null field in this loop
                ' becomes an empty cell without any explicit check. Unlike the other sections, the
                ' records are not modified here.
                Dim sb As New StringBuilder

                ' 21 columns, the narrowest file. It identifies the insured person by registration
                ' number, CPF and PIS/PASEP and adds one row per dependent.
                sb.AppendLine("NU_ANO;NU_MES;CO_IBGE;NO_ENTE;SG_UF;CO_COMP_MASSA;CO_TIPO_FUNDO;" +
                              "CNPJ_ORGAO;NO_ORGAO;CO_PODER;CO_TIPO_PODER;ID_SEGURADO_MATRICULA;" +
                              "ID_SEGURADO_CPF;ID_SEGURADO_PIS_PASEP;CO_SEXO_SEGURADO;ID_DEPENDENTE;" +
                              "ID_DEPENDENTE_CPF;DT_NASC_DEPENDENTE;CO_SEXO_DEPENDENTE;" +
                              "CO_CONDICAO_DEPENDENTE;CO_TIPO_DEPENDECIA")

                ' This loop applies no date, amount, CNPJ or CPF formatting; each field is
                ' concatenated exactly as held on the object.
                For Each dependente As AtuarialDependentes In Me.dependentesList
                    ' 21 fields. TipoFundo, CodigoPoder and CodigoTipo take the places that the
                    ' other files fill from ComposicaoMassa2, Poder and Tipo.
                    sb.AppendLine(dependente.Ano & ";" & dependente.Mes & ";" & dependente.CodigoEnteIBGE & ";" & dependente.NomeEnte & ";" & dependente.UFEnte & ";" &
                                  dependente.ComposicaoMassa & ";" & dependente.TipoFundo & ";" & dependente.CNPJ & ";" & dependente.NomeEntidade & ";" &
                                  dependente.CodigoPoder & ";" & dependente.CodigoTipo & ";" & dependente.Matricula & ";" & dependente.CPF & ";" &
                                  dependente.PISPASEP & ";" & dependente.Sexo & ";" & dependente.IndUnicoDependente & ";" & dependente.CPFDependente & ";" &
                                  dependente.DataNascimentoDependente & ";" & dependente.SexoDependente & ";" & dependente.CondicaoDependenteD1 & ";" &
                                  dependente.TipoDependenciaD1)
                    ' One step per dependent.
                    Me.atuarialProgressBar.EditValue += 1
                    ' One yield per dependent row.
                    Call System.Windows.Forms.Application.DoEvents()
                Next

                Dim local As String = "C:" & " \Transparencia" & [Shared].Mes & [Shared].Ano & ""
                ' The fourth file, in the same folder.
                Dim diretorio As String = caminho & "\4.DEPENDENTES.csv"

                ' Replaces an earlier dependents file of the same name.
                If File.Exists(diretorio) Then File.Delete(diretorio)

                ' The file is closed by Using even if Write throws.
                Using arquivo As New StreamWriter(diretorio)
                    ' The buffer is written whole, as in the other sections.
                    arquivo.Write(sb)
                End Using

            Catch ex As Exception
                ' The same critical message box with the exception text.
                MsgBox(ex.ToString(), MsgBoxStyle.Critical)
                ' Ends the export with files 1 to 3 written.
                Return
            End Try

            ' Yields after file 4 is closed.
            Call System.Windows.Forms.Application.DoEvents()

            ' The bar restarts from 0 for the deceased and exonerated servants.
            Me.atuarialProgressBar.EditValue = 0
            ' Sized to ativoFalecidos, which holds AtuarialAtivosFalecidosExonerados records.
            Me.atuarialProgressBar.Properties.Maximum = Me.ativoFalecidos.Count

            ' The label for section 5.
            Me.informacaoLabel.Text = "Exportando dados dos ativos falecidos exonerados para planilha do excel..."
            ' Paints it before the loop starts.
            Call System.Windows.Forms.Application.DoEvents()

            ' Section 5 writes 5.SERV_FALEC_EXON.csv. Its rows have the same width as file 1 but
            ' place the situation columns differently.
            Try
                ' A fresh buffer for file 5.
                Dim sb As New StringBuilder

                ' 41 columns. Compared with file 1, CO_SITUACAO and DT_SITUACAO replace
                ' CO_SITUACAO_FUNCIONAL, and there is no DT_PROV_APOSENT.
                sb.AppendLine("NU_ANO;NU_MES;CO_IBGE;NO_ENTE;SG_UF;CO_COMP_MASSA;CO_TIPO_FUNDO;NU_CNPJ_ORGAO;" +
                              "NO_ORGAO;CO_PODER;CO_TIPO_PODER;CO_TIPO_POPULACAO;CO_TIPO_CARGO;CO_CRITERIO_ELEGIBILIDADE;" +
                              "ID_SERVIDOR_MATRICULA;ID_SERVIDOR_CPF;ID_SERVIDOR_PIS_PASEP;CO_SEXO_SERVIDOR;CO_EST_CIVIL_SERVIDOR;" +
                              "DT_NASC_SERVIDOR;CO_SITUACAO;DT_SITUACAO;CO_TIPO_VINCULO;" +
                              "DT_ING_SERV_PUB;DT_ING_ENTE;DT_ING_CARREIRA;NO_CARREIRA;" +
                              "DT_ING_CARGO;NO_CARGO;VL_BASE_CALCULO;VL_REMUNERACAO;VL_CONTRIBUICAO;" +
                              "NU_TEMPO_RGPS;NU_TEMPO_RPPS_MUN;NU_TEMPO_RPPS_EST;NU_TEMPO_RPPS_FED;" &
                              "NU_DEPENDENTES;IN_ABONO_PERMANENCIA;DT_INICIO_ABONO;IN_PREV_COMP;" &
                              "VL_TETO_ESPECIFICO")

                ' Same reformatting rules as file 1, except that birth dates go through CDate
                ' instead of ToShortDateString.
                For Each ativoFalecido As AtuarialAtivosFalecidosExonerados In Me.ativoFalecidos
                    If ativoFalecido.DataNascimento IsNot Nothing Then
                        ' An empty string here makes CDate throw InvalidCastException, ending the
                        ' export with files 1 to 4 already written.
                        ativoFalecido.DataNascimento = CDate(ativoFalecido.DataNascimento)
                    Else
                        ativoFalecido.DataNascimento = ""
                    End If

                    If ativoFalecido.DataIngressoServicoPublico IsNot Nothing Then
                        ' Only Nothing is tested for DataIngressoServicoPublico in this file. File
                        ' 1 also turns the empty string into an empty cell for the same column.
                        ativoFalecido.DataIngressoServicoPublico = CDate(ativoFalecido.DataIngressoServicoPublico)
                    Else
                        ativoFalecido.DataIngressoServicoPublico = ""
                    End If

                    If ativoFalecido.DataIngressoEnte IsNot Nothing Then
                        ' DataIngressoEnte fills DT_ING_ENTE.
                        ativoFalecido.DataIngressoEnte = CDate(ativoFalecido.DataIngressoEnte)
                    Else
                        ativoFalecido.DataIngressoEnte = ""
                    End If

                    If ativoFalecido.DataIngressoCarreiraAtual IsNot Nothing Then
                        ' DataIngressoCarreiraAtual fills DT_ING_CARREIRA. A non-midnight time is
                        ' kept by CDate.
                        ativoFalecido.DataIngressoCarreiraAtual = CDate(ativoFalecido.DataIngressoCarreiraAtual)
                    Else
                        ativoFalecido.DataIngressoCarreiraAtual = ""
                    End If

                    If ativoFalecido.DataExercicioCargo IsNot Nothing Then
                        ' DataExercicioCargo fills DT_ING_CARGO, as in file 1.
                        ativoFalecido.DataExercicioCargo = CDate(ativoFalecido.DataExercicioCargo)
                    Else
                        ativoFalecido.DataExercicioCargo = ""
                    End If

                    If ativoFalecido.BaseCalculoMensal IsNot Nothing Then
                        ' The four amounts get FormatDecimal with 2 exactly as in file 1, so both
                        ' files share one amount format for these columns.
                        ativoFalecido.BaseCalculoMensal = FormatDecimal(ativoFalecido.BaseCalculoMensal, 2)
                    Else
                        ativoFalecido.BaseCalculoMensal = ""
                    End If

                    If ativoFalecido.RemuneracaoMensal IsNot Nothing Then
                        ' RemuneracaoMensal fills VL_REMUNERACAO.
                        ativoFalecido.RemuneracaoMensal = FormatDecimal(ativoFalecido.RemuneracaoMensal, 2)
                    Else
                        ativoFalecido.RemuneracaoMensal = ""
                    End If

                    If ativoFalecido.ContribuicaoMensal IsNot Nothing Then
                        ' ContribuicaoMensal fills VL_CONTRIBUICAO.
                        ativoFalecido.ContribuicaoMensal = FormatDecimal(ativoFalecido.ContribuicaoMensal, 2)
                    Else
                        ativoFalecido.ContribuicaoMensal = ""
                    End If

                    If ativoFalecido.TetoConstitucional IsNot Nothing Then
                        ' TetoConstitucional is the row's final field, under VL_TETO_ESPECIFICO.
                        ativoFalecido.TetoConstitucional = FormatDecimal(ativoFalecido.TetoConstitucional, 2)
                    Else
                        ativoFalecido.TetoConstitucional = ""
                    End If

                    ' 41 fields. SituacaoFuncional and DataSituacaoAtual fill CO_SITUACAO and
                    ' DT_SITUACAO. The RPPS times come from the Municipal, Estadual and Federal
                    ' properties in that order.
                    sb.AppendLine(ativoFalecido.Ano & ";" & ativoFalecido.Mes & ";" & ativoFalecido.CodigoEnteIBGE & ";" & ativoFalecido.NomeEnte & ";" & ativoFalecido.UFEnte & ";" &
                                  ativoFalecido.ComposicaoMassa & ";" & ativoFalecido.ComposicaoMassa2 & ";" & FormataCNPJ(ativoFalecido.CNPJ) & ";" & ativoFalecido.NomeEntidade & ";" &
                                  ativoFalecido.Poder & ";" & ativoFalecido.Tipo & ";" & ativoFalecido.PopulacaoCobertaA & ";" & ativoFalecido.EspecificacaoTipoCargoB & ";" &
                                  ativoFalecido.CriterioElegibilidadeC & ";" & ativoFalecido.Matricula & ";" & FormataCPF(ativoFalecido.CPF) & ";" & ativoFalecido.PISPASEP & ";" &
                                  ativoFalecido.Sexo & ";" & ativoFalecido.EstadoCivil & ";" & ativoFalecido.DataNascimento & ";" & ativoFalecido.SituacaoFuncional & ";" & ativoFalecido.DataSituacaoAtual & ";" &
                                  ativoFalecido.TipoVinculo & ";" & ativoFalecido.DataIngressoServicoPublico & ";" & ativoFalecido.DataIngressoEnte & ";" & ativoFalecido.DataIngressoCarreiraAtual & ";" &
                                  ativoFalecido.NomeCarreira & ";" & ativoFalecido.DataExercicioCargo & ";" & ativoFalecido.NomeCargo & ";" & ativoFalecido.BaseCalculoMensal & ";" &
                                  ativoFalecido.RemuneracaoMensal & ";" & ativoFalecido.ContribuicaoMensal & ";" & ativoFalecido.TempoContribuicaoAntRGPS & ";" &
                                  ativoFalecido.TempoContribuicaoAntRPPSMunicipal & ";" & ativoFalecido.TempoContribuicaoAntRPPSEstadual & ";" & ativoFalecido.TempoContribuicaoAntRPPSFederal & ";" & ativoFalecido.NumeroDependentes & ";" &
                                  ativoFalecido.AbonoPermanencia & ";" & ativoFalecido.InicioAbonoPermanencia & ";" & ativoFalecido.PrevidenciaComplementar & ";" & ativoFalecido.TetoConstitucional)
                    ' One step per deceased or exonerated servant.
                    Me.atuarialProgressBar.EditValue += 1
                    ' One yield per record.
                    Call System.Windows.Forms.Application.DoEvents()
                Next

                Dim local As String = "C:" & " \Transparencia" & [Shared].Mes & [Shared].Ano & ""
                ' The fifth file. An existing one is replaced on the next line.
                Dim diretorio As String = caminho & "\5.SERV_FALEC_EXON.csv"

                ' A locked file makes this throw, and the Catch ends the export.
                If File.Exists(diretorio) Then File.Delete(diretorio)
                ' The writer creates or truncates the file and is closed by Using.
                Using arquivo As New StreamWriter(diretorio)

                    ' The whole section text goes out in one call.
                    arquivo.Write(sb)
                End Using

            Catch ex As Exception
                ' Reports the failure with the full exception text.
                MsgBox(ex.ToString(), MsgBoxStyle.Critical)
                ' Ends the export with files 1 to 4 on disk.
                Return
            End Try

            ' Yields after file 5 is closed.
            Call System.Windows.Forms.Application.DoEvents()

            ' The bar restarts from 0 for the deceased retirees.
            Me.atuarialProgressBar.EditValue = 0
            ' Sized to aposentadoFalecidos.
            Me.atuarialProgressBar.Properties.Maximum = Me.aposentadoFalecidos.Count

            ' The label for section 6.
            Me.informacaoLabel.Text = "Exportando dados dos aposentados falecidos para planilha do excel..."
            ' Paints the label before the loop.
            Call System.Windows.Forms.Application.DoEvents()

            ' Section 6 writes 6.APOS_FALEC.csv. It follows file 2's layout with situation columns
            ' added and a different column order at the end.
            Try
                ' A fresh buffer for file 6.
                Dim sb As New StringBuilder

                '################ 6.APOS_FALEC.csv

                sb.AppendLine("NU_ANO;NU_MES;CO_IBGE;NO_ENTE;SG_UF;CO_COMP_MASSA;CO_TIPO_FUNDO;CNPJ_ORGAO;NO_ORGAO;CO_PODER;CO_TIPO_PODER;CO_TIPO_POPULACAO;CO_TIPO_CARGO;CO_TIPO_APOSENTADORIA;" +
                              "ID_APOSENTADO_MATRICULA;ID_APOSENTADO_CPF;ID_APOSENT_PIS_PASEP;CO_SEXO_APOSENTADO;CO_EST_CIVIL_APOSENTADO;DT_NASC_APOSENTADO;CO_SITUACAO;DT_SITUACAO;" +
                              "DT_ING_SERV_PUB;DT_ING_ENTE;DT_INICIO_APOSENTADORIA;" +
                              "VL_APOSENTADORIA;VL_CONTRIBUICAO;VL_COMPENS_PREVID;" +
                              "IN_PARID_SERV;CO_CONDICAO_APOSENTADO;IN_PREV_COMP;VL_TETO_ESPECIFICO;NU_DEPENDENTES")

                ' The header above has 33 columns. NU_DEPENDENTES comes last, after
                ' VL_TETO_ESPECIFICO, unlike file 2, where it sits before the RPPS times.
                For Each aposentadoFalecido As AtuarialAposentadosFalecidos In Me.aposentadoFalecidos
                    If aposentadoFalecido.DataNascimento IsNot Nothing Then
                        ' The birth date goes through CDate, which keeps any non-midnight time.
                        aposentadoFalecido.DataNascimento = CDate(aposentadoFalecido.DataNascimento)
                    Else
                        aposentadoFalecido.DataNascimento = ""
                    End If

                    If aposentadoFalecido.DataSituacao IsNot Nothing Then
                        ' DataSituacao fills DT_SITUACAO, right after Situacao in CO_SITUACAO.
                        aposentadoFalecido.DataSituacao = CDate(aposentadoFalecido.DataSituacao)
                    Else
                        aposentadoFalecido.DataSituacao = ""
                    End If

                    If aposentadoFalecido.DataIngressoServicoPublico IsNot Nothing Then
                        ' DataIngressoServicoPublico fills DT_ING_SERV_PUB. Only Nothing is
                        ' tested.
                        aposentadoFalecido.DataIngressoServicoPublico = CDate(aposentadoFalecido.DataIngressoServicoPublico)
                    Else
                        aposentadoFalecido.DataIngressoServicoPublico = ""
                    End If

                    If aposentadoFalecido.DataIngressoEnte IsNot Nothing Then
                        ' DataIngressoEnte fills DT_ING_ENTE, which in this file is headed as a
                        ' code.
                        aposentadoFalecido.DataIngressoEnte = CDate(aposentadoFalecido.DataIngressoEnte)
                    Else
                        aposentadoFalecido.DataIngressoEnte = ""
                    End If

                    ' Only Nothing is tested. An empty string would make Convert.ToDateTime throw
                    ' FormatException, just as the CDate calls throw InvalidCastException, and
                    ' either way the export stops after file 5.
                    If aposentadoFalecido.DataAposentadoria IsNot Nothing Then
                        ' Unlike the other dates in this loop, this one is turned into a short
                        ' date string here rather than left as a Date.
                        aposentadoFalecido.DataAposentadoria = Convert.ToDateTime(aposentadoFalecido.DataAposentadoria).ToShortDateString
                    Else
                        aposentadoFalecido.DataAposentadoria = ""
                    End If

                    If aposentadoFalecido.ValorAposentadoria IsNot Nothing Then
                        ' Amounts use FormatDecimal with 2, as in file 2.
                        aposentadoFalecido.ValorAposentadoria = FormatDecimal(aposentadoFalecido.ValorAposentadoria, 2)
                    Else
                        aposentadoFalecido.ValorAposentadoria = ""
                    End If

                    If aposentadoFalecido.ValorContribuicao IsNot Nothing Then
                        ' ValorContribuicao fills VL_CONTRIBUICAO.
                        aposentadoFalecido.ValorContribuicao = FormatDecimal(aposentadoFalecido.ValorContribuicao, 2)
                    Else
                        aposentadoFalecido.ValorContribuicao = ""
                    End If

                    If aposentadoFalecido.ValorMensalCompensacao IsNot Nothing Then
                        ' ValorMensalCompensacao fills VL_COMPENS_PREVID, as in file 2.
                        aposentadoFalecido.ValorMensalCompensacao = FormatDecimal(aposentadoFalecido.ValorMensalCompensacao, 2)
                    Else
                        aposentadoFalecido.ValorMensalCompensacao = ""
                    End If

                    If aposentadoFalecido.TetoConstitucional IsNot Nothing Then
                        ' TetoConstitucional is next to last here, under VL_TETO_ESPECIFICO,
                        ' because NumeroDependentes follows it.
                        aposentadoFalecido.TetoConstitucional = FormatDecimal(aposentadoFalecido.TetoConstitucional, 2)
                    Else
                        aposentadoFalecido.TetoConstitucional = ""
                    End If

                    ' 33 fields. NumeroDependentes must stay last to match the header order of
                    ' this file.
                    sb.AppendLine(aposentadoFalecido.Ano & ";" & aposentadoFalecido.Mes & ";" & aposentadoFalecido.CodigoEnteIBGE & ";" & aposentadoFalecido.NomeEnte & ";" & aposentadoFalecido.UFEnte & ";" &
                                  aposentadoFalecido.ComposicaoMassa & ";" & aposentadoFalecido.ComposicaoMassa2 & ";" & FormataCNPJ(aposentadoFalecido.CNPJ) & ";" & aposentadoFalecido.NomeEntidade & ";" &
                                  aposentadoFalecido.Poder & ";" & aposentadoFalecido.Tipo & ";" & aposentadoFalecido.PopulacaoCobertaA & ";" & aposentadoFalecido.EspecificacaoTipoCargoB & ";" & aposentadoFalecido.TipoBeneficio & ";" &
                                  aposentadoFalecido.Matricula & ";" & FormataCPF(aposentadoFalecido.CPF) & ";" & aposentadoFalecido.PISPASEP & ";" & aposentadoFalecido.Sexo & ";" &
                                  aposentadoFalecido.EstadoCivil & ";" & aposentadoFalecido.DataNascimento & ";" & aposentadoFalecido.Situacao & ";" & aposentadoFalecido.DataSituacao & ";" &
                                  aposentadoFalecido.DataIngressoServicoPublico & ";" & aposentadoFalecido.DataIngressoEnte & ";" & aposentadoFalecido.DataAposentadoria & ";" &
                                  aposentadoFalecido.ValorAposentadoria & ";" & aposentadoFalecido.ValorContribuicao & ";" & aposentadoFalecido.ValorMensalCompensacao & ";" & aposentadoFalecido.IdentificadorParidade & ";" &
                                  aposentadoFalecido.CondicaoAposentado & ";" & aposentadoFalecido.PrevidenciaComplementar & ";" & aposentadoFalecido.TetoConstitucional & ";" & aposentadoFalecido.NumeroDependentes)
                    ' One step per deceased retiree.
                    Me.atuarialProgressBar.EditValue += 1
                    ' One yield per deceased retiree.
                    Call System.Windows.Forms.Application.DoEvents()
                Next

                Dim local As String = "C:" & " \Transparencia" & [Shared].Mes & [Shared].Ano & ""
                ' The sixth file, in the same folder.
                Dim diretorio As String = caminho & "\6.APOS_FALEC.csv"

                ' Replaces an earlier file of this name. A lock makes this throw.
                If File.Exists(diretorio) Then File.Delete(diretorio)
                ' Opened only after the whole buffer is built, so a loop failure never truncates
                ' an existing file.
                Using arquivo As New StreamWriter(diretorio)

                    ' A single write of the whole text.
                    arquivo.Write(sb)
                End Using

            Catch ex As Exception
                ' The same critical report as the other sections.
                MsgBox(ex.ToString(), MsgBoxStyle.Critical)
                ' Ends the export with files 1 to 5 written and no success message.
                Return
            End Try

            ' Yields after file 6 is closed.
            Call System.Windows.Forms.Application.DoEvents()

            ' The bar restarts from 0 for the last list.
            Me.atuarialProgressBar.EditValue = 0
            ' Sized to pensionistaFalecidos.
            Me.atuarialProgressBar.Properties.Maximum = Me.pensionistaFalecidos.Count

            ' The label for section 7.
            Me.informacaoLabel.Text = "Exportando dados dos pensionistas falecidos para planilha do excel..."
            ' Paints the label before the final loop.
            Call System.Windows.Forms.Application.DoEvents()

            ' Section 7 writes 7.PENS_FALEC.csv, the last file. Success here is what leads to the
            ' final message.
            Try
                ' A fresh buffer for file 7.
                Dim sb As New StringBuilder

                ' 36 columns. Unlike file 3 there is no CO_SEXO_INSTITUIDOR, and CO_SITUACAO and
                ' DT_SITUACAO follow the pensioner's birth date.
                sb.AppendLine("NU_ANO;NU_MES;CO_IBGE;NO_ENTE;SG_UF;CO_COMP_MASSA;CO_TIPO_FUNDO;CNPJ_ORGAO;NO_ORGAO;CO_PODER;CO_TIPO_PODER;CO_TIPO_INSTITUIDOR;" +
                              "ID_INSTITUIDOR_MATRICULA;ID_INSTITUIDOR_CPF;ID_INSTITUIDOR_PIS_PASEP;DT_NASC_INSTITUIDOR;DT_OBITO_INSTITUIDOR;" +
                              "ID_PENSIONISTA_MATRICULA;ID_PENSIONISTA_CPF;CO_SEXO_PENSIONISTA;DT_NASC_PENSIONISTA;CO_SITUACAO;DT_SITUACAO;" +
                              "CO_TIPO_RELACAO;DT_INICIO_PENSAO;VL_BENEF_PENSAO;VL_TOT_PENSAO;VL_PCT_QUOTA;VL_CONTRIBUICAO;VL_COMPENS_PREVID;" +
                              "IN_PARID_SERV;CO_CONDICAO;CO_DURACAO;NU_TEMPO_DURACAO;IN_PREV_COMP;VL_TETO_ESPECIFICO")

                ' Here the instituidor's birth and death dates are reformatted too, along with the
                ' pensioner's dates and the situation date.
                For Each pensionistaFalecido As AtuarialPensionistaFalecidos In Me.pensionistaFalecidos
                    If pensionistaFalecido.InstituidorDataNascimento IsNot Nothing Then
                        ' InstituidorDataNascimento fills DT_NASC_INSTITUIDOR, a column that file
                        ' 3 writes as held.
                        pensionistaFalecido.InstituidorDataNascimento = CDate(pensionistaFalecido.InstituidorDataNascimento)
                    Else
                        pensionistaFalecido.InstituidorDataNascimento = ""
                    End If

                    If pensionistaFalecido.InstituidorDataFalecimento IsNot Nothing Then
                        ' InstituidorDataFalecimento fills DT_OBITO_INSTITUIDOR, using the same
                        ' CDate parse and Nothing-to-empty rule.
                        pensionistaFalecido.InstituidorDataFalecimento = CDate(pensionistaFalecido.InstituidorDataFalecimento)
                    Else
                        pensionistaFalecido.InstituidorDataFalecimento = ""
                    End If

                    If pensionistaFalecido.PensionistaNascimento IsNot Nothing Then
                        ' PensionistaNascimento fills DT_NASC_PENSIONISTA, just before the
                        ' situation columns.
                        pensionistaFalecido.PensionistaNascimento = CDate(pensionistaFalecido.PensionistaNascimento)
                    Else
                        pensionistaFalecido.PensionistaNascimento = ""
                    End If

                    If pensionistaFalecido.DataSituacao IsNot Nothing Then
                        ' DataSituacao fills DT_SITUACAO.
                        pensionistaFalecido.DataSituacao = CDate(pensionistaFalecido.DataSituacao)
                    Else
                        pensionistaFalecido.DataSituacao = ""
                    End If

                    If pensionistaFalecido.InicioPensao IsNot Nothing Then
                        ' InicioPensao fills DT_INICIO_PENSAO, after CO_TIPO_RELACAO.
                        pensionistaFalecido.InicioPensao = CDate(pensionistaFalecido.InicioPensao)
                    Else
                        pensionistaFalecido.InicioPensao = ""
                    End If

                    If pensionistaFalecido.ValorBeneficio IsNot Nothing Then
                        ' ValorBeneficio fills VL_BENEF_PENSAO. As in file 3, the quota column
                        ' between the totals and the contribution is written as held.
                        pensionistaFalecido.ValorBeneficio = FormatDecimal(pensionistaFalecido.ValorBeneficio, 2)
                    Else
                        pensionistaFalecido.ValorBeneficio = ""
                    End If

                    If pensionistaFalecido.ValorTotalPensao IsNot Nothing Then
                        ' ValorTotalPensao fills VL_TOT_PENSAO.
                        pensionistaFalecido.ValorTotalPensao = FormatDecimal(pensionistaFalecido.ValorTotalPensao, 2)
                    Else
                        pensionistaFalecido.ValorTotalPensao = ""
                    End If

                    If pensionistaFalecido.ValorContribuicao IsNot Nothing Then
                        ' ValorContribuicao fills VL_CONTRIBUICAO.
                        pensionistaFalecido.ValorContribuicao = FormatDecimal(pensionistaFalecido.ValorContribuicao, 2)
                    Else
                        pensionistaFalecido.ValorContribuicao = ""
                    End If

                    If pensionistaFalecido.ValorCompensacao IsNot Nothing Then
                        ' ValorCompensacao is rewritten in place like the other amounts.
                        pensionistaFalecido.ValorCompensacao = FormatDecimal(pensionistaFalecido.ValorCompensacao, 2)
                    Else
                        pensionistaFalecido.ValorCompensacao = ""
                    End If

                    If pensionistaFalecido.TetoConstitucional IsNot Nothing Then
                        ' TetoConstitucional fills the last column, VL_TETO_ESPECIFICO.
                        pensionistaFalecido.TetoConstitucional = FormatDecimal(pensionistaFalecido.TetoConstitucional, 2)
                    Else
                        pensionistaFalecido.TetoConstitucional = ""
                    End If

                    ' 36 fields. ValorCompensacao fills VL_COMPENS_PREVID, and Situacao and
                    ' DataSituacao fill the situation columns.
                    sb.AppendLine(pensionistaFalecido.Ano & ";" & pensionistaFalecido.Mes & ";" & pensionistaFalecido.CodigoEnteIBGE & ";" & pensionistaFalecido.NomeEnte & ";" & pensionistaFalecido.UFEnte & ";" &
                                  pensionistaFalecido.ComposicaoMassa & ";" & pensionistaFalecido.ComposicaoMassa2 & ";" & FormataCNPJ(pensionistaFalecido.CNPJ) & ";" & pensionistaFalecido.NomeEntidade & ";" &
                                  pensionistaFalecido.Poder & ";" & pensionistaFalecido.Tipo & ";" & pensionistaFalecido.IndentificacaoInstituidorA1 & ";" & pensionistaFalecido.InstituidorMatricula & ";" &
                                  FormataCPF(pensionistaFalecido.InstituidorCPF) & ";" & pensionistaFalecido.InstituidorPIS & ";" & pensionistaFalecido.InstituidorDataNascimento & ";" &
                                  pensionistaFalecido.InstituidorDataFalecimento & ";" & pensionistaFalecido.PensionistaMatricula & ";" & FormataCPF(pensionistaFalecido.PensionistaCPF) & ";" &
                                  pensionistaFalecido.PensionistaSexo & ";" & pensionistaFalecido.PensionistaNascimento & ";" & pensionistaFalecido.Situacao & ";" & pensionistaFalecido.DataSituacao & ";" &
                                  pensionistaFalecido.TipoRelacaoPenSeg & ";" & pensionistaFalecido.InicioPensao & ";" & pensionistaFalecido.ValorBeneficio & ";" &
                                  pensionistaFalecido.ValorTotalPensao & ";" & pensionistaFalecido.ValorPercentualQuota & ";" & pensionistaFalecido.ValorContribuicao & ";" & pensionistaFalecido.ValorCompensacao & ";" &
                                  pensionistaFalecido.IdentificadorParidade & ";" & pensionistaFalecido.CondicaoPensionista & ";" & pensionistaFalecido.DuracaoBeneficio & ";" & pensionistaFalecido.TempoDeducaoBeneficio & ";" &
                                  pensionistaFalecido.PrevidenciaComplementar & ";" & pensionistaFalecido.TetoConstitucional)
                    ' One step per deceased pensioner.
                    Me.atuarialProgressBar.EditValue += 1
                    ' One yield per deceased pensioner.
                    Call System.Windows.Forms.Application.DoEvents()
                Next

                Dim local As String = "C:" & " \Transparencia" & [Shared].Mes & [Shared].Ano & ""
                ' The seventh and last file.
                Dim diretorio As String = caminho & "\7.PENS_FALEC.csv"

                ' Replaces an earlier file of this name. A lock makes this throw.
                If File.Exists(diretorio) Then File.Delete(diretorio)
                ' Created or truncated here and closed by Using.
                Using arquivo As New StreamWriter(diretorio)

                    ' Writes the whole text in one call.
                    arquivo.Write(sb)
                End Using

            Catch ex As Exception
                ' Reports the failure of the last section.
                MsgBox(ex.ToString(), MsgBoxStyle.Critical)
                ' Ends the export with files 1 to 6 on disk and no success message.
                Return
            End Try

            ' Reached only when all seven sections completed without an exception.
            Me.informacaoLabel.Text = "Dados exportados com sucesso!"
            ' The label has already changed to the success text, so it shows while this box is
            ' open. The outer Try still covers this call.
            MsgBox("Dados exportados com sucesso!", MsgBoxStyle.Information)

        Catch ex As Exception
            ' Catches errors raised outside the per-file Try blocks, such as in the dialog or in
            ' the progress bar setup. It is the last statement, so no Return is needed.
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

End Class

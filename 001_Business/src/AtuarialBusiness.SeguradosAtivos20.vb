' Builds the yearly list of active insured members for the actuarial export. The query loads one
' row per member and month for the selected company, firm and year. Each row is then enriched in
' turn with the current posting history, payroll figures, earlier contribution periods, up to four
' dependents and the functional status. A DevExpress progress bar tracks the loop. The UI message
' pump runs on each row, so the method is meant to be called from the UI thread.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Dapper

Partial Public Class AtuarialBusiness
    Inherits Connection

    ' Seguros de Vida
    Public Function GetSeguradosAtivos20(progressBar As DevExpress.XtraEditors.ProgressBarControl) As List(Of AtuarialAtivos)
        ' Any exception thrown by the query or by a lookup goes to the Catch below, which shows
        ' its message and returns Nothing instead of a partial list.
        Try


            ' The inner query keeps rows whose TIPOPREV is 2 and VINCRAIS is 30. It drops ATIVID
            ' 1, judicial pension 'S' and the listed TIPMOVTO codes. Because TbAudesp and AFPAI01
            ' are inner joins, a row without matches there is dropped as well. For A6, the
            ' commission function is used as the cargo when fxsal_fc_calc is 1, and CGFUNCAO
            ' otherwise. Each TempoAnterior row is turned into days: Previdencia 1 or 2 counts
            ' toward RGPS, 3 toward RPPS1, and anything else counts as 0. The outer GROUP BY then
            ' sums those days, so two periods of 100 and 50 days give 150. Unmatched EstadoCivil
            ' letters come back as NULL.
            Dim sql As String = "SELECT TB.ANO, TB.MES, TB.ComposicaoMassa, TB.ComposicaoMassa2, " _
                                & "TB.CNPJ, TB.NomeEntidade, TB.Poder, TB.Tipo, TB.PopulacaoCobertaA, " _
                                & "TB.EspecificacaoTipoCargoB, TB.CriterioElegibilidadeC, TB.Matricula, " _
                                & "TB.CPF, TB.PISPASEP, TB.Sexo, TB.EstadoCivil, TB.DataNascimento, TB.SituacaoFuncional, " _
                                & "TB.TipoVinculo, TB.DataIngressoEnte, TB.NomeCarreira, TB.Cargo, TB.TipoPrevidencia, " _
                                & "TB.NomeCargo, TB.AbonoPermanencia, TB.InicioAbonoPermanencia, " _
                                & "TB.PrevidenciaComplementar, TB.TetoConstitucional, SUM ( TB.TempoContribuicaoAntRGPS ) AS TempoContribuicaoAntRGPS, " _
                                & "SUM ( TB.TempoContribuicaoAntRPPS1 ) AS TempoContribuicaoAntRPPS1, " _
                                & "TB.CNPJEnteFederativoRPPS1, TB.NomeConjuge, TB.DataNascimentoConjuge, TB.CondicaoConjuge " _
                                & "FROM " _
                                & "( SELECT " _
                                & "DISTINCT A7.ANO, " _
                                & "A7.MES, A9.CHAPA, " _
                                & "A9.NOME AS NomeSegurado, " _
                                & "A7.CGFUNCAO AS Cargo, " _
                                & "A7.TIPOPREV AS TipoPrevidencia, " _
                                & "1 AS ComposicaoMassa, " _
                                & "1 AS ComposicaoMassa2, " _
                                & "A2.CGC AS CNPJ, " _
                                & "A2.NOMFIRMA AS NomeEntidade, " _
                                & "CASE A.TipoEntidade WHEN 1 THEN 1 WHEN 2 THEN 2 ELSE 0 END AS Poder, " _
                                & "1 AS Tipo, " _
                                & "1 AS PopulacaoCobertaA, " _
                                & "CASE WHEN A6.TipoCargo = 2 THEN 2 WHEN A7.GeraSiope = 1 THEN 2 ELSE 7 END AS EspecificacaoTipoCargoB, " _
                                & "CASE A6.TipoCargo WHEN 1 THEN 5 WHEN 2 THEN 3 WHEN 3 THEN 8 ELSE 1 END AS CriterioElegibilidadeC, " _
                                & "A7.CHAPA AS Matricula, " _
                                & "A9.CPF, " _
                                & "A9.PIS AS PISPASEP, " _
                                & "CASE A9.SEXO WHEN 'F' THEN 1 ELSE 2 END AS Sexo, " _
                                & "CASE A9.ESTCIVIL WHEN 'S' THEN 1 WHEN 'C' THEN 2 WHEN 'M' THEN 6 WHEN 'V' THEN 3 WHEN 'D' THEN 5 WHEN 'E' THEN 4 WHEN 'I' THEN 5 END AS EstadoCivil, " _
                                & "CONVERT (DATE, A9.dtnasc, 103) AS dataNascimento, 1 AS situacaoFuncional, '' AS tipoVinculo, CONVERT (DATE, A7.dtaadmissao, 103) AS dataIngressoEnte, " _
                                & "A6.DESCRICAO AS NomeCarreira, " _
                                & "A6.DESCRICAO AS NomeCargo, " _
                                & "T.Previdencia, " _
                                & "CASE WHEN ( T.Previdencia = 1 OR T.Previdencia = 2 OR T.Previdencia = 3 ) THEN 1 ELSE 2 END AS Previdencia2, " _
                                & "CASE WHEN T.Previdencia IS NULL THEN 0 WHEN T.Previdencia IN (1, 2) THEN DATEDIFF(dd, T.DTINI, T.DTFIM) ELSE 0 END AS TempoContribuicaoAntRGPS, " _
                                & "CASE WHEN T.Previdencia IS NULL THEN 0 WHEN T.Previdencia = 3 THEN DATEDIFF(dd, T.DTINI, T.DTFIM) ELSE 0 END AS TempoContribuicaoAntRPPS1, " _
                                & "T.CNPJ AS CNPJEnteFederativoRPPS1, T.DTINI, T.DTFIM, " _
                                & "CASE a7.inss WHEN 4 THEN 1 ELSE 2 END AS AbonoPermanencia, " _
                                & "'' AS InicioAbonoPermanencia, " _
                                & "2 AS PrevidenciaComplementar, " _
                                & "A1.TetoConstitucional, " _
                                & "TA.nomeConj AS NomeConjuge, " _
                                & "TA.dtnasconj AS DataNascimentoConjuge, " _
                                & "'' AS CondicaoConjuge " _
                                & "FROM " _
                                & "AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA " _
                                & "LEFT JOIN AFPAI02 A2 ON A7.CODEMP = A2.CODEMP AND A7.CODFIRMA = A2.CODFIRMA AND A7.ANO = A2.ANO AND A7.MES = A2.MES " _
                                & "LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP AND A7.CODFIRMA = A6.CODFIRMA AND A7.ANO = A6.ANO AND A7.MES = A6.MES AND (( A7.fxsal_fc_calc = 1 AND A7.funcaoComissao = A6.codfun ) OR (( A7.fxsal_fc_calc = 0 OR A7.fxsal_fc_calc IS NULL ) AND A7.CGFUNCAO = A6.CODFUN )) " _
                                & "LEFT JOIN TempoAnterior T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA AND T.ANO = A7.ANO AND T.MES = A7.MES " _
                                & "LEFT JOIN TbAtuario TA ON A7.CODEMP = TA.CodEmp AND A7.CODFIRMA = TA.CodFirma AND A7.ANO = TA.Ano AND A7.MES = TA.mes AND A7.chapa = TA.chapa " _
                                & "INNER JOIN TbAudesp A ON A7.CODEMP = A.CodEmp AND A7.CODFIRMA = A.CodFirma " _
                                & "INNER JOIN AFPAI01 A1 ON A1.CODEMP = A7.CODEMP AND A1.ANO = A7.ANO AND A1.MES = A7.MES " _
                                & "WHERE A7.CODEMP = @Empresa AND " _
                                & "A7.CODFIRMA = @Firma AND " _
                                & "A7.ANO = @Ano AND " _
                                & "A7.ATIVID <> 1 AND " _
                                & "( PensaoJudicial <> 'S' OR pensaojudicial IS NULL ) AND " _
                                & "A7.TIPMOVTO <> 6 AND " _
                                & "A7.TIPMOVTO <> 7 AND " _
                                & "A7.TIPMOVTO <> 9 AND " _
                                & "A7.TIPMOVTO <> 10 AND " _
                                & "A7.TIPMOVTO <> 17 AND " _
                                & "A7.TIPMOVTO <> 18 AND " _
                                & "A7.TIPMOVTO <> 19 AND " _
                                & "A7.TIPMOVTO <> 21 AND " _
                                & "A7.TIPMOVTO <> 23 AND " _
                                & "A7.TIPMOVTO <> 24 AND " _
                                & "A7.TIPOPREV = 2 AND " _
                                & "A7.VINCRAIS = 30 ) AS TB GROUP BY TB.ANO, TB.MES, TB.NomeSegurado, TB.Cargo, TB.TipoPrevidencia, " _
                                & "TB.ComposicaoMassa, TB.ComposicaoMassa2, TB.CNPJ, TB.NomeEntidade, TB.Poder, TB.Tipo, TB.PopulacaoCobertaA, " _
                                & "TB.EspecificacaoTipoCargoB, TB.CriterioElegibilidadeC, TB.Matricula, TB.CPF, TB.PISPASEP, TB.Sexo, TB.EstadoCivil, " _
                                & "TB.DataNascimento, TB.SituacaoFuncional, TB.TipoVinculo, TB.DataIngressoEnte, TB.NomeCarreira, TB.NomeCargo, " _
                                & "TB.AbonoPermanencia, TB.InicioAbonoPermanencia, TB.PrevidenciaComplementar, TB.TetoConstitucional, " _
                                & "TB.NomeConjuge, TB.CNPJEnteFederativoRPPS1, TB.DataNascimentoConjuge, TB.CondicaoConjuge "

            ' Dapper binds @Empresa, @Firma and @Ano from the shared session values. Since ANO and
            ' MES are grouping columns, a member present in twelve months of the year yields
            ' twelve rows, and each of them goes through every lookup below.
            Dim Lista As List(Of AtuarialAtivos) = banco.Query(Of AtuarialAtivos)(sql, New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano}).ToList
            ' The bar's range is set to the row count before the loop, so every processed row
            ' advances it by exactly one step.
            progressBar.EditValue = 0
            progressBar.Properties.Maximum = Lista.Count
            For Each item In Lista
                ' Pumps pending window messages so the form repaints and the progress bar moves
                ' during this long loop.
                Application.DoEvents()

                ' Busca DIB
                Dim DadosDIB As LotacaoHistorico = New LotacaoHistoricoBusiness().GetLotacaoHistoricoAtual(item.Matricula, item.Cargo)
                ' With no current posting history, both career dates stay unset and TipoVinculo
                ' keeps the empty string the query returned.
                If DadosDIB IsNot Nothing Then
                    ' The posting date is written into both the current-career date and the
                    ' position-exercise date, as a short date in the current culture.
                    item.DataIngressoCarreiraAtual = Convert.ToDateTime(DadosDIB.DataLotacao).ToShortDateString()
                    item.DataExercicioCargo = Convert.ToDateTime(DadosDIB.DataLotacao).ToShortDateString()
                    ' Activity codes map to the link type as follows: 1 to 1, 2 or 5 to 2, 6 to 3,
                    ' 3 to 4. Any other code leaves TipoVinculo unchanged.
                    If DadosDIB.ExercicioAtividade = 1 Then
                        item.TipoVinculo = 1
                    ElseIf DadosDIB.ExercicioAtividade = 2 Or DadosDIB.ExercicioAtividade = 5 Then
                        item.TipoVinculo = 2
                    ElseIf DadosDIB.ExercicioAtividade = 6 Then
                        item.TipoVinculo = 3
                    ElseIf DadosDIB.ExercicioAtividade = 3 Then
                        item.TipoVinculo = 4
                    End If
                End If

                ' Visual Basic treats Nothing as equal to an empty string in this comparison, so a
                ' null date is skipped rather than passed to Convert.
                If item.DataNascimento <> "" Then
                    ' The value is parsed with the invariant culture and then rewritten by
                    ' ToShortDateString in the current culture, so the text format depends on the
                    ' machine's regional settings.
                    item.DataNascimento = Convert.ToDateTime(item.DataNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString()
                End If
                ' The admission date goes through the same parse-and-reformat step as the birth
                ' date.
                If item.DataIngressoEnte <> "" Then
                    item.DataIngressoEnte = Convert.ToDateTime(item.DataIngressoEnte, Globalization.CultureInfo.InvariantCulture).ToShortDateString()
                End If
                ' The spouse birth date comes from TbAtuario through a left join, so it is often
                ' empty and left untouched.
                If item.DataNascimentoConjuge <> "" Then
                    item.DataNascimentoConjuge = Convert.ToDateTime(item.DataNascimentoConjuge, Globalization.CultureInfo.InvariantCulture).ToShortDateString()
                End If
                ' The query always returns an empty string for CondicaoConjuge, so this branch
                ' sets it to 1 for every row that reaches it.
                If item.CondicaoConjuge Is Nothing OrElse item.CondicaoConjuge = "" Then
                    item.CondicaoConjuge = 1
                End If

                ' Each payroll figure is fetched by registration number alone. A result of "-1"
                ' marks a missing value and is replaced with the comma-decimal text "0,00".
                item.RemuneracaoMensal = New CalculoBusiness().RemuneracaoMensalAtuarial(item.Matricula)
                If item.RemuneracaoMensal = "-1" Then
                    item.RemuneracaoMensal = "0,00"
                End If
                ' The calculation base uses the same "-1" convention as the monthly pay above.
                item.BaseCalculoMensal = New CalculoBusiness().BaseCalculoMensalAtuarial(item.Matricula)
                If item.BaseCalculoMensal = "-1" Then
                    item.BaseCalculoMensal = "0,00"
                End If
                ' The contribution uses the same convention, and each of the three calls creates
                ' its own CalculoBusiness instance.
                item.ContribuicaoMensal = New CalculoBusiness().ContribuicaoMensalAtuarial(item.Matricula)
                If item.ContribuicaoMensal = "-1" Then
                    item.ContribuicaoMensal = "0,00"
                End If


                ' Verifica Tempo Anterior
                Dim Tempos As List(Of TempoAnterior) = New TempoAnteriorBusiness().TempoAnteriorAtuarial(item.Matricula)
                ' Earlier periods fill RPPS slots 1 to 3 in list order, and any beyond the third
                ' are dropped. A slot is free only while it is empty, so the sum the query loaded
                ' into TempoContribuicaoAntRPPS1 is cleared first when there are periods to place.
                ' DateDiff("d") counts day boundaries, so 01/01 to 31/01 gives 30.
                If Tempos.Count > 0 Then item.TempoContribuicaoAntRPPS1 = ""
                For Each lista2 In Tempos
                    If item.TempoContribuicaoAntRPPS1 = "" Then
                        ' DateDiff returns a number, which is stored as text in the string slot,
                        ' so the slot is no longer empty for the next period.
                        item.TempoContribuicaoAntRPPS1 = DateDiff("d", lista2.Inicio, lista2.Fim)
                        ' The CNPJ of the earlier regime travels with its day count, so slot
                        ' numbers for time and CNPJ always match.
                        item.CNPJEnteFederativoRPPS1 = lista2.CNPJ
                    Else
                        If item.TempoContribuicaoAntRPPS2 = "" Then
                            item.TempoContribuicaoAntRPPS2 = DateDiff("d", lista2.Inicio, lista2.Fim)
                            item.CNPJEnteFederativoRPPS2 = lista2.CNPJ
                        Else
                            If item.TempoContribuicaoAntRPPS3 = "" Then
                                item.TempoContribuicaoAntRPPS3 = DateDiff("d", lista2.Inicio, lista2.Fim)
                                item.CNPJEnteFederativoRPPS3 = lista2.CNPJ
                            End If
                        End If
                    End If
1:
                Next


                ' Dependentes
                Dim Dependentes As List(Of Dependente) = New DependenteBusiness().List(item.Matricula, 0)
                ' NumeroDependentes counts every dependent returned, while only the first four in
                ' list order fill slots D1 to D4, so a member with six dependents reports 6 but
                ' describes only four.
                item.NumeroDependentes = Dependentes.Count
                ' A slot counts as free while its birth date is empty, so a dependent whose birth
                ' date is empty leaves the slot open for the next dependent in the list.
                For Each Dependente In Dependentes
                    If item.DataNascimentoDependenteD1 = "" Then
                        item.DataNascimentoDependenteD1 = Dependente.DataNascimento
                        ' Condition 2 marks a disabled dependent ("S"), and 1 covers every other
                        ' value.
                        item.CondicaoDependenteD1 = IIf(Dependente.Deficiente = "S", 2, 1)
                        ' Branch order matters. Types 1 and 2 map to 1. Types 3 or 4 with a
                        ' disability map to 3. Type 4 without a disability maps to 2. Types 6 or 7
                        ' with a disability, or 7 without one, map to 5. Type 9 maps to 4.
                        ' Everything else maps to 6, including 3 and 6 without a disability.
                        ' Example: type 3, not disabled, passes every test and ends at 6.
                        If Dependente.TipoDependente = 1 Or Dependente.TipoDependente = 2 Then
                            item.TipoDependenciaD1 = 1
                        ElseIf (Dependente.TipoDependente = 3 Or Dependente.TipoDependente = 4) And Dependente.Deficiente = "S" Then
                            item.TipoDependenciaD1 = 3
                        ElseIf Dependente.TipoDependente = 4 Then
                            item.TipoDependenciaD1 = 2
                        ElseIf (Dependente.TipoDependente = 6 Or Dependente.TipoDependente = 7) And Dependente.Deficiente = "S" Then
                            item.TipoDependenciaD1 = 5
                        ElseIf Dependente.TipoDependente = 7 Then
                            item.TipoDependenciaD1 = 5
                        ElseIf Dependente.TipoDependente = 9 Then
                            item.TipoDependenciaD1 = 4
                        Else
                            item.TipoDependenciaD1 = 6
                        End If
                    ElseIf item.DataNascimentoDependenteD2 = "" Then
                        item.DataNascimentoDependenteD2 = Dependente.DataNascimento
                        item.CondicaoDependenteD2 = IIf(Dependente.Deficiente = "S", 2, 1)
                        If Dependente.TipoDependente = 1 Or Dependente.TipoDependente = 2 Then
                            item.TipoDependenciaD2 = 1
                        ElseIf (Dependente.TipoDependente = 3 Or Dependente.TipoDependente = 4) And Dependente.Deficiente = "S" Then
                            item.TipoDependenciaD2 = 3
                        ElseIf Dependente.TipoDependente = 4 Then
                            item.TipoDependenciaD2 = 2
                        ElseIf (Dependente.TipoDependente = 6 Or Dependente.TipoDependente = 7) And Dependente.Deficiente = "S" Then
                            item.TipoDependenciaD2 = 5
                        ElseIf Dependente.TipoDependente = 7 Then
                            item.TipoDependenciaD2 = 5
                        ElseIf Dependente.TipoDependente = 9 Then
                            item.TipoDependenciaD2 = 4
                        Else
                            item.TipoDependenciaD2 = 6
                        End If
                    ElseIf item.DataNascimentoDependenteD3 = "" Then
                        item.DataNascimentoDependenteD3 = Dependente.DataNascimento
                        item.CondicaoDependenteD3 = IIf(Dependente.Deficiente = "S", 2, 1)
                        If Dependente.TipoDependente = 1 Or Dependente.TipoDependente = 2 Then
                            item.TipoDependenciaD3 = 1
                        ElseIf (Dependente.TipoDependente = 3 Or Dependente.TipoDependente = 4) And Dependente.Deficiente = "S" Then
                            item.TipoDependenciaD3 = 3
                        ElseIf Dependente.TipoDependente = 4 Then
                            item.TipoDependenciaD3 = 2
                        ElseIf (Dependente.TipoDependente = 6 Or Dependente.TipoDependente = 7) And Dependente.Deficiente = "S" Then
                            item.TipoDependenciaD3 = 5
                        ElseIf Dependente.TipoDependente = 7 Then
                            item.TipoDependenciaD3 = 5
                        ElseIf Dependente.TipoDependente = 9 Then
                            item.TipoDependenciaD3 = 4
                        Else
                            item.TipoDependenciaD3 = 6
                        End If
                    ElseIf item.DataNascimentoDependenteD4 = "" Then
                        item.DataNascimentoDependenteD4 = Dependente.DataNascimento
                        item.CondicaoDependenteD4 = IIf(Dependente.Deficiente = "S", 2, 1)
                        If Dependente.TipoDependente = 1 Or Dependente.TipoDependente = 2 Then
                            item.TipoDependenciaD4 = 1
                        ElseIf (Dependente.TipoDependente = 3 Or Dependente.TipoDependente = 4) And Dependente.Deficiente = "S" Then
                            item.TipoDependenciaD4 = 3
                        ElseIf Dependente.TipoDependente = 4 Then
                            item.TipoDependenciaD4 = 2
                        ElseIf (Dependente.TipoDependente = 6 Or Dependente.TipoDependente = 7) And Dependente.Deficiente = "S" Then
                            item.TipoDependenciaD4 = 5
                        ElseIf Dependente.TipoDependente = 7 Then
                            item.TipoDependenciaD4 = 5
                        ElseIf Dependente.TipoDependente = 9 Then
                            item.TipoDependenciaD4 = 4
                        Else
                            item.TipoDependenciaD4 = 6
                        End If
                    Else

                    End If
2:
                Next

                ' The functional status lookup runs per registration number and replaces the
                ' constant 1 the query put in the column.
                item.SituacaoFuncional = SituacaoFuncional(item.Matricula)
                ' When the lookup finds nothing, the status falls back to 1, the same value the
                ' query used.
                If item.SituacaoFuncional Is Nothing Then
                    item.SituacaoFuncional = 1
                End If

                ' Messages are pumped again before the step is added, so the bar redraws after
                ' each completed row.
                Application.DoEvents()
                progressBar.EditValue += 1
            Next
            ' Returning through the function name hands back the same list the query produced,
            ' with every row modified in place.
            GetSeguradosAtivos20 = Lista
        Catch ex As Exception
            ' The error is shown in a message box and not rethrown, so callers receive Nothing and
            ' must check for it before using the list.
            MsgBox(ex.Message)
            Return Nothing
        End Try

    End Function

End Class

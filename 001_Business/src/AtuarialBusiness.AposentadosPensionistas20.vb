' Builds the retiree and pensioner record lists for an actuarial export, limited to the class's
' current Empresa, Firma and Ano. Each public function runs one SQL query through Dapper on the
' inherited banco connection. It then walks the rows on the UI thread, reformatting dates and
' filling values that SQL does not supply: monetary amounts from CalculoBusiness, and either
' prior-service and dependent slots (retirees) or the instituting employee's data (pensioners).
' The caller's DevExpress progress bar is reset to the row count and advanced once per finished
' row, with Application.DoEvents keeping the form responsive. Any exception is shown in a message
' box and the function returns Nothing, so callers must test for Nothing before using the list.
Imports System.Windows.Forms
Imports Dapper
Imports DevExpress.XtraEditors

Partial Public Class AtuarialBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns one AtuarialAposentados per matching movement row of the year, ordered by month,
    ''' fully enriched; progressBar must be a live control because it is written on every row.
    ''' </summary>
    Public Function GetAposentados20(progressBar As ProgressBarControl) As List(Of AtuarialAposentados)

        Try
            ' Codes are translated in SQL: TIPMOVTO 18 becomes TipoBeneficio 2, while 7 and 10
            ' pass the WHERE filter but hit ELSE NULL; any sex other than 'F', including NULL,
            ' becomes 2; an unlisted ESTCIVIL gives NULL. The A6 join uses the commission function
            ' when fxsal_fc_calc is 1 and CGFUNCAO when it is 0 or NULL. The INNER JOIN on AFPAI01
            ' drops rows with no entry for that company, year and month. DataAposentadoria and
            ' DataIngressoEnte both come from DTAADMISSAO. The same CHAPA can appear once per
            ' month.
            Dim sql = "SELECT A7.ANO, A7.MES, " & _
                "1 AS ComposicaoMassa, " & _
                "1 AS ComposicaoMassa2, " & _
                "A9.NOME AS NomeAposentado, " & _
                "A2.CGC AS CNPJ, " & _
                "A2.NOMFIRMA AS NomeEntidade, " & _
                "CASE A.TipoEntidade WHEN 1 THEN 1 WHEN 2 THEN 2 ELSE 1 END AS Poder, " & _
                "CASE A.TipoEntidade WHEN 3 THEN 2 ELSE 1 END AS Tipo, " & _
                "4 AS PopulacaoCobertaA, " & _
                "CASE A6.TipoCargo WHEN 2 THEN 2 ELSE 7 END AS EspecificacaoTipoCargoB, " & _
                "CASE A7.TIPMOVTO WHEN 9 THEN 6 WHEN 17 THEN 4 WHEN 18 THEN 2 WHEN 19 THEN 1 WHEN 21 THEN 3 WHEN 23 THEN 5 WHEN 24 THEN 7 ELSE NULL END AS TipoBeneficio, " & _
                "A7.CHAPA AS Matricula, " & _
                "A9.CPF, " & _
                "A9.PIS AS PISPASEP, " & _
                "CASE A9.SEXO WHEN 'F' THEN 1 ELSE 2 END AS Sexo, " & _
                "CASE A9.ESTCIVIL WHEN 'S' THEN 1 WHEN 'C' THEN 2 WHEN 'M' THEN 6 WHEN 'V' THEN 3 WHEN 'D' THEN 5 WHEN 'E' THEN 4 WHEN 'I' THEN 5 END AS EstadoCivil, " & _
                "CONVERT (DATE, A9.DTNASC, 103) AS DataNascimento, " & _
                "A7.DTAADMISSAO AS DataAposentadoria, " & _
                "A7.DTAADMISSAO AS DataIngressoEnte, " & _
                "CASE A9.TIPODEFICIENCIA WHEN 0 THEN 1 ELSE 2 END AS CondicaoAposentado, " & _
                "'' AS IdentificadorParidade, " & _
                "2 AS PrevidenciaComplementar, " & _
                "A1.TetoConstitucional " & _
                "FROM AFPAI07 A7 " & _
                "LEFT JOIN AFPAI09 A9 " & _
                "ON A7.CODEMP = A9.CODEMP " & _
                "AND A7.CODFIRMA = A9.CODFIRMA " & _
                "AND A7.CHAPA = A9.CHAPA " & _
                "LEFT JOIN AFPAI02 A2 " & _
                "ON A7.CODEMP = A2.CODEMP " & _
                "AND A7.CODFIRMA = A2.CODFIRMA " & _
                "AND A7.ANO = A2.ANO " & _
                "AND A7.MES = A2.MES " & _
                "LEFT JOIN AFPAI06 A6 " & _
                "ON A7.CODEMP = A6.CODEMP " & _
                "AND A7.CODFIRMA = A6.CODFIRMA " & _
                "AND A7.ANO = A6.ANO " & _
                "AND A7.MES = A6.MES " & _
                "AND (( A7.fxsal_fc_calc = 1 AND A7.funcaoComissao = A6.CODFUN ) " & _
                "OR (( A7.fxsal_fc_calc = 0 OR A7.fxsal_fc_calc IS NULL ) AND A7.CGFUNCAO = A6.CODFUN )) " & _
                "INNER JOIN AFPAI01 A1 " & _
                "ON A1.CODEMP = A7.CODEMP " & _
                "AND A1.ANO = A7.ANO " & _
                "AND A1.MES = A7.MES " & _
                "LEFT JOIN TbAudesp A " & _
                "ON A7.CODEMP = A.CodEmp " & _
                "AND A7.CODFIRMA = A.CodFirma " & _
                "WHERE A7.CODEMP = @Empresa " & _
                "AND A7.CODFIRMA = @Firma " & _
                "AND A7.ANO = @Ano " & _
                "AND ATIVID <> 1 " & _
                "AND ( pensaojudicial <> 'S' OR PensaoJudicial IS NULL ) " & _
                "AND ( A7.TIPMOVTO = 7 OR A7.TIPMOVTO = 9 OR A7.TIPMOVTO = 10 OR A7.TIPMOVTO = 17 " & _
                "OR A7.TIPMOVTO = 18 OR A7.TIPMOVTO = 19 OR A7.TIPMOVTO = 21 " & _
                "OR A7.TIPMOVTO = 23 OR A7.TIPMOVTO = 24 ) " & _
                "AND A7.TIPOPREV = 2 " & _
                "AND A7.VINCRAIS = 30 " & _
                "ORDER BY A7.MES"

            ' Dapper binds these anonymous members to the @Empresa, @Firma and @Ano placeholders
            ' by name.
            Dim parameters = New With {.empresa = Empresa, .firma = Firma, .ano = Ano}
            Dim result As List(Of AtuarialAposentados) = banco.Query(Of AtuarialAposentados)(sql, parameters).ToList()

            ' The bar is reset before the loop so its range equals the row count; with zero rows
            ' the maximum is 0 and the loop never runs.
            progressBar.EditValue = 0
            progressBar.Properties.Maximum = result.Count

            For Each aposentado As AtuarialAposentados In result

                ' Pumps pending window messages so the form can repaint the progress bar during
                ' the long per-row lookups below.
                Application.DoEvents()

                ' In VB a Nothing string compares equal to "", so NULL dates skip this step.
                ' Non-empty values are parsed with the invariant culture and rewritten in the
                ' current culture's short date pattern.
                If aposentado.DataNascimento <> "" Then
                    aposentado.DataNascimento = Convert.ToDateTime(aposentado.DataNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString()
                End If

                If aposentado.DataNascimentoConjuge <> "" Then
                    ' Unlike the other dates, this one is parsed with the current culture rather
                    ' than the invariant one.
                    aposentado.DataNascimentoConjuge = Convert.ToDateTime(aposentado.DataNascimentoConjuge).ToShortDateString()
                End If

                If aposentado.DataAposentadoria <> "" Then
                    aposentado.DataAposentadoria = Convert.ToDateTime(aposentado.DataAposentadoria, Globalization.CultureInfo.InvariantCulture).ToShortDateString()
                End If

                If aposentado.DataIngressoEnte <> "" Then
                    aposentado.DataIngressoEnte = Convert.ToDateTime(aposentado.DataIngressoEnte, Globalization.CultureInfo.InvariantCulture).ToShortDateString()
                End If

                ' CalculoBusiness answers with the string "-1" when it has no value. That answer
                ' is replaced by "0,00", which uses a comma as the decimal separator, like every
                ' fixed amount in this file.
                aposentado.ValorAposentadoria = New CalculoBusiness().ValorAposentadoria(aposentado.Matricula)
                If aposentado.ValorAposentadoria = "-1" Then
                    aposentado.ValorAposentadoria = "0,00"
                End If

                aposentado.ValorContribuicao = New CalculoBusiness().ValorContribuicao(aposentado.Matricula)
                If aposentado.ValorContribuicao = "-1" Then
                    aposentado.ValorContribuicao = "0,00"
                End If

                ' Compensation and pro-rata amounts are always exported as zero.
                aposentado.ValorMensalCompensacao = "0,00"
                aposentado.ValorProRataMensal = "0,00"

                ' A spouse condition that arrives as Nothing defaults to 1.
                If aposentado.CondicaoConjuge Is Nothing Then
                    aposentado.CondicaoConjuge = 1
                End If

                ' Prior service periods for this registration fill at most three RPPS slots; any
                ' later periods are ignored.
                Dim temposAnteriores As List(Of TempoAnterior) = New TempoAnteriorBusiness().TempoAnteriorAtuarial(aposentado.Matricula)

                For Each tempo As TempoAnterior In temposAnteriores

                    ' A slot counts as free while its text is "" or Nothing, so periods land in
                    ' list order. DateDiff with "d" counts day boundaries: Inicio 2000-01-01 and
                    ' Fim 2000-12-31 give 365.
                    If aposentado.TempoContribuicaoAntRPPS1 = "" Then

                        aposentado.TempoContribuicaoAntRPPS1 = DateDiff("d", tempo.Inicio, tempo.Fim)
                        aposentado.CNPJEnteFederativoRPPS1 = tempo.CNPJ

                    ElseIf aposentado.TempoContribuicaoAntRPPS2 = "" Then

                        aposentado.TempoContribuicaoAntRPPS2 = DateDiff("d", tempo.Inicio, tempo.Fim)
                        aposentado.CNPJEnteFederativoRPPS2 = tempo.CNPJ

                    ElseIf aposentado.TempoContribuicaoAntRPPS3 = "" Then

                        aposentado.TempoContribuicaoAntRPPS3 = DateDiff("d", tempo.Inicio, tempo.Fim)
                        aposentado.CNPJEnteFederativoRPPS3 = tempo.CNPJ

                    End If

1:
                Next

                ' All dependents of the registration are loaded; only the first four that fill a
                ' slot are written out.
                Dim dependentes As List(Of Dependente) = New DependenteBusiness().List(aposentado.Matricula, 0)

                ' The count covers every dependent returned, even when there are more than the
                ' four slots.
                aposentado.NumeroDependentes = dependentes.Count

                For Each dependente As Dependente In dependentes

                    ' Slot D1 is free while its birth-date text is empty. A dependent without a
                    ' birth date leaves it empty, so the next dependent overwrites D1. CStr
                    ' formats the date in the current culture.
                    If aposentado.DataNascimentoDependenteD1 = "" Then


                        ' If a dependent has no birth date, the slot gets an empty date.
                        aposentado.DataNascimentoDependenteD1 = If(dependente.DataNascimento.HasValue, CStr(dependente.DataNascimento.Value), "")
                        ' Deficiente "S" gives condition 2; any other value, including Nothing,
                        ' gives 1.
                        aposentado.CondicaoDependenteD1 = IIf(dependente.Deficiente = "S", 2, 1)

                        ' Branch order matters because the disability tests come before the plain
                        ' type tests. Types 1 and 2 give 1 whatever the disability. Type 4 gives 3
                        ' when disabled and 2 otherwise. Type 3 gives 3 only when disabled. Type 6
                        ' gives 5 only when disabled, type 7 always gives 5, type 9 gives 4, and
                        ' everything else, such as non-disabled 3 or 6, gives 6.
                        If dependente.TipoDependente = 1 Or dependente.TipoDependente = 2 Then

                            aposentado.TipoDependenciaD1 = 1

                        ElseIf (dependente.TipoDependente = 3 Or dependente.TipoDependente = 4) And dependente.Deficiente = "S" Then

                            aposentado.TipoDependenciaD1 = 3

                        ElseIf dependente.TipoDependente = 4 Then

                            aposentado.TipoDependenciaD1 = 2

                        ElseIf (dependente.TipoDependente = 6 Or dependente.TipoDependente = 7) And dependente.Deficiente = "S" Then

                            aposentado.TipoDependenciaD1 = 5

                        ElseIf dependente.TipoDependente = 7 Then

                            aposentado.TipoDependenciaD1 = 5

                        ElseIf dependente.TipoDependente = 9 Then

                            aposentado.TipoDependenciaD1 = 4

                        Else

                            aposentado.TipoDependenciaD1 = 6

                        End If

                    ElseIf aposentado.DataNascimentoDependenteD2 = "" Then


                        ' Slot D2 repeats the D1 mapping exactly and is reached only once D1 holds
                        ' a non-empty birth date.
                        aposentado.DataNascimentoDependenteD2 = If(dependente.DataNascimento.HasValue, CStr(dependente.DataNascimento.Value), "")
                        aposentado.CondicaoDependenteD2 = IIf(dependente.Deficiente = "S", 2, 1)

                        If dependente.TipoDependente = 1 Or dependente.TipoDependente = 2 Then

                            aposentado.TipoDependenciaD2 = 1

                        ElseIf (dependente.TipoDependente = 3 Or dependente.TipoDependente = 4) And dependente.Deficiente = "S" Then

                            aposentado.TipoDependenciaD2 = 3

                        ElseIf dependente.TipoDependente = 4 Then

                            aposentado.TipoDependenciaD2 = 2

                        ElseIf (dependente.TipoDependente = 6 Or dependente.TipoDependente = 7) And dependente.Deficiente = "S" Then

                            aposentado.TipoDependenciaD2 = 5

                        ElseIf dependente.TipoDependente = 7 Then

                            aposentado.TipoDependenciaD2 = 5

                        ElseIf dependente.TipoDependente = 9 Then

                            aposentado.TipoDependenciaD2 = 4

                        Else

                            aposentado.TipoDependenciaD2 = 6

                        End If

                    ElseIf aposentado.DataNascimentoDependenteD3 = "" Then


                        ' Slot D3 applies the same mapping once D1 and D2 both hold birth dates.
                        aposentado.DataNascimentoDependenteD3 = If(dependente.DataNascimento.HasValue, CStr(dependente.DataNascimento.Value), "")
                        aposentado.CondicaoDependenteD3 = IIf(dependente.Deficiente = "S", 2, 1)

                        If dependente.TipoDependente = 1 Or dependente.TipoDependente = 2 Then

                            aposentado.TipoDependenciaD3 = 1

                        ElseIf (dependente.TipoDependente = 3 Or dependente.TipoDependente = 4) And dependente.Deficiente = "S" Then

                            aposentado.TipoDependenciaD3 = 3

                        ElseIf dependente.TipoDependente = 4 Then

                            aposentado.TipoDependenciaD3 = 2

                        ElseIf (dependente.TipoDependente = 6 Or dependente.TipoDependente = 7) And dependente.Deficiente = "S" Then

                            aposentado.TipoDependenciaD3 = 5

                        ElseIf dependente.TipoDependente = 7 Then

                            aposentado.TipoDependenciaD3 = 5

                        ElseIf dependente.TipoDependente = 9 Then

                            aposentado.TipoDependenciaD3 = 4

                        Else

                            aposentado.TipoDependenciaD3 = 6

                        End If

                    ElseIf aposentado.DataNascimentoDependenteD4 = "" Then

                        ' D4 is the last slot; when all four hold dates, the empty Else drops any
                        ' further dependents.
                        aposentado.DataNascimentoDependenteD4 = If(dependente.DataNascimento.HasValue, CStr(dependente.DataNascimento.Value), "")
                        aposentado.CondicaoDependenteD4 = IIf(dependente.Deficiente = "S", 2, 1)

                        If dependente.TipoDependente = 1 Or dependente.TipoDependente = 2 Then

                            aposentado.TipoDependenciaD4 = 1

                        ElseIf (dependente.TipoDependente = 3 Or dependente.TipoDependente = 4) And dependente.Deficiente = "S" Then

                            aposentado.TipoDependenciaD4 = 3

                        ElseIf dependente.TipoDependente = 4 Then

                            aposentado.TipoDependenciaD4 = 2

                        ElseIf (dependente.TipoDependente = 6 Or dependente.TipoDependente = 7) And dependente.Deficiente = "S" Then

                            aposentado.TipoDependenciaD4 = 5

                        ElseIf dependente.TipoDependente = 7 Then

                            aposentado.TipoDependenciaD4 = 5

                        ElseIf dependente.TipoDependente = 9 Then

                            aposentado.TipoDependenciaD4 = 4

                        Else

                            aposentado.TipoDependenciaD4 = 6

                        End If

                    Else

                    End If

2:
                Next

                ' The bar moves only after a row is fully enriched, so its value equals the number
                ' of completed rows.
                Application.DoEvents()

                progressBar.EditValue += 1

            Next

            ' Rows are modified in place, so the list returned is the same one Dapper produced.
            Return result

        Catch ex As Exception
            ' On any failure the user sees only the message, the bar stays at its partial value,
            ' and the caller receives Nothing instead of a partial list.
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns one AtuarialPensionista per pension movement row of the year, ordered by month, with
    ''' instituidor data and amounts filled in; it updates progressBar the same way as
    ''' GetAposentados20.
    ''' </summary>
    Public Function GetPensionistas20(progressBar As ProgressBarControl) As List(Of AtuarialPensionista)

        Try
            ' Only TIPMOVTO 6 or 10 is selected, with no VINCRAIS filter. DuracaoBeneficio is 1
            ' for an open-ended pension (EncerraPensao NULL) and 2 when an end date exists.
            ' ProvedorPensao supplies the registration of the employee who instituted the pension.
            Dim sql = "SELECT A7.ANO, A7.MES, " & _
                "1 AS ComposicaoMassa, " & _
                "1 AS ComposicaoMassa2, " & _
                "A2.CGC AS CNPJ, " & _
                "A2.NOMFIRMA AS NomeEntidade, " & _
                "CASE A.TipoEntidade WHEN 1 THEN 1 WHEN 2 THEN 2 ELSE 1 END AS Poder, " & _
                "CASE A.TipoEntidade WHEN 3 THEN 2 ELSE 1 END AS Tipo, " & _
                "A7.ProvedorPensao AS InstituidorMatricula, " & _
                "A9.CPF AS PensionistaCPF, " & _
                "A7.CHAPA AS PensionistaMatricula, " & _
                "CASE A9.SEXO WHEN 'F' THEN 1 ELSE 2 END AS PensionistaSexo, " & _
                "CONVERT (DATE, A9.DTNASC, 103) AS PensionistaNascimento, " & _
                "A9.Qualificacao, " & _
                "A9.PIS AS PISPASEP, " & _
                "A7.DTAADMISSAO AS InicioPensao, " & _
                "CASE A9.TIPODEFICIENCIA WHEN 0 THEN 1 ELSE 2 END AS CondicaoPensionista, " & _
                "'' AS identificadorParidade, " & _
                "CASE WHEN EncerraPensao IS NULL THEN 1 ELSE 2 END AS DuracaoBeneficio, " & _
                "A7.EncerraPensao, " & _
                "2 AS PrevidenciaComplementar, " & _
                "A1.TetoConstitucional " & _
                "FROM AFPAI07 A7 " & _
                "LEFT JOIN AFPAI09 A9 " & _
                "ON A7.CODEMP = A9.CODEMP " & _
                "AND A7.CODFIRMA = A9.CODFIRMA " & _
                "AND A7.CHAPA = A9.CHAPA " & _
                "LEFT JOIN AFPAI02 A2 " & _
                "ON A7.CODEMP = A2.CODEMP " & _
                "AND A7.CODFIRMA = A2.CODFIRMA " & _
                "AND A7.ANO = A2.ANO " & _
                "AND A7.MES = A2.MES " & _
                "LEFT JOIN AFPAI06 A6 " & _
                "ON A7.CODEMP = A6.CODEMP " & _
                "AND A7.CODFIRMA = A6.CODFIRMA " & _
                "AND A7.ANO = A6.ANO " & _
                "AND A7.MES = A6.MES " & _
                "AND (( A7.fxsal_fc_calc = 1 AND A7.FuncaoComissao = A6.CODFUN ) " & _
                "OR (( A7.fxsal_fc_calc = 0 OR A7.fxsal_fc_calc IS NULL ) AND A7.CGFUNCAO = A6.CODFUN )) " & _
                "INNER JOIN AFPAI01 A1 " & _
                "ON A1.CODEMP = A7.CODEMP " & _
                "AND A1.ANO = A7.ANO " & _
                "AND A1.MES = A7.MES " & _
                "LEFT JOIN TbAudesp A " & _
                "ON A7.CODEMP = A.CodEmp " & _
                "AND A7.CODFIRMA = A.CodFirma " & _
                "WHERE A7.CODEMP = @Empresa " & _
                "AND A7.CODFIRMA = @Firma " & _
                "AND A7.ANO = @Ano " & _
                "AND ATIVID <> 1 " & _
                "AND ( pensaojudicial <> 'S' OR pensaojudicial IS NULL ) " & _
                "AND ( A7.TIPMOVTO = 6 OR A7.TIPMOVTO = 10 ) " & _
                "AND A7.TIPOPREV = 2 " & _
                "ORDER BY A7.MES"

            ' Same Empresa, Firma and Ano binding as in GetAposentados20.
            Dim parameters = New With {.empresa = Empresa, .firma = Firma, .ano = Ano}
            Dim result As List(Of AtuarialPensionista) = banco.Query(Of AtuarialPensionista)(sql, parameters).ToList()

            progressBar.EditValue = 0
            progressBar.Properties.Maximum = result.Count

            For Each pensionista As AtuarialPensionista In result

                Application.DoEvents()

                ' NULL dates skip this step because Nothing equals "" in VB. Others are parsed
                ' with the invariant culture and stored in the current culture's short date form.
                If pensionista.PensionistaNascimento <> "" Then
                    pensionista.PensionistaNascimento = Convert.ToDateTime(pensionista.PensionistaNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString()
                End If

                If pensionista.InicioPensao <> "" Then
                    pensionista.InicioPensao = Convert.ToDateTime(pensionista.InicioPensao, Globalization.CultureInfo.InvariantCulture).ToShortDateString()
                End If

                Dim instituidor As Funcionario

                ' Instituidor fields are filled only when ProvedorPensao was present; otherwise
                ' they keep whatever the query mapped.
                If pensionista.InstituidorMatricula IsNot Nothing Then

                    ' One FuncionarioBusiness lookup runs per pensioner row; its result is used
                    ' without a Nothing check.
                    instituidor = New FuncionarioBusiness().GetFuncionario(pensionista.InstituidorMatricula)

                    ' Movement type 1 or 2 on the instituting employee gives identification 1; any
                    ' other type gives 2.
                    If instituidor.TipoMovimento = 1 Or instituidor.TipoMovimento = 2 Then

                        pensionista.IndentificacaoInstituidorA1 = 1

                    Else

                        pensionista.IndentificacaoInstituidorA1 = 2

                    End If

                    pensionista.InstituidorMatricula = pensionista.InstituidorMatricula
                    pensionista.InstituidorCPF = instituidor.CPF
                    pensionista.InstituidorPIS = instituidor.PIS
                    pensionista.InstituidorSexo = instituidor.Sexo

                    ' Dates are copied only when present, in the current culture's short date
                    ' form.
                    If instituidor.DataNascimento.HasValue Then
                        pensionista.InstituidorDataNascimento = Convert.ToDateTime(instituidor.DataNascimento).ToShortDateString()
                    End If

                    ' The instituidor's DataDemissao is what fills the death-date field.
                    If instituidor.DataDemissao.HasValue Then
                        pensionista.InstituidorDataFalecimento = Convert.ToDateTime(instituidor.DataDemissao).ToShortDateString()
                    End If

                End If

                ' Qualificacao 1 or 2 gives 1, 3 gives 2, 4 or 5 gives 4, and 6 gives 6; any other
                ' value leaves TipoRelacaoPenSeg as the query set it.
                If pensionista.Qualificacao = 1 Or pensionista.Qualificacao = 2 Then

                    pensionista.TipoRelacaoPenSeg = 1

                ElseIf pensionista.Qualificacao = 3 Then

                    pensionista.TipoRelacaoPenSeg = 2

                ElseIf pensionista.Qualificacao = 4 Or pensionista.Qualificacao = 5 Then

                    pensionista.TipoRelacaoPenSeg = 4

                ElseIf pensionista.Qualificacao = 6 Then

                    pensionista.TipoRelacaoPenSeg = 6

                End If

                ' Only pensions with an end date get a duration. DateDiff with "yyyy" counts
                ' calendar-year boundaries, so a start on 2019-12-31 and an end on 2020-01-01 give
                ' 1. InicioPensao is the short-date string formatted above and is converted back
                ' with the current culture.
                If pensionista.DuracaoBeneficio = 2 Then

                    pensionista.TempoDeducaoBeneficio = CStr(DateDiff("yyyy", pensionista.InicioPensao, Convert.ToDateTime(pensionista.EncerraPensao, Globalization.CultureInfo.InvariantCulture)))

                End If

                ' Pension value, total pension and contribution each come from CalculoBusiness,
                ' and each "-1" answer becomes "0,00".
                pensionista.ValorBeneficio = New CalculoBusiness().ValorPensao(pensionista.PensionistaMatricula)

                If pensionista.ValorBeneficio = "-1" Then
                    pensionista.ValorBeneficio = "0,00"
                End If

                pensionista.ValorTotalPensao = New CalculoBusiness().ValorTotalPensao(pensionista.PensionistaMatricula)

                If pensionista.ValorTotalPensao = "-1" Then
                    pensionista.ValorTotalPensao = "0,00"
                End If

                ' The quota percentage is always left blank.
                pensionista.ValorPercentualQuota = ""

                pensionista.ValorContribuicao = New CalculoBusiness().ValorContribuicao(pensionista.PensionistaMatricula)

                If pensionista.ValorContribuicao = "-1" Then
                    pensionista.ValorContribuicao = "0,00"
                End If

                ' Compensation and pro-rata are fixed at zero, as in the retiree export.
                pensionista.ValorCompensacao = "0,00"
                pensionista.ValorProRata = "0,00"

                Application.DoEvents()

                ' Advanced once per completed pensioner, so the bar reaches its maximum only if
                ' every row succeeds.
                progressBar.EditValue += 1

            Next

            ' The rows are enriched in place and returned in the query's month order.
            Return result

        Catch ex As Exception
            ' Like GetAposentados20, a failure here shows the exception and the caller gets
            ' Nothing.
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function


End Class

' Reads AFPAI07 records whose DTDEMISSAO falls in the selected year and turns them into report
' rows for two lists, plus a single-row address lookup. Each list method runs one parameterised
' Dapper query, then walks the rows on the UI thread. For each row it reformats date strings,
' fills money values from CalculoBusiness and related data from DependenteBusiness or
' FuncionarioBusiness, and derives code fields such as Situacao. The filter values are the shared
' Empresa, Firma, Ano and Mes properties, read at call time. A DevExpress progress bar passed in
' is reset to the row count and advanced once per row, while Application.DoEvents keeps the form
' responsive; any exception is shown in a message box and the method returns Nothing.
Imports System.Windows.Forms
Imports Dapper
Imports DevExpress.XtraEditors

Partial Public Class AtuarialBusiness
    Inherits Connection

    ''' <summary>
    ''' Builds the AtuarialAposentadosFalecidos rows with benefit and contribution values and up to
    ''' four dependents. In the query, TIPMOVTO 7 and 10 pass the WHERE clause but have no CASE
    ''' branch, so TipoBeneficio is NULL for them. EstadoCivil is NULL for any code outside the
    ''' listed letters, and 'D' and 'I' both give 5. Sexo is 1 for 'F' and 2 for anything else,
    ''' including NULL.
    ''' </summary>
    Public Function GetAposentadosFalecidos(progressBar As ProgressBarControl) As List(Of AtuarialAposentadosFalecidos)

        ' The whole body sits in one Try, so a failure in the query or in any per-row lookup
        ' discards the partial list and yields Nothing.
        Try

            ' Dapper binds @Empresa, @Firma and @Ano from the anonymous object's property names,
            ' which VB infers from the Shared members. LEFT JOINs keep A7 rows with no match and
            ' yield NULL columns, so with no TbAudesp row Poder and Tipo both fall to 1. The INNER
            ' JOIN drops any A7 row that has no AFPAI01 row for the same company, year and month.
            ' The AFPAI06 join takes its function code from funcaoComissao when fxsal_fc_calc is
            ' 1, and from CGFUNCAO when it is 0 or NULL.
            Dim resultado = banco.Query(Of AtuarialAposentadosFalecidos)("SELECT A7.ANO, A7.MES," &
                                           " 1 AS ComposicaoMassa," & ' 1 - Ativos - 2 - Aposentados - 3 - pensaionistas
                                           " 1 AS ComposicaoMassa2," &
                                           " A9.NOME AS NomeAposentado," & ' Nome do Segurado
                                           " A2.CGC AS CNPJ," & ' CNPJ do Ente
                                           " A2.NOMFIRMA AS NomeEntidade," & ' Nome do Ente Federativo
                                           " CASE A.TipoEntidade WHEN 1 THEN 1 WHEN 2 THEN 2 ELSE 1 END AS Poder," & ' Poder do ente (Legislativo, executivo e judiciario)
                                           " CASE A.TipoEntidade WHEN 3 THEN 2 ELSE 1 END AS Tipo," & ' Tipo de Servidor 1- Administracao Direta, 2 - Autarquias
                                           " 4 AS PopulacaoCobertaA," & ' Tag Fixa de Populacao Coberta
                                           " CASE A6.TipoCargo WHEN 2 THEN 2 ELSE 7 END AS EspecificacaoTipoCargoB," & ' Especificacao do cargo
                                           " CASE A7.TIPMOVTO WHEN 9 THEN 6 WHEN 17 THEN 4 WHEN 18 THEN 2 WHEN 19 THEN 1 WHEN 21 THEN 3 WHEN 23 THEN 5 WHEN 24 THEN 7 ELSE NULL END AS TipoBeneficio," &
                                           " A7.CHAPA AS Matricula," & ' Matricula do Servidor a Informar neste movimento
                                           " A9.CPF," & ' CPF do Servidor
                                           " A9.PIS AS PISPASEP," & ' PIS do Servidor
                                           " CASE A9.SEXO WHEN 'F' THEN 1 ELSE 2 END AS Sexo," &
                                           " CASE A9.ESTCIVIL WHEN 'S' THEN 1 WHEN 'C' THEN 2 WHEN 'M' THEN 6 WHEN 'V' THEN 3 WHEN 'D' THEN 5 WHEN 'E' THEN 4 WHEN 'I' THEN 5 END AS EstadoCivil," & ' Estado Civil do Servidor
                                           " CONVERT (DATE, A9.DTNASC, 103) AS DataNascimento," & ' Data de Nascimento
                                           " A7.Demrais," &
                                           " A7.DTDEMISSAO AS DataSituacao," &
                                           " A7.DTAADMISSAO AS DataAposentadoria," &
                                           " A7.DTAADMISSAO AS DataIngressoEnte," &
                                           " CASE A9.TIPODEFICIENCIA WHEN 0 THEN 1 ELSE 2 END AS CondicaoAposentado," &
                                           " '' AS IdentificadorParidade," &
                                           " 2 AS PrevidenciaComplementar," &
                                           " A1.TetoConstitucional, A7.DEMRAIS " &
                                           "FROM " &
                                           "AFPAI07 A7 " &
                                           "LEFT JOIN " &
                                           "AFPAI09 A9 " &
                                           "ON " &
                                           "A7.CODEMP = A9.CODEMP AND " &
                                           "A7.CODFIRMA = A9.CODFIRMA AND " &
                                           "A7.CHAPA = A9.CHAPA " &
                                           "LEFT JOIN " &
                                           "AFPAI02 A2 " &
                                           "ON " &
                                           "A7.CODEMP = A2.CODEMP AND " &
                                           "A7.CODFIRMA = A2.CODFIRMA AND " &
                                           "A7.ANO = A2.ANO AND " &
                                           "A7.MES = A2.MES " &
                                           "LEFT JOIN " &
                                           "AFPAI06 A6 " &
                                           "ON " &
                                           "A7.CODEMP = A6.CODEMP AND " &
                                           "A7.CODFIRMA = A6.CODFIRMA AND " &
                                           "A7.ANO = A6.ANO AND " &
                                           "A7.MES = A6.MES AND " &
                                           "(( " &
                                             "A7.fxsal_fc_calc = 1 " &
                                             "AND " &
                                             "A7.funcaoComissao = A6.CODFUN " &
                                           ") OR (" &
                                             "( A7.fxsal_fc_calc = 0 OR A7.fxsal_fc_calc IS NULL ) " &
                                             "AND " &
                                             "A7.CGFUNCAO = A6.CODFUN " &
                                           ")) " &
                                           "INNER JOIN AFPAI01 A1 ON A1.CODEMP = A7.CODEMP AND A1.ANO = A7.ANO AND A1.MES = A7.MES " &
                                           "LEFT JOIN TbAudesp A ON A7.CODEMP = A.CodEmp AND A7.CODFIRMA = A.CodFirma " &
                                           "WHERE " &
                                           "A7.CODEMP = @Empresa " &
                                           "AND " &
                                           "A7.CODFIRMA = @Firma " &
                                           "AND " &
                                           "A7.ANO = @Ano " &
                                           "AND " & 'SomenteDemitidos Ou Falecidos mas no Ano de Geracao
                                           "YEAR (A7.DTDEMISSAO) = @Ano " &
                                           "AND " & 'somente Beneficio PrePrevidenciário
                                           "A7.ATIVID = 1 " &
                                           "AND ( " & 'somente Beneficio PrePrevidenciário
                                           "A7.DEMRAIS = 10 OR " &
                                           "A7.DEMRAIS = 11 OR " &
                                           "A7.DEMRAIS = 12 OR " &
                                           "A7.DEMRAIS = 20 OR " &
                                           "A7.DEMRAIS = 21 OR " &
                                           "A7.DEMRAIS = 60 OR " &
                                           "A7.DEMRAIS = 62 OR " &
                                           "A7.DEMRAIS = 64 " &
                                           ") AND ( " &
                                           "pensaojudicial <> 'S' " &
                                           "OR " &
                                           "PensaoJudicial IS NULL " &
                                           ") AND ( " & 'Somente Beneficios Aposentados
                                           "A7.TIPMOVTO = 7 OR " &
                                           "A7.TIPMOVTO = 9 OR " &
                                           "A7.TIPMOVTO = 10 OR " &
                                           "A7.TIPMOVTO = 17 OR " &
                                           "A7.TIPMOVTO = 18 OR " &
                                           "A7.TIPMOVTO = 19 OR " &
                                           "A7.TIPMOVTO = 21 OR " &
                                           "A7.TIPMOVTO = 23 OR " &
                                           "A7.TIPMOVTO = 24 " &
                                           ") AND " & 'somente Previdenciario
                                           "A7.TIPOPREV = 2 AND A7.VINCRAIS = 30 ",
                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano}).ToList

            ' Sizes the bar to the row count so that one increment per row fills it exactly; with
            ' zero rows Maximum is 0 and the loop is skipped.
            progressBar.EditValue = 0
            progressBar.Properties.Maximum = resultado.Count

            ' Items are changed in place and the same list is returned, so every field set here
            ' reaches the caller.
            For Each item In resultado
                ' The database lookups below run on the calling thread, so DoEvents lets the form
                ' repaint and handle input between rows.
                Application.DoEvents()

                ' Each date field is held as a string: it is parsed with the invariant culture and
                ' written back as a short date in the current culture, so the output format
                ' follows the machine's regional settings. An empty value is left as is; VB string
                ' comparison also treats Nothing as equal to "", so Nothing is skipped too.
                If item.DataSituacao <> "" Then
                    item.DataSituacao = Convert.ToDateTime(item.DataSituacao, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                If item.DataNascimento <> "" Then
                    item.DataNascimento = Convert.ToDateTime(item.DataNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                ' Unlike the other dates, this conversion parses with the current culture as well
                ' as formatting with it.
                If item.DataNascimentoConjuge <> "" Then
                    item.DataNascimentoConjuge = Convert.ToDateTime(item.DataNascimentoConjuge).ToShortDateString
                End If

                If item.DataAposentadoria <> "" Then
                    item.DataAposentadoria = Convert.ToDateTime(item.DataAposentadoria, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                If item.DataIngressoEnte <> "" Then
                    item.DataIngressoEnte = Convert.ToDateTime(item.DataIngressoEnte, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                ' CalculoBusiness returns amounts as strings; "-1" is taken as no value and
                ' replaced by "0,00", the same comma-decimal form used for the fixed amounts
                ' below. A new CalculoBusiness instance is created for each call.
                item.ValorAposentadoria = New CalculoBusiness().ValorAposentadoria(item.Matricula)
                If item.ValorAposentadoria = "-1" Then item.ValorAposentadoria = "0,00"
                item.ValorContribuicao = New CalculoBusiness().ValorContribuicao(item.Matricula)
                If item.ValorContribuicao = "-1" Then item.ValorContribuicao = "0,00"
                ' Compensation and pro-rata amounts are written as zero for every row.
                item.ValorMensalCompensacao = "0,00"
                item.ValorProRataMensal = "0,00"

                ' NumeroDependentes holds the full count, even when more than four dependents
                ' exist and only the first four get slots below.
                Dim dependentes = New DependenteBusiness().List(item.Matricula, 0)
                item.NumeroDependentes = dependentes.Count

                ' Each dependent goes into the first of the slots D1 to D4 whose birth date is
                ' still empty, in list order, and a fifth or later dependent is counted but not
                ' stored. Because a slot counts as free while its birth date is empty, a dependent
                ' with an empty DataNascimento leaves its slot free and the next dependent writes
                ' over it.
                For Each dependente In dependentes

                    If item.DataNascimentoDependenteD1 = "" Then
                        item.DataNascimentoDependenteD1 = dependente.DataNascimento
                        ' CondicaoDependente is 2 when Deficiente is exactly "S" and 1 for any
                        ' other value.
                        item.CondicaoDependenteD1 = IIf(dependente.Deficiente = "S", 2, 1)
                        ' The tests run top to bottom and the first match wins. Types 1 and 2 give
                        ' 1. Type 3 or 4 with Deficiente "S" gives 3, and type 4 otherwise gives
                        ' 2. Type 6 or 7 with "S" gives 5, and type 7 otherwise also gives 5. Type
                        ' 9 gives 4, and anything else, including 3 or 6 without "S", gives 6.
                        ' Example: type 4 with "S" stops at the second test and gets 3, not 2.
                        If dependente.TipoDependente = 1 Or dependente.TipoDependente = 2 Then
                            item.TipoDependenciaD1 = 1
                        ElseIf (dependente.TipoDependente = 3 Or dependente.TipoDependente = 4) And dependente.Deficiente = "S" Then
                            item.TipoDependenciaD1 = 3
                        ElseIf dependente.TipoDependente = 4 Then
                            item.TipoDependenciaD1 = 2
                        ElseIf (dependente.TipoDependente = 6 Or dependente.TipoDependente = 7) And dependente.Deficiente = "S" Then
                            item.TipoDependenciaD1 = 5
                        ElseIf dependente.TipoDependente = 7 Then
                            item.TipoDependenciaD1 = 5
                        ElseIf dependente.TipoDependente = 9 Then
                            item.TipoDependenciaD1 = 4
                        Else
                            item.TipoDependenciaD1 = 6
                        End If
                    ElseIf item.DataNascimentoDependenteD2 = "" Then
                        ' Same mapping as the first slot, applied when D1 is taken and D2 is free.
                        item.DataNascimentoDependenteD2 = dependente.DataNascimento
                        item.CondicaoDependenteD2 = IIf(dependente.Deficiente = "S", 2, 1)
                        If dependente.TipoDependente = 1 Or dependente.TipoDependente = 2 Then
                            item.TipoDependenciaD2 = 1
                        ElseIf (dependente.TipoDependente = 3 Or dependente.TipoDependente = 4) And dependente.Deficiente = "S" Then
                            item.TipoDependenciaD2 = 3
                        ElseIf dependente.TipoDependente = 4 Then
                            item.TipoDependenciaD2 = 2
                        ElseIf (dependente.TipoDependente = 6 Or dependente.TipoDependente = 7) And dependente.Deficiente = "S" Then
                            item.TipoDependenciaD2 = 5
                        ElseIf dependente.TipoDependente = 7 Then
                            item.TipoDependenciaD2 = 5
                        ElseIf dependente.TipoDependente = 9 Then
                            item.TipoDependenciaD2 = 4
                        Else
                            item.TipoDependenciaD2 = 6
                        End If
                    ElseIf item.DataNascimentoDependenteD3 = "" Then
                        ' Same mapping again for the third slot, reached only when D1 and D2
                        ' already hold birth dates.
                        item.DataNascimentoDependenteD3 = dependente.DataNascimento
                        item.CondicaoDependenteD3 = IIf(dependente.Deficiente = "S", 2, 1)
                        If dependente.TipoDependente = 1 Or dependente.TipoDependente = 2 Then
                            item.TipoDependenciaD3 = 1
                        ElseIf (dependente.TipoDependente = 3 Or dependente.TipoDependente = 4) And dependente.Deficiente = "S" Then
                            item.TipoDependenciaD3 = 3
                        ElseIf dependente.TipoDependente = 4 Then
                            item.TipoDependenciaD3 = 2
                        ElseIf (dependente.TipoDependente = 6 Or dependente.TipoDependente = 7) And dependente.Deficiente = "S" Then
                            item.TipoDependenciaD3 = 5
                        ElseIf dependente.TipoDependente = 7 Then
                            item.TipoDependenciaD3 = 5
                        ElseIf dependente.TipoDependente = 9 Then
                            item.TipoDependenciaD3 = 4
                        Else
                            item.TipoDependenciaD3 = 6
                        End If
                    ElseIf item.DataNascimentoDependenteD4 = "" Then
                        ' Fourth and last slot; once it is filled, later dependents match no
                        ' branch and are dropped.
                        item.DataNascimentoDependenteD4 = dependente.DataNascimento
                        item.CondicaoDependenteD4 = IIf(dependente.Deficiente = "S", 2, 1)
                        If dependente.TipoDependente = 1 Or dependente.TipoDependente = 2 Then
                            item.TipoDependenciaD4 = 1
                        ElseIf (dependente.TipoDependente = 3 Or dependente.TipoDependente = 4) And dependente.Deficiente = "S" Then
                            item.TipoDependenciaD4 = 3
                        ElseIf dependente.TipoDependente = 4 Then
                            item.TipoDependenciaD4 = 2
                        ElseIf (dependente.TipoDependente = 6 Or dependente.TipoDependente = 7) And dependente.Deficiente = "S" Then
                            item.TipoDependenciaD4 = 5
                        ElseIf dependente.TipoDependente = 7 Then
                            item.TipoDependenciaD4 = 5
                        ElseIf dependente.TipoDependente = 9 Then
                            item.TipoDependenciaD4 = 4
                        Else
                            item.TipoDependenciaD4 = 6
                        End If
                    End If
                Next

                ' Situacao comes from the DEMRAIS code: 10, 11, 12, 20 or 21 give 12, and 60, 62
                ' or 64 give 13. The query admits only these eight codes, but the comparison is
                ' against strings, so Demrais must come back as text such as "10" to match; if
                ' neither branch matches, Situacao keeps its previous value.
                If item.Demrais = "10" Or item.Demrais = "11" Or item.Demrais = "12" Or item.Demrais = "20" Or item.Demrais = "21" Then item.Situacao = 12
                If item.Demrais = "60" Or item.Demrais = "62" Or item.Demrais = "64" Then item.Situacao = 13

                Application.DoEvents()
                ' With Maximum set to the row count, this increment brings the bar to full on the
                ' last row.
                progressBar.EditValue += 1
            Next

            ' Returns the list the query produced, now filled in.
            Return resultado

        Catch ex As Exception
            ' Any exception, whether from SQL, a date parse or a lookup, is only shown to the
            ' user; callers get Nothing, not an empty list, and must check for it.
            MsgBox(ex.Message)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds the AtuarialPensionistaFalecidos rows. Each row gets data about the person named in
    ''' InstituidorMatricula, a relation code, the benefit duration and the money values.
    ''' </summary>
    Public Function GetPensionistasFalecidos(progressBar As ProgressBarControl) As List(Of AtuarialPensionistaFalecidos)

        Try

            ' Uses the same joins, parameters, year, DEMRAIS and PensaoJudicial filters as the
            ' first query, but TIPMOVTO is limited to 6 and 10 and there is no VINCRAIS condition.
            ' ProvedorPensao is read as InstituidorMatricula. DuracaoBeneficio is 2 exactly when
            ' EncerraPensao is not NULL, and the loop relies on that to know an end date exists.
            Dim resultado = banco.Query(Of AtuarialPensionistaFalecidos)("SELECT A7.ANO, A7.MES," &
                                           " 1 AS ComposicaoMassa," & ' 1 - Ativos - 2 - Aposentados - 3 - pensaionistas
                                           " 1 AS ComposicaoMassa2," &
                                           " A2.CGC AS CNPJ," & ' CNPJ do Ente
                                           " A2.NOMFIRMA AS NomeEntidade," & ' Nome do Ente Federativo
                                           " CASE A.TipoEntidade WHEN 1 THEN 1 WHEN 2 THEN 2 ELSE 1 END AS Poder," & ' Poder do ente (Legislativo, executivo e judiciario)
                                           " CASE A.TipoEntidade WHEN 3 THEN 2 ELSE 1 END AS Tipo," & ' Tipo de Servidor 1- Administracao Direta, 2 - Autarquias
                                           " A7.ProvedorPensao AS InstituidorMatricula," &
                                           " A9.CPF AS PensionistaCPF," & ' CPF do Pensionista
                                           " A7.CHAPA AS PensionistaMatricula," & ' Matricula do Servidor a Informar neste movimento
                                           " CASE A9.SEXO WHEN 'F' THEN 1 ELSE 2 END AS PensionistaSexo," &
                                           " CONVERT (DATE, A9.DTNASC, 103) AS PensionistaNascimento," & ' Data de Nascimento
                                           " A7.Demrais," &
                                           " A7.DTDEMISSAO AS DataSituacao," &
                                           " A9.Qualificacao," &
                                           " A7.DTAADMISSAO AS InicioPensao," &
                                           " CASE A9.TIPODEFICIENCIA WHEN 0 THEN 1 ELSE 2 END AS CondicaoPensionista," &
                                           " '' AS identificadorParidade," &
                                           " CASE WHEN EncerraPensao IS NULL THEN 1 ELSE 2 END AS DuracaoBeneficio," &
                                           " A7.EncerraPensao," &
                                           " 2 AS PrevidenciaComplementar," &
                                           " A1.TetoConstitucional " &
                                           "FROM " &
                                           "AFPAI07 A7 " &
                                           "LEFT JOIN " &
                                           "AFPAI09 A9 " &
                                           "ON " &
                                           "A7.CODEMP = A9.CODEMP AND " &
                                           "A7.CODFIRMA = A9.CODFIRMA AND " &
                                           "A7.CHAPA = A9.CHAPA " &
                                           "LEFT JOIN " &
                                           "AFPAI02 A2 " &
                                           "ON " &
                                           "A7.CODEMP = A2.CODEMP AND " &
                                           "A7.CODFIRMA = A2.CODFIRMA AND " &
                                           "A7.ANO = A2.ANO AND " &
                                           "A7.MES = A2.MES " &
                                           "LEFT JOIN " &
                                           "AFPAI06 A6 " &
                                           "ON " &
                                           "A7.CODEMP = A6.CODEMP AND " &
                                           "A7.CODFIRMA = A6.CODFIRMA AND " &
                                           "A7.ANO = A6.ANO AND " &
                                           "A7.MES = A6.MES AND " &
                                           "(( " &
                                             "A7.fxsal_fc_calc = 1 " &
                                             "AND " &
                                             "A7.FuncaoComissao = A6.CODFUN " &
                                           ") OR (" &
                                             "( A7.fxsal_fc_calc = 0 OR A7.fxsal_fc_calc IS NULL ) " &
                                             "AND " &
                                             "A7.CGFUNCAO = A6.CODFUN " &
                                           ")) " &
                                           "INNER JOIN AFPAI01 A1 ON A1.CODEMP = A7.CODEMP AND A1.ANO = A7.ANO AND A1.MES = A7.MES " &
                                           "LEFT JOIN TbAudesp A ON A7.CODEMP = A.CodEmp AND A7.CODFIRMA = A.CodFirma " &
                                           "WHERE " &
                                           "A7.CODEMP = @Empresa " &
                                           "AND " &
                                           "A7.CODFIRMA = @Firma " &
                                           "AND " &
                                           "A7.ANO = @Ano " &
                                           "AND " & 'SomenteDemitidos Ou Falecidos mas no Ano de Geracao
                                           "YEAR (A7.DTDEMISSAO) = @Ano " &
                                           "AND " & 'somente Beneficio PrePrevidenciário
                                           "A7.ATIVID = 1 " &
                                           "AND ( " & 'somente Beneficio PrePrevidenciário
                                           "A7.DEMRAIS = 10 OR " &
                                           "A7.DEMRAIS = 11 OR " &
                                           "A7.DEMRAIS = 12 OR " &
                                           "A7.DEMRAIS = 20 OR " &
                                           "A7.DEMRAIS = 21 OR " &
                                           "A7.DEMRAIS = 60 OR " &
                                           "A7.DEMRAIS = 62 OR " &
                                           "A7.DEMRAIS = 64 " &
                                           ") AND ( " &
                                           "pensaojudicial <> 'S' " &
                                           "OR " &
                                           "pensaojudicial IS NULL " &
                                           ") AND ( " &
                                           "A7.TIPMOVTO = 6 OR " &
                                           "A7.TIPMOVTO = 10 " &
                                           ") AND " & 'somente Previdenciario
                                           "A7.TIPOPREV = 2",
                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano}).ToList

            ' Resets and sizes the bar for this list, as in the first method.
            progressBar.EditValue = 0
            progressBar.Properties.Maximum = resultado.Count

            For Each item In resultado
                ' Yields to the UI before the per-row lookups, which run synchronously.
                Application.DoEvents()

                ' Dates are parsed with the invariant culture and rewritten as current-culture
                ' short dates, and empty values are left alone. InicioPensao is reformatted here,
                ' before the DateDiff below reads it.
                If item.PensionistaNascimento <> "" Then
                    item.PensionistaNascimento = Convert.ToDateTime(item.PensionistaNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                If item.InicioPensao <> "" Then
                    item.InicioPensao = Convert.ToDateTime(item.InicioPensao, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                ' The instituidor fields are filled only when the record names a ProvedorPensao,
                ' by looking that number up through FuncionarioBusiness; otherwise they keep their
                ' defaults.
                If Not item.InstituidorMatricula Is Nothing Then
                    Dim falecido = New FuncionarioBusiness().GetFuncionario(item.InstituidorMatricula)

                    ' Atividade 1 or 2 gives IndentificacaoInstituidorA1 the value 1, and any
                    ' other value gives 2.
                    If falecido.Atividade = 1 Or falecido.Atividade = 2 Then
                        item.IndentificacaoInstituidorA1 = 1
                    Else
                        item.IndentificacaoInstituidorA1 = 2
                    End If
                    item.InstituidorMatricula = item.InstituidorMatricula
                    item.InstituidorCPF = falecido.CPF
                    item.InstituidorPIS = falecido.PIS
                    item.InstituidorSexo = falecido.Sexo
                    ' The nullable dates are copied as current-culture short date strings only
                    ' when present; DataDemissao becomes InstituidorDataFalecimento.
                    If falecido.DataNascimento.HasValue Then item.InstituidorDataNascimento = Convert.ToDateTime(falecido.DataNascimento).ToShortDateString()
                    If falecido.DataDemissao.HasValue Then item.InstituidorDataFalecimento = Convert.ToDateTime(falecido.DataDemissao).ToShortDateString()
                End If

                ' Qualificacao 1 or 2 maps to 1, 3 to 2, 4 or 5 to 4, and 6 to 6; any other value
                ' leaves TipoRelacaoPenSeg untouched.
                If item.Qualificacao = 1 Or item.Qualificacao = 2 Then
                    item.TipoRelacaoPenSeg = 1
                ElseIf item.Qualificacao = 3 Then
                    item.TipoRelacaoPenSeg = 2
                ElseIf item.Qualificacao = 4 Or item.Qualificacao = 5 Then
                    item.TipoRelacaoPenSeg = 4
                ElseIf item.Qualificacao = 6 Then
                    item.TipoRelacaoPenSeg = 6
                End If

                ' DateDiff with "yyyy" counts calendar-year boundaries crossed, not full years, so
                ' a pension starting in December and ending the following January gives 1. The
                ' start is the current-culture string written above, converted back by DateDiff,
                ' while EncerraPensao is parsed with the invariant culture.
                If item.DuracaoBeneficio = 2 Then
                    item.TempoDeducaoBeneficio = DateDiff("yyyy", item.InicioPensao, Convert.ToDateTime(item.EncerraPensao, Globalization.CultureInfo.InvariantCulture))
                End If

                ' Same DEMRAIS to Situacao mapping as the first list: 10, 11, 12, 20 and 21 give
                ' 12, while 60, 62 and 64 give 13.
                If item.Demrais = "10" Or item.Demrais = "11" Or item.Demrais = "12" Or item.Demrais = "20" Or item.Demrais = "21" Then item.Situacao = 12
                If item.Demrais = "60" Or item.Demrais = "62" Or item.Demrais = "64" Then item.Situacao = 13

                ' Money values are looked up by the pensioner's own number, not the instituidor's,
                ' and "-1" again becomes "0,00".
                item.ValorBeneficio = New CalculoBusiness().ValorPensao(item.PensionistaMatricula)
                If item.ValorBeneficio = "-1" Then item.ValorBeneficio = "0,00"

                item.ValorTotalPensao = New CalculoBusiness().ValorTotalPensao(item.PensionistaMatricula)
                If item.ValorTotalPensao = "-1" Then item.ValorTotalPensao = "0,00"
                ' The quota percentage is sent blank, while compensation and pro-rata are fixed at
                ' "0,00".
                item.ValorPercentualQuota = ""

                item.ValorContribuicao = New CalculoBusiness().ValorContribuicao(item.PensionistaMatricula)
                If item.ValorContribuicao = "-1" Then item.ValorContribuicao = "0,00"
                item.ValorCompensacao = "0,00"
                item.ValorProRata = "0,00"

                Application.DoEvents()
                ' One increment per processed row keeps the bar in step with the row count set
                ' before the loop.
                progressBar.EditValue += 1
            Next

            ' Returns the query's list with the derived fields filled in.
            Return resultado

        Catch ex As Exception
            ' Shows the exception text and returns Nothing, discarding any rows already processed.
            MsgBox(ex.Message)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Reads the AFPAI02 address and phone columns for the selected company, firm, year and month.
    ''' Unlike the list methods it also filters on Mes and returns only the first row, or Nothing
    ''' when no row matches or the query fails.
    ''' </summary>
    Public Function GetDadosRepresentantes(progressBar As ProgressBarControl) As DadosRepresentantes

        Try

            ' DDDFONE is converted to VARCHAR(10) so it can be joined to DDD as text, and the
            ' empty literal between them adds nothing. In SQL Server, + with a NULL operand gives
            ' NULL under default settings, so a missing DDD or DDDFONE makes TelefonePrefeitura
            ' NULL.
            Dim resultado = banco.Query(Of DadosRepresentantes)("SELECT A2.ENDER AS EnderecoPrefeitura," &
                                           " A2.Complemento AS ComplementoPrefeitura," &
                                           " A2.BAIRRO AS BairroPrefeitura," &
                                           " A2.cep AS CEPPrefeitura," &
                                           " A2.DDD + '' + CONVERT(VARCHAR(10), A2.DDDFONE) AS TelefonePrefeitura " &
                                           "FROM " &
                                           "AFPAI02 A2 " &
                                           "WHERE " &
                                           "A2.CODEMP = @Empresa " &
                                           "AND " &
                                           "A2.CODFIRMA = @Firma " &
                                           "AND " &
                                           "A2.ANO = @Ano " &
                                           "AND " &
                                           "A2.MES = @Mes",
                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).FirstOrDefault

            ' FirstOrDefault has already reduced the result to one object, or Nothing when no
            ' AFPAI02 row matched.
            Return resultado

        Catch ex As Exception
            ' As in the list methods, the error is only displayed, and the Nothing returned looks
            ' the same as a no-match result.
            MsgBox(ex.Message)
            Return Nothing
        End Try

    End Function

End Class

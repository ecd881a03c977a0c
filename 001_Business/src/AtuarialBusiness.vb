' Builds three lists of people for an actuarial export: active insured servants, retirees and
' pensioners, for the Empresa, Firma, Ano and Mes values the class works with. Each method runs
' one Dapper query over the payroll tables, and the TIPMOVTO filter decides which list a row can
' land in. Each method then walks the rows one at a time and fills the fields the query leaves
' blank by calling other business classes: prior contribution time, posting history, payroll
' calculations, dependents and employee lookup. All three reset and advance the given DevExpress
' progress bar and call Application.DoEvents for each row. On any exception they return Nothing
' instead of a partial list.
Imports Dapper
Imports DevExpress.XtraEditors

Partial Public Class AtuarialBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the active servants with their contribution time, posting data, pay, dependents and
    ''' functional situation filled in, or Nothing if any step throws.
    ''' </summary>
    Public Function GetSeguradosAtivos(progressBar As ProgressBarControl) As List(Of AtuarialAtivos)
        Dim lista As List(Of AtuarialAtivos)
        Dim tempo As TempoAnterior
        Dim lotacao As LotacaoHistorico
        Dim dependenteLista As List(Of Dependente)

        ' The query keeps only rows whose TIPMOVTO is none of the codes that GetAposentados and
        ' GetPensionistas select (6, 7, 9, 10, 17, 18, 19, 21, 23, 24). It joins TbAudesp with
        ' INNER JOIN, so a firm without a TbAudesp row yields no actives at all, and an unmatched
        ' TipoEntidade gives poder 0. Any sexo other than 'F', including NULL, becomes 2. An
        ' unlisted or NULL estcivil gives a NULL estadoCivil.
        Try

            ' The inner DISTINCT query gives one row per servant per TempoAnterior period, with
            ' that period's length in days: Previdencia 1 or 2 counts as RGPS and 3 counts as
            ' RPPS. The outer GROUP BY then sums those days per servant. For example, RGPS periods
            ' of 365 and 730 days give TempoContribuicaoAntRGPS 1095. A servant with no period
            ' gets 0.
            lista = banco.Query(Of AtuarialAtivos)("SELECT TB.NomeSegurado, TB.Cargo, TB.TipoPrevidencia, TB.composicaoMassa, TB.ComposicaoMassa2, TB.CNPJ, TB.NomeEntidade, TB.poder, TB.Tipo, TB.populacaoCobertaA, TB.populacaoCobertaB, " _
                           & "TB.populacaoCobertaC, TB.matricula, TB.cpf, TB.PISPASEP, TB.Sexo, TB.estadoCivil, TB.dataNascimento, TB.situacaoFuncional, TB.tipoVinculo, TB.dataIngressoEnte, TB.NomeCarreira, " _
                           & "TB.NomeCargo, SUM ( TB.TempoContribuicaoAntRGPS ) AS TempoContribuicaoAntRGPS, SUM ( TB.TempoContribuicaoAntRPPS ) AS TempoContribuicaoAntRPPS, TB.AbonoPermanencia, TB.InicioAbonoPermanencia, " _
                           & "TB.NomeConjuge, TB.DataNascimentoConjuge, TB.CondicaoConjuge " _
                           & "FROM ( SELECT DISTINCT a9.chapa, a9.NOME AS NomeSegurado, a7.cgfuncao AS Cargo, a7.tipoPrev AS TipoPrevidencia, 1 AS composicaoMassa, 1 AS ComposicaoMassa2, a2.cgc AS CNPJ, " _
                           & "a2.NOMFIRMA AS NomeEntidade, CASE A.TipoEntidade WHEN 1 THEN 1 WHEN 2 THEN 2 ELSE 0 END AS poder, 1 AS Tipo, 1 AS populacaoCobertaA, " _
                           & "CASE WHEN a6.TipoCargo = 2 THEN 2 WHEN a7.gerasiope = 1 THEN 2 ELSE 4 END AS populacaoCobertaB, '' AS populacaoCobertaC, a7.chapa AS matricula, a9.cpf, a9.PIS AS PISPASEP, " _
                           & "CASE a9.sexo WHEN 'F' THEN 1 ELSE 2 END AS Sexo, CASE a9.estcivil WHEN 'S' THEN 1 WHEN 'C' THEN 2 WHEN 'M' THEN 6 WHEN 'V' THEN 3 WHEN 'D' THEN 5 WHEN 'E' THEN 4 WHEN 'I' THEN 5 " _
                           & "END AS estadoCivil, CONVERT (DATE, a9.dtnasc, 103) AS dataNascimento, 1 AS situacaoFuncional, '' AS tipoVinculo, CONVERT (DATE, a7.dtaadmissao, 103) AS dataIngressoEnte, " _
                           & "a6.descricao AS NomeCarreira, a6.descricao AS NomeCargo, T.Previdencia, CASE WHEN ( T.Previdencia = 1 OR T.Previdencia = 2 OR T.Previdencia = 3 ) THEN 1 ELSE 2 END AS Previdencia2, " _
                           & "CASE WHEN T.Previdencia IS NULL THEN 0 WHEN T.Previdencia IN (1, 2) THEN DATEDIFF(dd, T.DTINI, T.DTFIM) ELSE 0 END AS TempoContribuicaoAntRGPS, " _
                           & "CASE WHEN T.Previdencia IS NULL THEN 0 WHEN T.Previdencia = 3 THEN DATEDIFF(dd, T.DTINI, T.DTFIM) ELSE 0 END AS TempoContribuicaoAntRPPS, T.DTINI, T.DTFIM, CASE a7.inss WHEN 4 THEN 1 ELSE 2 " _
                           & "END AS AbonoPermanencia, '' AS InicioAbonoPermanencia, AT .nomeConj AS NomeConjuge, AT .dtnasconj AS DataNascimentoConjuge, '' AS CondicaoConjuge " _
                           & "FROM afpai07 a7 LEFT JOIN afpai09 a9 ON a7.codemp = a9.codemp AND a7.codfirma = a9.codfirma AND a7.chapa = a9.chapa LEFT JOIN " _
                           & "afpai02 a2 ON a7.codemp = a2.codemp AND a7.codfirma = a2.codfirma AND a7.ano = a2.ano AND a7.mes = a2.mes LEFT JOIN afpai06 a6 ON a7.codemp = a6.codemp " _
                           & "AND a7.codfirma = a6.codfirma AND a7.ano = a6.ano AND a7.mes = a6.mes AND (( a7.fxsal_fc_calc = 1 AND a7.funcaoComissao = a6.codfun ) OR (( a7.fxsal_fc_calc = 0 " _
                           & "OR a7.fxsal_fc_calc IS NULL ) AND a7.cgfuncao = a6.codfun )) LEFT JOIN TempoAnterior T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA " _
                           & "AND T.ANO = A7.ANO AND T.MES = A7.MES LEFT JOIN TbAtuario AT ON a7.codemp = AT .codemp AND a7.codfirma = AT .codfirma " _
                           & "AND a7.ano = AT .ano AND a7.mes = AT .mes AND a7.chapa = AT .chapa INNER JOIN TbAudesp A ON a7.codemp = A.codemp AND a7.codfirma = A.codfirma " _
                           & "WHERE a7.codemp = @Empresa AND a7.codfirma = @Firma AND a7.ano = @Ano AND a7.mes = @Mes AND ativid <> 1 AND ( pensaojudicial <> 'S' OR pensaojudicial IS NULL ) " _
                           & "AND A7.TIPMOVTO <> 6 AND A7.TIPMOVTO <> 7 AND A7.TIPMOVTO <> 9 AND A7.TIPMOVTO <> 10 AND A7.TIPMOVTO <> 17 AND A7.TIPMOVTO <> 18 AND A7.TIPMOVTO <> 19 AND A7.TIPMOVTO <> 21 " _
                           & "AND A7.TIPMOVTO <> 23 AND A7.TIPMOVTO <> 24 AND a7.tipoprev = 2 AND a7.VINCRAIS = 30 " _
                           & ") AS TB GROUP BY TB.NomeSegurado, TB.Cargo, TB.TipoPrevidencia, TB.composicaoMassa, TB.ComposicaoMassa2, TB.CNPJ, TB.NomeEntidade, TB.poder, TB.Tipo, TB.populacaoCobertaA, " _
                           & "TB.populacaoCobertaB, TB.populacaoCobertaC, TB.matricula, TB.cpf, TB.PISPASEP, TB.Sexo, TB.estadoCivil, TB.dataNascimento, TB.situacaoFuncional, TB.tipoVinculo, TB.dataIngressoEnte, " _
                           & "TB.NomeCarreira, TB.NomeCargo, TB.AbonoPermanencia, TB.InicioAbonoPermanencia, TB.NomeConjuge, TB.DataNascimentoConjuge, TB.CondicaoConjuge", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes}).ToList


            ' Maximum equals the row count, so each loop pass advances the bar by one. An empty
            ' result skips the loop and returns an empty list.
            progressBar.EditValue = 0
            progressBar.Properties.Maximum = (lista.Count)

            For Each item In lista

                ' When a TempoAnterior record exists, its RGPS value replaces the summed days from
                ' the query. The RPPS sum from the query stays in TempoContribuicaoAntRPPS, and
                ' the municipal RPPS field is set separately.
                tempo = (New TempoAnteriorBusiness).TempoAnteriorList(item.Matricula)
                If tempo IsNot Nothing Then
                    item.TempoContribuicaoAntRGPS = tempo.TempoContribuicaoAntRGPS
                    item.TempoContribuicaoAntRPPSMunicipal = tempo.TempoContribuicaoAntRPPSMunicipal

                End If

                ' The current posting for this registration and cargo supplies both the
                ' career-entry date and the date of taking office, so the two always hold the same
                ' DataLotacao.
                lotacao = (New LotacaoHistoricoBusiness).GetLotacaoHistoricoAtual(item.Matricula, item.Cargo)
                If lotacao IsNot Nothing Then
                    item.DataIngressoCarreiraAtual = Convert.ToDateTime(lotacao.DataLotacao).ToShortDateString
                    item.DataExercicioCargo = Convert.ToDateTime(lotacao.DataLotacao).ToShortDateString
                    ' Maps ExercicioAtividade to TipoVinculo: 1→1, 2 or 5→2, 6→3, 3→4. For
                    ' example, 5 gives 2. Any other value leaves the empty string the query set.
                    If lotacao.ExercicioAtividade = 1 Then
                        item.TipoVinculo = 1
                    ElseIf lotacao.ExercicioAtividade = 2 Or lotacao.ExercicioAtividade = 5 Then
                        item.TipoVinculo = 2
                    ElseIf lotacao.ExercicioAtividade = 6 Then
                        item.TipoVinculo = 3
                    ElseIf lotacao.ExercicioAtividade = 3 Then
                        item.TipoVinculo = 4
                    End If

                End If

                ' Empty strings are skipped because Convert.ToDateTime("") throws. Dapper hands the
                ' query's dates over as invariant text; ToShortDateString writes the date in the
                ' current culture's short format.
                If Not item.DataNascimento = "" Then item.DataNascimento = Convert.ToDateTime(item.DataNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                If Not item.DataIngressoEnte = "" Then item.DataIngressoEnte = Convert.ToDateTime(item.DataIngressoEnte, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                If Not item.DataNascimentoConjuge = "" Then item.DataNascimentoConjuge = Convert.ToDateTime(item.DataNascimentoConjuge, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                ' The query always returns '' for CondicaoConjuge, so this sets 1 for every row. A
                ' spouse found among the dependents below can then change it to 2.
                If item.CondicaoConjuge Is Nothing OrElse item.CondicaoConjuge = "" Then item.CondicaoConjuge = 1
                'obtendo remuneração e base de calculo

                item.RemuneracaoMensal = New CalculoBusiness().RemuneracaoMensalAtuarial(item.Matricula)
                ' A result of "-1" from the calculation is stored as the comma-decimal text
                ' "0,00". The base-of-calculation value just below gets the same substitution.
                If item.RemuneracaoMensal = "-1" Then item.RemuneracaoMensal = "0,00"
                item.BaseCalculoMensal = New CalculoBusiness().BaseCalculoMensalAtuarial(item.Matricula)

                If item.BaseCalculoMensal = "-1" Then item.BaseCalculoMensal = "0,00"

                'Propiedades do NuemeroDependentes


                dependenteLista = (New DependenteBusiness).List(item.Matricula, 0)
                ' The count includes the spouse and every dependent past the third, even though
                ' only three dependent slots are filled.
                item.NumeroDependentes = dependenteLista.Count

                ' The spouse fills the spouse fields. The other dependents fill slots D1, D2 and
                ' D3 in list order, each taking the first slot that is still empty. A fourth or
                ' later dependent is counted but not stored.
                For Each dependente In dependenteLista

                    If dependente.TipoDependente = TipoDependente.Conjuge Then

                        ' With several spouse records, the last one wins. It overwrites the spouse
                        ' birth date already formatted above with CStr of the date, which the
                        ' earlier ToShortDateString lines never see. Deficiente "S" gives
                        ' condition 2; anything else gives 1.
                        item.DataNascimentoConjuge = If(dependente.DataNascimento.HasValue, CStr(dependente.DataNascimento.Value), "")

                        item.CondicaoConjuge = IIf(dependente.Deficiente = "S", 2, 1)

                    Else

                        ' In VB, a Nothing string compares equal to "", so an unset slot counts as
                        ' empty. A dependent with no birth date leaves the slot "", so the next
                        ' dependent takes that slot and overwrites its condition. For example,
                        ' child A with no date followed by child B leaves D1 holding B.
                        If item.DataNascimentoDependenteD1 = "" Then

                            item.DataNascimentoDependenteD1 = If(dependente.DataNascimento.HasValue, CStr(dependente.DataNascimento.Value), "")

                            item.CondicaoDependenteD1 = IIf(dependente.Deficiente = "S", 2, 1)

                        Else

                            If item.DataNascimentoDependenteD2 = "" Then
                                item.DataNascimentoDependenteD2 = If(dependente.DataNascimento.HasValue, CStr(dependente.DataNascimento.Value), "")
                                item.CondicaoDependenteD2 = IIf(dependente.Deficiente = "S", 2, 1)
                            Else

                                If item.DataNascimentoDependenteD3 = "" Then
                                    item.DataNascimentoDependenteD3 = If(dependente.DataNascimento.HasValue, CStr(dependente.DataNascimento.Value), "")
                                    item.CondicaoDependenteD3 = IIf(dependente.Deficiente = "S", 2, 1)

                                Else

                                End If
                            End If
                        End If

                    End If
2:
                Next

                'Obtendo a situação funcional
                item.SituacaoFuncional = SituacaoFuncional(item.Matricula)
                ' The query sets 1, but this call overwrites it. When the call returns Nothing,
                ' the value goes back to 1.
                If item.SituacaoFuncional Is Nothing Then item.SituacaoFuncional = 1

                ' Processes pending window messages so the progress bar repaints and the form
                ' stays responsive during a long loop.
                Application.DoEvents()

                'Incrementando a barra de progresso
                progressBar.EditValue += 1

            Next

            ' Every row has been enriched and the progress bar sits at its Maximum.
            Return lista

        Catch ex As Exception

            ' The user sees the message and the caller gets Nothing, so callers must check for
            ' Nothing before using the list. The bar stays wherever it stopped.
            MsgBox(ex.Message)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Returns the retirees with dates formatted, benefit and contribution values, and dependents
    ''' filled in, or Nothing if any step throws.
    ''' </summary>
    Public Function GetAposentados(progressBar As ProgressBarControl) As List(Of AtuarialAposentados)

        Try
            ' The query selects only TIPMOVTO 7, 9, 10, 17, 18, 19, 21, 23 and 24 with tipoprev 2
            ' and VINCRAIS 30. populacaoCobertaC maps 9→5, 17→1, 18→3, 19→4 and 21→2.
            ' condicaoAposentado is 1 only for tipodeficiencia 0, so a NULL tipodeficiencia gives
            ' 2.
            Dim lista As List(Of AtuarialAposentados)
            Dim dependenteLista As List(Of Dependente)
            ' TbAudesp is a LEFT JOIN here, so a missing row gives poder 1 and Tipo 1. Codes not
            ' listed in the populacaoCobertaC CASE give NULL, left empty. DataAposentadoria is
            ' read from dtaadmissao.
            lista = banco.Query(Of AtuarialAposentados)("SELECT 1 AS composicaoMassa, 1 AS ComposicaoMassa2, a9.NOME AS NomeAposentado, a2.cgc AS CNPJ, a2.NOMFIRMA AS NomeEntidade, CASE A.TipoEntidade WHEN 1 THEN 1 WHEN 2 THEN 2 ELSE 1 END AS poder, CASE A.TipoEntidade " _
                                                        & "WHEN 3 THEN 2 ELSE 1 END AS Tipo, 5 AS populacaoCobertaA, CASE a6.TipoCargo WHEN 2 THEN 2 ELSE 3 END AS populacaoCobertaB, CASE a7.tipmovto WHEN 9 THEN 5 WHEN 17 THEN 1 WHEN 18 THEN 3 WHEN 19 THEN 4 WHEN 21 THEN 2 ELSE NULL " _
                                                        & "END AS populacaoCobertaC, a7.chapa AS matricula, a9.cpf, a9.PIS AS PISPASEP, CASE a9.sexo WHEN 'F' THEN 1 ELSE 2 END AS Sexo, CASE a9.estcivil WHEN 'S' THEN 1 WHEN 'C' THEN 2 WHEN 'M' THEN 6 WHEN 'V' THEN 3 WHEN 'D' " _
                                                        & "THEN 5 WHEN 'E' THEN 4 WHEN 'I' THEN 5 END AS estadoCivil, CONVERT (DATE, a9.dtnasc, 103) AS dataNascimento, a7.dtaadmissao AS DataAposentadoria, CASE a9.tipodeficiencia WHEN 0 THEN 1 ELSE 2 END AS condicaoAposentado, '' " _
                                                        & "AS identificadorParidade FROM afpai07 a7 LEFT JOIN afpai09 a9 ON a7.codemp = a9.codemp AND a7.codfirma = a9.codfirma AND a7.chapa = a9.chapa LEFT JOIN afpai02 a2 ON a7.codemp = a2.codemp AND a7.codfirma = a2.codfirma " _
                                                        & "AND a7.ano = a2.ano AND a7.mes = a2.mes LEFT JOIN afpai06 a6 ON a7.codemp = a6.codemp AND a7.codfirma = a6.codfirma AND a7.ano = a6.ano AND a7.mes = a6.mes AND (( a7.fxsal_fc_calc = 1 AND a7.funcaoComissao = a6.codfun ) OR (( " _
                                                        & "a7.fxsal_fc_calc = 0 OR a7.fxsal_fc_calc IS NULL ) AND a7.cgfuncao = a6.codfun )) LEFT JOIN TbAtuario AT ON a7.codemp = AT .codemp AND a7.codfirma = AT .codfirma AND a7.ano = AT .ano AND a7.mes = AT .mes " _
                                                        & "AND a7.chapa = AT .chapa LEFT JOIN TbAudesp A ON a7.codemp = A.codemp AND a7.codfirma = A.codfirma WHERE a7.codemp = @empresa AND a7.codfirma = @firma AND a7.ano = @ano AND a7.mes = @mes AND ativid <> 1 AND ( pensaojudicial <> 'S' OR " _
                                                        & "pensaojudicial IS NULL ) AND ( A7.TIPMOVTO = 7 OR A7.TIPMOVTO = 9 OR A7.TIPMOVTO = 10 OR A7.TIPMOVTO = 17 OR A7.TIPMOVTO = 18 OR A7.TIPMOVTO = 19 OR A7.TIPMOVTO = 21 OR A7.TIPMOVTO = 23 OR A7.TIPMOVTO = 24 ) AND a7.tipoprev = 2 AND " _
                                                        & "a7.VINCRAIS = 30 ", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes}).ToList


            ' Same progress setup as GetSeguradosAtivos: one step per retiree.
            progressBar.EditValue = 0
            progressBar.Properties.Maximum = (lista.Count)


            For Each aposentado In lista

                If Not aposentado.DataNascimento = "" Then aposentado.DataNascimento = Convert.ToDateTime(aposentado.DataNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                ' The query selects no spouse columns, so this line and the spouse-condition
                ' default below act on whatever the object starts with. This conversion parses
                ' with the current culture.
                If Not aposentado.DataNascimentoConjuge = "" Then aposentado.DataNascimentoConjuge = Convert.ToDateTime(aposentado.DataNascimentoConjuge).ToShortDateString
                If Not aposentado.DataAposentadoria = "" Then aposentado.DataAposentadoria = Convert.ToDateTime(aposentado.DataAposentadoria, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                ' Both calculation results are stored as returned. The compensation value is a
                ' fixed "0,00" in comma-decimal text.
                aposentado.ValorAposentadoria = New CalculoBusiness().ValorAposentadoria(aposentado.Matricula)
                aposentado.ValorContribuicao = New CalculoBusiness().ValorContribuicao(aposentado.Matricula)
                aposentado.ValorMensalCompensacao = "0,00"
                ' A missing condition defaults to 1. A spouse among the dependents can still
                ' change it to 2.
                If aposentado.CondicaoConjuge Is Nothing OrElse aposentado.CondicaoConjuge = "" Then aposentado.CondicaoConjuge = 1

                ' Dependents follow the same rules as for the actives. The count includes the
                ' spouse and any extras, the last spouse wins, and slots D1 to D3 fill in order.
                dependenteLista = (New DependenteBusiness).List(aposentado.Matricula, 0)
                aposentado.NumeroDependentes = dependenteLista.Count

                For Each dependente In dependenteLista

                    If dependente.TipoDependente = TipoDependente.Conjuge Then

                        aposentado.DataNascimentoConjuge = If(dependente.DataNascimento.HasValue, CStr(dependente.DataNascimento.Value), "")
                        aposentado.CondicaoConjuge = IIf(dependente.Deficiente = "S", 2, 1)

                    Else

                        If aposentado.DataNascimentoDependenteD1 = "" Then

                            aposentado.DataNascimentoDependenteD1 = If(dependente.DataNascimento.HasValue, CStr(dependente.DataNascimento.Value), "")
                            aposentado.CondicaoDependenteD1 = IIf(dependente.Deficiente = "S", 2, 1)

                        Else

                            If aposentado.DataNascimentoDependenteD2 = "" Then

                                aposentado.DataNascimentoDependenteD2 = If(dependente.DataNascimento.HasValue, CStr(dependente.DataNascimento.Value), "")
                                aposentado.CondicaoDependenteD2 = IIf(dependente.Deficiente = "S", 2, 1)

                            Else

                                If aposentado.DataNascimentoDependenteD3 = "" Then
                                    aposentado.DataNascimentoDependenteD3 = If(dependente.DataNascimento.HasValue, CStr(dependente.DataNascimento.Value), "")
                                    aposentado.CondicaoDependenteD3 = IIf(dependente.Deficiente = "S", 2, 1)

                                Else

                                End If
                            End If
                        End If

                    End If
2:
                Next


                ' Lets the progress bar repaint between retirees.
                Application.DoEvents()
                'Incrementando a barra de progresso
                progressBar.EditValue += 1


            Next

            Return lista

        Catch ex As Exception
            ' Shows the error and returns Nothing in place of the list.
            MsgBox(ex.Message)
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Returns the pensioners with the pension founder's CPF and PIS and the benefit values filled
    ''' in, or Nothing if any step throws.
    ''' </summary>
    Public Function GetPensionistas(progressBar As ProgressBarControl) As List(Of AtuarialPensionista)

        Try

            ' The query selects TIPMOVTO 6 or 10 with tipoprev 2 and, unlike the other two
            ' queries, applies no VINCRAIS filter. Code 10 is also selected by GetAposentados, so
            ' a row with code 10 and VINCRAIS 30 appears in both lists. InstituidorMatricula comes
            ' from ProvedorPensao, and DuracaoBeneficio is 1 while EncerraPensao is NULL, 2
            ' otherwise. cpf and PensionistaCPF both read a9.cpf.
            Dim lista As List(Of AtuarialPensionista) = banco.Query(Of AtuarialPensionista)("SELECT 1 AS composicaoMassa, 1 AS ComposicaoMassa2, a9.nome AS NomeInstituidorPensao, a2.cgc AS CNPJ, " _
                                                                                            & "a2.NOMFIRMA AS NomeEntidade, CASE A.TipoEntidade WHEN 1 THEN 1 WHEN 2 THEN 2 ELSE 1 END AS poder, CASE A.TipoEntidade WHEN 3 THEN 2 ELSE 1 END AS Tipo, " _
                                                                                            & "7 AS populacaoCobertaA, CASE a6.TipoCargo WHEN 2 THEN 2 ELSE 4 END AS populacaoCobertaB, a7.chapa AS PensionistaMatricula, a9.cpf, a9.PIS AS PISPASEP, CASE " _
                                                                                            & "a9.sexo WHEN 'F' THEN 1 ELSE 2 END AS PensionistaSexo, CONVERT (DATE, a9.dtnasc, 103) AS PensionistaNascimento, a7.dtaadmissao AS InicioPensao, CASE a9.tipodeficiencia " _
                                                                                            & "WHEN 0 THEN 1 ELSE 2 END AS CondicaoPensionista, '' AS identificadorParidade, a7.ProvedorPensao AS InstituidorMatricula, a9.cpf AS PensionistaCPF, " _
                                                                                            & "CASE WHEN EncerraPensao IS NULL THEN 1 ELSE 2 END AS DuracaoBeneficio FROM afpai07 a7 LEFT JOIN afpai09 a9 ON a7.codemp = a9.codemp AND a7.codfirma = a9.codfirma " _
                                                                                            & "AND a7.chapa = a9.chapa LEFT JOIN afpai02 a2 ON a7.codemp = a2.codemp AND a7.codfirma = a2.codfirma AND a7.ano = a2.ano AND a7.mes = a2.mes LEFT JOIN afpai06 a6 " _
                                                                                            & "ON a7.codemp = a6.codemp AND a7.codfirma = a6.codfirma AND a7.ano = a6.ano AND a7.mes = a6.mes AND (( a7.fxsal_fc_calc = 1 AND a7.funcaoComissao = a6.codfun ) OR (( " _
                                                                                            & "a7.fxsal_fc_calc = 0 OR a7.fxsal_fc_calc IS NULL ) AND a7.cgfuncao = a6.codfun )) LEFT JOIN TbAtuario AT ON a7.codemp = AT .codemp AND a7.codfirma = AT .codfirma " _
                                                                                            & "AND a7.ano = AT .ano AND a7.mes = AT .mes AND a7.chapa = AT .chapa LEFT JOIN TbAudesp A ON a7.codemp = A.codemp AND a7.codfirma = A.codfirma WHERE a7.codemp = @empresa " _
                                                                                            & "AND a7.codfirma = @firma AND a7.ano = @ano AND a7.mes = @mes AND ativid <> 1 AND ( pensaojudicial <> 'S' OR pensaojudicial IS NULL ) AND ( A7.TIPMOVTO = 6 OR " _
                                                                                            & "A7.TIPMOVTO = 10 ) AND a7.tipoprev = 2 ", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes}).ToList


            progressBar.EditValue = 0
            progressBar.Properties.Maximum = (lista.Count)

            For Each pensionista In lista
                ' Reformats the pensioner's birth date and pension start date from invariant text
                ' into the current culture's short date, skipping empty values.
                If Not pensionista.PensionistaNascimento = "" Then pensionista.PensionistaNascimento = Convert.ToDateTime(pensionista.PensionistaNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                If Not pensionista.InicioPensao = "" Then pensionista.InicioPensao = Convert.ToDateTime(pensionista.InicioPensao, Globalization.CultureInfo.InvariantCulture).ToShortDateString

                ' The founder's CPF and PIS come from the employee record found by ProvedorPensao.
                ' If the lookup yields Nothing, reading CPF throws, and the catch returns Nothing
                ' for the whole list.
                If pensionista.InstituidorMatricula IsNot Nothing Then
                    Dim instituidor As Funcionario = (New FuncionarioBusiness).GetFuncionario(pensionista.InstituidorMatricula)
                    pensionista.InstituidorCPF = instituidor.CPF
                    pensionista.InstituidorPIS = instituidor.PISPASEP
                End If

                ' The pension and contribution values are taken as returned. The compensation
                ' value is a fixed "0,00".
                pensionista.ValorBeneficio = New CalculoBusiness().ValorPensao(pensionista.PensionistaMatricula)
                pensionista.ValorContribuicao = New CalculoBusiness().ValorContribuicao(pensionista.PensionistaMatricula)
                pensionista.ValorCompensacao = "0,00"


                ' Lets the progress bar repaint between pensioners.
                Application.DoEvents()
                'Incrementando a barra de progresso
                progressBar.EditValue += 1


            Next

            Return lista

        Catch ex As Exception
            ' Unlike the other two methods, this one shows no message. The caller only gets
            ' Nothing.
            Return Nothing
        End Try

    End Function
End Class

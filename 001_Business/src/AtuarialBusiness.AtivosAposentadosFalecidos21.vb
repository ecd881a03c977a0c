Imports Business.Entities
Imports DevExpress.XtraEditors
Imports Dapper

Partial Public Class AtuarialBusiness
    Inherits Connection

    Public Function GetAtivosFalecidos21(ByVal progressBar As ProgressBarControl, ByVal sqlMes As String) As List(Of AtuarialAtivosFalecidosExonerados)
        ' Any exception on any row, such as a non-numeric Matricula or an unparsable date, ends
        ' the whole report. A message box is shown and Nothing is returned instead of a partial
        ' list.
        Try
            ' Each inner row pairs a worker with one TempoAnterior period. DATEDIFF counts days
            ' from DTINI to DTFIM, so 2020-01-01 to 2020-12-31 gives 365. Previdencia 1 or 2 feeds
            ' the RGPS column and 3 feeds the municipal RPPS column; NULL or any other code adds
            ' 0. The outer GROUP BY sums those days per worker, but rows merge only when every
            ' grouped column matches, so periods with different CNPJEnteFederativoRPPS stay as
            ' separate rows. TbAudesp is an INNER JOIN here, so a company and firm without a
            ' TbAudesp row yields no rows at all, and a TipoEntidade other than 1 or 2 gives Poder
            ' 0. The AFPAI06 match uses funcaoComissao when fxsal_fc_calc is 1, and CGFUNCAO when
            ' it is 0 or NULL.
            Dim result As List(Of AtuarialAtivosFalecidosExonerados) = _
                 banco.Query(Of AtuarialAtivosFalecidosExonerados) _
                             (
                                "SELECT " & _
                                        "TB.ANO, " & _
                                        "TB.MES, " & _
                                        "TB.NomeEnte, " & _
                                        "TB.CodigoEnteIBGE, " & _
                                        "TB.UFEnte, " & _
                                        "TB.ComposicaoMassa, " & _
                                        "TB.ComposicaoMassa2, " & _
                                        "TB.CNPJ, " & _
                                        "TB.NomeEntidade, " & _
                                        "TB.Poder, " & _
                                        "TB.Tipo, " & _
                                        "TB.PopulacaoCobertaA, " & _
                                        "TB.EspecificacaoTipoCargoB, " & _
                                        "TB.CriterioElegibilidadeC, " & _
                                        "TB.Matricula, " & _
                                        "TB.CPF, " & _
                                        "TB.PISPASEP, " & _
                                        "TB.Sexo, " & _
                                        "TB.EstadoCivil, " & _
                                        "TB.DataNascimento, " & _
                                        "TB.Demrais, " & _
                                        "TB.DataSituacaoAtual, " & _
                                        "TB.TipoVinculo, " & _
                                        "TB.DataIngressoServicoPublico, " & _
                                        "TB.DataIngressoEnte, " & _
                                        "TB.NomeCarreira, " & _
                                        "TB.Cargo, " & _
                                        "TB.TipoPrevidencia, " & _
                                        "TB.NomeCargo, " & _
                                        "TB.AbonoPermanencia, " & _
                                        "TB.InicioAbonoPermanencia, " & _
                                        "TB.PrevidenciaComplementar, " & _
                                        "TB.TetoConstitucional, " & _
                                        "SUM ( TB.TempoContribuicaoAntRGPS ) AS TempoContribuicaoAntRGPS, " & _
                                        "SUM ( TB.TempoContribuicaoAntRPPSMunicipal ) AS TempoContribuicaoAntRPPSMunicipal, " & _
                                        "TB.TempoContribuicaoAntRPPSEstadual, " & _
                                        "TB.TempoContribuicaoAntRPPSFederal, " & _
                                        "TB.CNPJEnteFederativoRPPS, " & _
                                        "TB.NomeConjuge, " & _
                                        "TB.DataNascimentoConjuge, " & _
                                        "TB.CondicaoConjuge " & _
                                "FROM ( " & _
                                        "SELECT DISTINCT " & _
                                                " A7.ANO, " & _
                                                "A7.MES, " & _
                                                "A9.CHAPA, " & _
                                                "C.Cidade AS NomeEnte, " & _
                                                "A2.CodigoCidadeIBGE AS CodigoEnteIBGE, " & _
                                                "C.Estado AS UFEnte, " & _
                                                "A7.CGFUNCAO AS Cargo, " & _
                                                "A7.TIPOPREV AS TipoPrevidencia, " & _
                                                "1 AS ComposicaoMassa, " & _
                                                "CASE TAd.TpPlanRP " & _
                                                "    WHEN 0 " & _
                                                "        THEN 2 " & _
                                                "        WHEN 1 " & _
                                                "            THEN 1 " & _
                                                "            WHEN 2 " & _
                                                "               THEN 2 " & _
                                                "               WHEN 3 " & _
                                                "                 THEN 3 " & _
                                                "         END AS ComposicaoMassa2, " & _
                                                "A2.CGC AS CNPJ, " & _
                                                "A2.NOMFIRMA AS NomeEntidade, " & _
                                                "CASE A.TipoEntidade " & _
                                                "   WHEN 1 " & _
                                                "       THEN 1 " & _
                                                "       WHEN 2 " & _
                                                "           THEN 2 " & _
                                                "           ELSE 0 " & _
                                                "   END AS Poder, " & _
                                                "1 AS Tipo, " & _
                                                "1 AS PopulacaoCobertaA, " & _
                                                "CASE WHEN A6.TipoCargo = 2 " & _
                                                "   THEN 2 " & _
                                                "           WHEN A7.GeraSiope = 1" & _
                                                "               THEN 2 " & _
                                                "               ELSE 7 " & _
                                                "       END AS EspecificacaoTipoCargoB, " & _
                                                "'' AS CriterioElegibilidadeC, " & _
                                                "A7.CHAPA AS Matricula, " & _
                                                "A9.CPF, A9.PIS AS PISPASEP, " & _
                                                "CASE A9.SEXO " & _
                                                "   WHEN 'F' " & _
                                                "       THEN 1 " & _
                                                "       ELSE 2 " & _
                                                "   END AS Sexo, " & _
                                                "CASE A9.ESTCIVIL " & _
                                                "   WHEN 'S' " & _
                                                "       THEN 1 " & _
                                                "       WHEN 'C' " & _
                                                "           THEN 2 " & _
                                                "           WHEN 'M' " & _
                                                "               THEN 6 " & _
                                                "               WHEN 'V' " & _
                                                "                   THEN 3 " & _
                                                "                   WHEN 'D' " & _
                                                "                       THEN 5 " & _
                                                "                       WHEN 'E' " & _
                                                "                           THEN 4 " & _
                                                "   WHEN 'I' " & _
                                                "       THEN 5 " & _
                                                "   END AS EstadoCivil, " & _
                                                "CONVERT ( DATE, " & _
                                                        "A9.dtnasc, " & _
                                                        "103 " & _
                                                 ") AS dataNascimento, " & _
                                                "A7.Demrais, " & _
                                                "A7.DTDEMISSAO AS DataSituacaoAtual, " & _
                                                "'' AS tipoVinculo, " & _
                                                "CONVERT ( DATE, " & _
                                                           "A7.DTAADMISSAO, " & _
                                                           "103 " & _
                                                          " ) AS DataIngressoServicoPublico, " & _
                                                 "CONVERT ( DATE," & _
                                                          " A7.dtaadmissao," & _
                                                          " 103" & _
                                                          " ) AS dataIngressoEnte, " & _
                                                 "A6.DESCRICAO AS NomeCarreira, " & _
                                                 "A6.DESCRICAO AS NomeCargo, " & _
                                                 "T.Previdencia, " & _
                                                 "CASE " & _
                                                "   WHEN (T.Previdencia = 1 OR T.Previdencia = 2 OR T.Previdencia = 3) THEN 1" & _
                                                        " ELSE 2 " & _
                                                 " END AS Previdencia2, " & _
                                                " CASE" & _
                                                " WHEN T.Previdencia IS NULL " & _
                                                "   THEN 0" & _
                                                       " WHEN T.Previdencia IN (1, 2)" & _
                                                         "  THEN DATEDIFF(dd," & _
                                                                        " T.DTINI," & _
                                                                        " T.DTFIM" & _
                                                                        " )" & _
                                                        " ELSE 0" & _
                                                " END AS TempoContribuicaoAntRGPS," & _
                                                "CASE " & _
                                                "   WHEN T.Previdencia IS NULL THEN 0 " & _
                                                "       WHEN T.Previdencia = 3 " & _
                                                "           THEN DATEDIFF ( dd, " & _
                                                "                           T.DTINI, " & _
                                                "                           T.DTFIM " & _
                                                "                           ) " & _
                                                "           ELSE 0 " & _
                                                "       END AS TempoContribuicaoAntRPPSMunicipal, " & _
                                                 "'' AS TempoContribuicaoAntRPPSEstadual, " & _
                                                 "'' AS TempoContribuicaoAntRPPSFederal, " & _
                                                 "T.CNPJ AS CNPJEnteFederativoRPPS, T.DTINI, T.DTFIM, " & _
                                                 "CASE a7.inss " & _
                                                    "WHEN 4 " & _
                                                    "   THEN 1 " & _
                                                    "   ELSE 2 " & _
                                                  "END AS AbonoPermanencia, " & _
                                                  "'' AS InicioAbonoPermanencia, " & _
                                                  "2 AS PrevidenciaComplementar, " & _
                                                  "A1.TetoConstitucional," & _
                                                  " TA.nomeConj AS NomeConjuge, " & _
                                                  "TA.dtnasconj AS DataNascimentoConjuge, " & _
                                                  "'' AS CondicaoConjuge " & _
                                                  "FROM AFPAI07 A7 " & _
                                                " LEFT JOIN AFPAI09 A9 " & _
                                                        " ON A7.CODEMP = A9.CODEMP " & _
                                                        " AND A7.CODFIRMA = A9.CODFIRMA " & _
                                                        " AND A7.CHAPA = A9.CHAPA " & _
                                                " LEFT JOIN TrabalhadorAdmissao TAd " & _
                                                        " ON TAd.CODEMP = A9.CODEMP " & _
                                                        " AND TAd.CODFIRMA = A9.CODFIRMA " & _
                                                        " AND TAd.CHAPA = A9.CHAPA " & _
                                                " LEFT JOIN AFPAI02 A2 " & _
                                                        " ON A7.CODEMP = A2.CODEMP " & _
                                                        " AND A7.CODFIRMA = A2.CODFIRMA " & _
                                                        " AND A7.ANO = A2.ANO" & _
                                                        " AND A7.MES = A2.MES " & _
                                                " LEFT JOIN AFPAI06 A6" & _
                                                        " ON A7.CODEMP = A6.CODEMP " & _
                                                        " AND A7.CODFIRMA = A6.CODFIRMA " & _
                                                        " AND A7.ANO = A6.ANO " & _
                                                        " AND A7.MES = A6.MES " & _
                                                        " AND ( ( A7.fxsal_fc_calc = 1 " & _
                                                        " AND A7.funcaoComissao = A6.codfun ) " & _
                                                        " OR ( ( A7.fxsal_fc_calc = 0 OR A7.fxsal_fc_calc IS NULL ) " & _
                                                        " AND A7.CGFUNCAO = A6.CODFUN ) )  " & _
                                                " LEFT JOIN TempoAnterior T ON T.CODEMP = A7.CODEMP " & _
                                                        " AND T.CODFIRMA = A7.CODFIRMA" & _
                                                        " AND T.CHAPA = A7.CHAPA" & _
                                                        " AND T.ANO = A7.ANO" & _
                                                        " AND T.MES = A7.MES" & _
                                                " LEFT JOIN TbAtuario TA" & _
                                                       " ON A7.CODEMP = TA.CodEmp" & _
                                                       " AND A7.CODFIRMA = TA.CodFirma" & _
                                                       " AND A7.ANO = TA.Ano" & _
                                                       " AND A7.MES = TA.mes" & _
                                                       " AND A7.chapa = TA.chapa" & _
                                                " INNER JOIN TbAudesp A" & _
                                                       " ON A7.CODEMP = A.CodEmp" & _
                                                       " AND A7.CODFIRMA = A.CodFirma" & _
                                                " INNER JOIN AFPAI01 A1" & _
                                                        " ON A1.CODEMP = A7.CODEMP" & _
                                                        " AND A1.ANO = A7.ANO" & _
                                                        " AND A1.MES = A7.MES" & _
                                                " LEFT JOIN [FolhaAuxiliar].[dbo].CidadeIBGE C" & _
                                                       " ON C.CodigoIBGECidade = A2.CodigoCidadeIBGE" & _
                                                " WHERE A7.CODEMP = @Empresa " & _
                                                        " AND A7.CODFIRMA = @Firma " & _
                                                        " AND A7.ANO = @Ano " & _
                                                        " AND ( YEAR (A7.DTDEMISSAO) = @Ano " & _
                                                        " " & sqlMes & " ) " & _
                                                        " AND A7.ATIVID = 1 " & _
                                                        " AND ( A7.DEMRAIS = 10 OR A7.DEMRAIS = 11 OR A7.DEMRAIS = 12 OR A7.DEMRAIS = 20 OR A7.DEMRAIS = 21 OR A7.DEMRAIS = 60 OR A7.DEMRAIS = 62 OR A7.DEMRAIS = 64 ) " & _
                                                       " AND ( PensaoJudicial <> 'S' OR pensaojudicial IS NULL ) " & _
                                                " AND A7.TIPMOVTO <> 6 " & _
                                                " AND A7.TIPMOVTO <> 7 " & _
                                                " AND A7.TIPMOVTO <> 9 " & _
                                                " AND A7.TIPMOVTO <> 10 " & _
                                                " AND A7.TIPMOVTO <> 17 " & _
                                                " AND A7.TIPMOVTO <> 18 " & _
                                                " AND A7.TIPMOVTO <> 19 " & _
                                                " AND A7.TIPMOVTO <> 21 " & _
                                                " AND A7.TIPMOVTO <> 23 " & _
                                                " AND A7.TIPMOVTO <> 24 " & _
                                                " AND A7.TIPOPREV = 2 " & _
                                                 "AND A7.VINCRAIS = 30 " & _
                                    " ) AS TB " & _
                                    "GROUP BY TB.ANO, " & _
                                                "TB.MES, " & _
                                                "TB.NomeEnte, " & _
                                                "TB.CodigoEnteIBGE, " & _
                                                "TB.UFEnte, " & _
                                                "TB.Cargo, " & _
                                                "TB.TipoPrevidencia, " & _
                   "TB.ComposicaoMassa, " & _
                   "TB.ComposicaoMassa2, " & _
                    "TB.CNPJ, " & _
                    "TB.NomeEntidade, " & _
                    "TB.Poder, " & _
                    "TB.Tipo, " & _
                    "TB.PopulacaoCobertaA, " & _
                    "TB.EspecificacaoTipoCargoB, " & _
                    "TB.CriterioElegibilidadeC, " & _
                   "TB.Matricula, " & _
                   "TB.CPF, " & _
                   "TB.PISPASEP, " & _
                   "TB.Sexo, " & _
                   "TB.EstadoCivil, " & _
                   "TB.DataNascimento, " & _
                   "TB.Demrais, " & _
                   "TB.DataSituacaoAtual, " & _
                   "TB.TipoVinculo, " & _
                   "TB.DataIngressoEnte, " & _
                   "TB.DataIngressoServicoPublico, " & _
                   "TB.NomeCarreira, " & _
                    "TB.NomeCargo, " & _
                    "TB.AbonoPermanencia, " & _
                     "TB.InicioAbonoPermanencia, " & _
                     "TB.PrevidenciaComplementar, " & _
                     "TB.TetoConstitucional, " & _
                     "TB.TempoContribuicaoAntRPPSEstadual, " & _
                     "TB.TempoContribuicaoAntRPPSFederal, " & _
                     "TB.NomeConjuge, " & _
                     "TB.CNPJEnteFederativoRPPS, " & _
                     "TB.DataNascimentoConjuge, " & _
                     "TB.CondicaoConjuge ",
            New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano}).ToList()

            ' EditValue is an Object, so the += 1 in the loop relies on late-bound arithmetic.
            ' Starting each call at the Integer 0 keeps that sum numeric and lets one control be
            ' reused across runs.
            progressBar.EditValue = 0
            ' Maximum is set from the row count after the query, so the bar ends exactly at its
            ' maximum after the last row. With zero rows the loop never runs and the bar stays at
            ' 0.
            progressBar.Properties.Maximum = result.Count

            ' Each row is filled in a fixed order: prior contribution days, current lotação data,
            ' date reformatting, the spouse-condition default, the three monthly amounts,
            ' SituacaoFuncional and the dependent count. Every step builds a new business object
            ' and makes a call that receives the row's Matricula. The time taken therefore grows
            ' with rows times calls. One failing call on any row stops the loop and drops every
            ' row already filled.
            For Each item As AtuarialAtivosFalecidosExonerados In result
                ' DoEvents lets the form repaint and handle input between rows, because the whole
                ' loop and its per-row lookups run on the UI thread.
                System.Windows.Forms.Application.DoEvents()

                ' Tempo de contribuição
                Dim objTempoAnterior As TempoAnterior = New TempoAnteriorBusiness().TempoAnteriorList(CInt(item.Matricula))
                ' When TempoAnteriorList returns an object, its values replace the day totals
                ' summed in SQL; the SQL sums remain only when it returns Nothing. CInt throws on
                ' a Matricula that is not a whole number, and that ends the whole report.
                If Not objTempoAnterior Is Nothing Then
                    ' TempoAnteriorList receives only the Matricula. When the query returned
                    ' several rows for one worker, for example one per CNPJEnteFederativoRPPS,
                    ' each of those rows gets these same totals, so the per-CNPJ split of the SQL
                    ' sums does not survive for that worker.
                    item.TempoContribuicaoAntRGPS = objTempoAnterior.TempoContribuicaoAntRGPS
                    ' Both fields are copied from the same object, so on any row the RGPS and
                    ' municipal RPPS totals both come from SQL or both come from
                    ' TempoAnteriorList. The SQL sums have a further rule: two TempoAnterior
                    ' periods with identical dates, CNPJ and Previdencia collapse under the inner
                    ' DISTINCT and count once.
                    item.TempoContribuicaoAntRPPSMunicipal = objTempoAnterior.TempoContribuicaoAntRPPSMunicipal
                End If

                ' Cargo is A7.CGFUNCAO as selected by the query, even on rows whose AFPAI06 match
                ' used funcaoComissao. This lookup therefore always receives the base function
                ' code together with the Matricula.
                Dim _LotacaoHistorico As LotacaoHistorico = New LotacaoHistoricoBusiness().GetLotacaoHistoricoAtual(item.Matricula, item.Cargo)

                ' When no current lotação is found, DataIngressoCarreiraAtual, DataExercicioCargo
                ' and TipoVinculo are never assigned and keep their defaults or query values.
                If Not _LotacaoHistorico Is Nothing Then
                    ' Both the current-career date and the cargo-exercise date come from the same
                    ' DataLotacao. ToShortDateString follows the machine's current culture, so the
                    ' written format, for example dd/MM/yyyy under pt-BR, depends on where the
                    ' report runs.
                    item.DataIngressoCarreiraAtual = Convert.ToDateTime(_LotacaoHistorico.DataLotacao).ToShortDateString
                    ' Convert.ToDateTime turns a null DataLotacao into DateTime.MinValue rather
                    ' than throwing, so a lotação row without a date would show the minimum date
                    ' in both fields. Text that does not parse as a date under the current culture
                    ' throws and ends the report.
                    item.DataExercicioCargo = Convert.ToDateTime(_LotacaoHistorico.DataLotacao).ToShortDateString
                    ' ExercicioAtividade 1 maps to 1, 2 or 5 to 2, 6 to 3 and 3 to 4. Any other
                    ' code, or a missing LotacaoHistorico, leaves TipoVinculo as the empty text
                    ' the query returned.
                    If _LotacaoHistorico.ExercicioAtividade = 1 Then
                        item.TipoVinculo = 1
                    ElseIf _LotacaoHistorico.ExercicioAtividade = 2 Or _LotacaoHistorico.ExercicioAtividade = 5 Then
                        ' The tested values do not overlap, so at most one branch assigns. For
                        ' example, ExercicioAtividade 5 fails the first test and lands here with
                        ' TipoVinculo 2.
                        item.TipoVinculo = 2
                    ElseIf _LotacaoHistorico.ExercicioAtividade = 6 Then
                        ' ExercicioAtividade 6 gives 3, while 3 gives 4 in the last branch. The
                        ' written codes therefore do not follow the order of the source codes.
                        item.TipoVinculo = 3
                    ElseIf _LotacaoHistorico.ExercicioAtividade = 3 Then
                        ' Code 4 has no branch, so a lotação with ExercicioAtividade 4 leaves
                        ' TipoVinculo as the query's empty text, the same as a missing lotação.
                        item.TipoVinculo = 4
                    End If
                End If

                ' In VB a Nothing string compares equal to "", so null dates are skipped as well
                ' as empty ones. Dapper hands the query's dates over as invariant text, which must
                ' parse as a date, or the report aborts.
                If item.DataNascimento <> "" Then
                    ' The query built DataNascimento with CONVERT(DATE, A9.dtnasc, 103), which
                    ' reads the stored text as day/month/year, so a dtnasc of 05/03/1980 is 5
                    ' March 1980. This step only rewrites that date in short form.
                    item.DataNascimento = Convert.ToDateTime(item.DataNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                If item.DataSituacaoAtual <> "" Then
                    ' DataSituacaoAtual is A7.DTDEMISSAO without CONVERT. The WHERE clause
                    ' requires YEAR(DTDEMISSAO) = @Ano, so this date is normally present. The
                    ' empty test matters only when sqlMes widens that condition with an
                    ' alternative.
                    item.DataSituacaoAtual = Convert.ToDateTime(item.DataSituacaoAtual, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                If item.DataIngressoEnte <> "" Then
                    ' DataIngressoEnte and DataIngressoServicoPublico are both CONVERT(DATE,
                    ' A7.DTAADMISSAO, 103), so after both conversions the two fields hold the same
                    ' text, or are both skipped.
                    item.DataIngressoEnte = Convert.ToDateTime(item.DataIngressoEnte, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                If item.DataNascimentoConjuge <> "" Then
                    ' DataNascimentoConjuge is TA.dtnasconj taken from the LEFT JOIN on TbAtuario
                    ' for the same year, month and chapa, so it is null when no such row exists
                    ' and the block is skipped. When present it gets no CONVERT with style 103, so
                    ' it must be in a form the invariant culture can read.
                    item.DataNascimentoConjuge = Convert.ToDateTime(item.DataNascimentoConjuge, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If
                ' Same conversion and same skip on Nothing or empty text as DataIngressoEnte
                ' above, written as a single-line If.
                If item.DataIngressoServicoPublico <> "" Then item.DataIngressoServicoPublico = Convert.ToDateTime(item.DataIngressoServicoPublico, Globalization.CultureInfo.InvariantCulture).ToShortDateString

                ' Only Nothing gets the default 1; an empty string is kept as it is.
                If item.CondicaoConjuge Is Nothing OrElse item.CondicaoConjuge = "" Then
                    ' The query selects the constant '' for CondicaoConjuge, and both Nothing and
                    ' "" pass this test. Every row that gets this far therefore ends with 1,
                    ' whether or not a spouse name or birth date was found.
                    item.CondicaoConjuge = 1
                End If

                ' Calcula Remuneração Mensal
                item.RemuneracaoMensal = New CalculoBusiness().RemuneracaoMensalAtuarial(item.Matricula)
                ' Only a result of exactly "-1" is rewritten as "0,00". That zero always uses a
                ' comma as decimal separator whatever the culture, and any other text passes
                ' through unchanged.
                If item.RemuneracaoMensal = "-1" Then
                    ' Each of the three amounts comes from its own new CalculoBusiness instance,
                    ' with only the Matricula passed as argument.
                    item.RemuneracaoMensal = "0,00"
                End If

                ' Calcula Base Calculo Mensal
                item.BaseCalculoMensal = New CalculoBusiness().BaseCalculoMensalAtuarial(item.Matricula)
                If item.BaseCalculoMensal = "-1" Then
                    ' A -1 from one calculation does not affect the others. A row can carry 0,00
                    ' here and a real value in RemuneracaoMensal or ContribuicaoMensal.
                    item.BaseCalculoMensal = "0,00"
                End If

                ' Calcula Contribuição Mensal
                item.ContribuicaoMensal = New CalculoBusiness().ContribuicaoMensalAtuarial(item.Matricula)
                If item.ContribuicaoMensal = "-1" Then
                    ' After these three checks none of the three amounts is left at -1.
                    item.ContribuicaoMensal = "0,00"
                End If

                ' The SQL admits only DEMRAIS 10, 11, 12, 20, 21, 60, 62 and 64, so these two
                ' tests give every row a value: 12 for the first five codes and 13 for the other
                ' three. A code added to the query filter must be added here too, or its rows keep
                ' SituacaoFuncional unset.
                If item.Demrais = "10" Or item.Demrais = "11" Or item.Demrais = "12" Or item.Demrais = "20" Or item.Demrais = "21" Then
                    ' SituacaoFuncional depends on Demrais alone. Demrais is also part of the SQL
                    ' GROUP BY, so rows of one worker with different DEMRAIS values are never
                    ' merged.
                    item.SituacaoFuncional = 12
                End If

                If item.Demrais = "60" Or item.Demrais = "62" Or item.Demrais = "64" Then
                    ' The two code sets do not overlap, so at most one of these Ifs assigns,
                    ' although both are evaluated on every row.
                    item.SituacaoFuncional = 13
                End If

                ' NumeroDependentes is the count of whatever List returns for this Matricula with
                ' 0 as second argument.
                Dim listDependentes As List(Of Dependente) = New DependenteBusiness().List(item.Matricula, 0)
                ' A Nothing result from List would throw on Count and, like any other error in the
                ' loop, end the whole report through the Catch.
                item.NumeroDependentes = listDependentes.Count

                ' Processes the messages queued while this row's calls ran, before the bar is
                ' advanced.
                System.Windows.Forms.Application.DoEvents()
                ' The bar advances only after a row is fully filled, so its value counts finished
                ' rows.
                progressBar.EditValue += 1
            Next

            ' Returns the list the query produced, holding the values the loop filled in. The
            ' query has no ORDER BY, so row order is whatever the database returns.
            Return result

        Catch ex As Exception
            ' Only the exception message is shown, from inside this business method. The progress
            ' bar is left at the number of rows finished before the failure.
            MsgBox(ex.Message)
            ' Callers must test for Nothing, which is distinct from the empty list returned when
            ' no row matches.
            Return Nothing
        End Try
    End Function

    Public Function GetAposentadosFalecidos21(ByVal progressBar As ProgressBarControl, ByVal sqlMes As String) As List(Of AtuarialAposentadosFalecidos)
        ' Unlike the active query there is no DISTINCT, no GROUP BY and no TempoAnterior or
        ' TbAtuario join, so each matching A7 row yields one output row per combination of its
        ' joined rows. Tipo is 2 only for TipoEntidade 3, and PopulacaoCobertaA is always 4.
        ' CondicaoAposentado is 1 only when TIPODEFICIENCIA is 0, so a NULL code gives 2.
        ' EspecificacaoTipoCargoB depends on TipoCargo alone, without the GeraSiope test.
        Try
            ' TbAudesp is a LEFT JOIN here, unlike the active report, so rows without it are kept
            ' and get Poder 1 and Tipo 1 from the ELSE branches. TipoBeneficio has an ELSE NULL
            ' branch, so TIPMOVTO 7 and 10 come out empty. In both reports Sexo is 2 for anything but 'F', NULL included.
            ' EstadoCivil maps both 'D' and 'I' to 5 and gives NULL for any other letter.
            ' ComposicaoMassa2 is 2 for TpPlanRP 0 or 2, 1 for 1, 3 for 3, and NULL otherwise.
            Dim result As List(Of AtuarialAposentadosFalecidos) = _
                  banco.Query(Of AtuarialAposentadosFalecidos) _
                              (
                                "SELECT " & _
                                "A7.ANO, " & _
                                "A7.MES, " & _
                                "A2.CodigoCidadeIBGE AS CodigoEnteIBGE, " & _
                                "C.Cidade AS NomeEnte," & _
                                "C.Estado AS UFEnte, " & _
                                "1 AS ComposicaoMassa, " & _
                                "CASE " & _
                                "   TAd.TpPlanRP " & _
                                "    WHEN 0 " & _
                                "        THEN 2 " & _
                                "        WHEN 1 " & _
                                "            THEN 1 " & _
                                "            WHEN 2 " & _
                                "               THEN 2 " & _
                                "               WHEN 3 " & _
                                "                 THEN 3 " & _
                                "         END AS ComposicaoMassa2, " & _
                                "A9.NOME AS NomeAposentado, " & _
                                "A2.CGC AS CNPJ, " & _
                                "A2.NOMFIRMA AS NomeEntidade, " & _
                                "CASE A.TipoEntidade " & _
                                "   WHEN 1 " & _
                                "    THEN 1 " & _
                                "    WHEN 2 " & _
                                "       THEN 2 " & _
                                "       ELSE 1 " & _
                                "    END AS Poder, " & _
                                "CASE A.TipoEntidade " & _
                                "   WHEN 3 " & _
                                "       THEN 2 " & _
                                "       ELSE 1" & _
                                "   END AS Tipo, " & _
                                "4 AS PopulacaoCobertaA, " & _
                                "CASE A6.TipoCargo " & _
                                "   WHEN 2 " & _
                                "       THEN 2" & _
                                "       ELSE 7 " & _
                                "       END AS EspecificacaoTipoCargoB, " & _
                                "CASE A7.TIPMOVTO " & _
                                "   WHEN 9 " & _
                                "       THEN 6 " & _
                                "       WHEN 17 " & _
                                "           THEN 4 " & _
                                "           WHEN 18 " & _
                                "               THEN 2 " & _
                                "               WHEN 19 " & _
                                "                   THEN 1 " & _
                                "                   WHEN 21 " & _
                                "                       THEN 3 " & _
                                "                       WHEN 23 " & _
                                "                           THEN 5 " & _
                                "                           WHEN 24 " & _
                                "                               THEN 7 " & _
                                "   ELSE NULL " & _
                                "   END AS TipoBeneficio, " & _
                                "A7.CHAPA AS Matricula, " & _
                                "A9.CPF, " & _
                                "A9.PIS AS PISPASEP, " & _
                                "CASE A9.SEXO " & _
                                "   WHEN 'F' " & _
                                "       THEN 1 " & _
                                "       ELSE 2 " & _
                                "   END AS Sexo, " & _
                                "CASE A9.ESTCIVIL " & _
                                "   WHEN 'S' " & _
                                "       THEN 1 " & _
                                "       WHEN 'C' " & _
                                "           THEN 2 " & _
                                "           WHEN 'M' " & _
                                "               THEN 6 " & _
                                "               WHEN 'V' " & _
                                "                   THEN 3 " & _
                                "                   WHEN 'D' " & _
                                "                       THEN 5 " & _
                                "                       WHEN 'E' " & _
                                "                           THEN 4 " & _
                                "                           WHEN 'I' " & _
                                "                               THEN 5 " & _
                                "                               END AS EstadoCivil, " & _
                                "CONVERT ( DATE, " & _
                                       "A9.DTNASC, " & _
                                       "103 " & _
                                       ") AS DataNascimento, " & _
                                "A7.Demrais, " & _
                                "A7.DTDEMISSAO AS DataSituacao, " & _
                                "A7.DTAADMISSAO AS DataAposentadoria, " & _
                                "A7.DTAADMISSAO AS DataIngressoServicoPublico, " & _
                                "A7.DTAADMISSAO AS DataIngressoEnte, " & _
                                "CASE A9.TIPODEFICIENCIA " & _
                                "   WHEN 0 " & _
                                "       THEN 1 " & _
                                "       ELSE 2 " & _
                                "   END AS CondicaoAposentado, " & _
                                "'' AS IdentificadorParidade, " & _
                                "2 AS PrevidenciaComplementar, " & _
                                "A1.TetoConstitucional," & _
                                " A7.DEMRAIS " & _
                            " FROM AFPAI07 A7 " & _
                            " LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP" & _
                            " AND A7.CODFIRMA = A9.CODFIRMA" & _
                            " AND A7.CHAPA = A9.CHAPA" & _
                            " LEFT JOIN TrabalhadorAdmissao TAd" & _
                                " ON TAd.CODEMP = A9.CODEMP" & _
                                " AND TAd.CODFIRMA = A9.CODFIRMA" & _
                                " AND TAd.CHAPA = A9.CHAPA" & _
                            " LEFT JOIN AFPAI02 A2 ON A7.CODEMP = A2.CODEMP" & _
                                    " AND A7.CODFIRMA = A2.CODFIRMA" & _
                                    " AND A7.ANO = A2.ANO" & _
                                    " AND A7.MES = A2.MES" & _
                            " LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP" & _
                                   " AND A7.CODFIRMA = A6.CODFIRMA" & _
                                   " AND A7.ANO = A6.ANO" & _
                                   " AND A7.MES = A6.MES" & _
                                   " AND ( ( A7.fxsal_fc_calc = 1 AND A7.funcaoComissao = A6.CODFUN )" & _
                                   " OR ( ( A7.fxsal_fc_calc = 0 OR A7.fxsal_fc_calc IS NULL )" & _
                                   " AND A7.CGFUNCAO = A6.CODFUN ) )" & _
                            " INNER JOIN AFPAI01 A1" & _
                                    " ON A1.CODEMP = A7.CODEMP" & _
                                    " AND A1.ANO = A7.ANO" & _
                                    " AND A1.MES = A7.MES" & _
                            " LEFT JOIN TbAudesp A ON A7.CODEMP = A.CodEmp AND A7.CODFIRMA = A.CodFirma" & _
                            " LEFT JOIN [FolhaAuxiliar].[dbo].CidadeIBGE C ON C.CodigoIBGECidade = A2.CodigoCidadeIBGE" & _
                            " WHERE A7.CODEMP = @Empresa" & _
                            " AND A7.CODFIRMA = @Firma" & _
                            " AND A7.ANO = @Ano" & _
                            " AND ( YEAR (A7.DTDEMISSAO) = @Ano " & _
                              sqlMes & _
                              " )" & _
                            " AND A7.ATIVID = 1" & _
                            " AND ( A7.DEMRAIS = 10 OR A7.DEMRAIS = 11 OR A7.DEMRAIS = 12 OR A7.DEMRAIS = 20 OR A7.DEMRAIS = 21 OR A7.DEMRAIS = 60 OR A7.DEMRAIS = 62 OR A7.DEMRAIS = 64 ) " & _
                          " AND ( pensaojudicial <> 'S' OR PensaoJudicial IS NULL ) " & _
                            " AND ( A7.TIPMOVTO = 7 OR A7.TIPMOVTO = 9 OR A7.TIPMOVTO = 10 OR A7.TIPMOVTO = 17 OR A7.TIPMOVTO = 18 OR A7.TIPMOVTO = 19 OR A7.TIPMOVTO = 21 OR A7.TIPMOVTO = 23 OR A7.TIPMOVTO = 24 )" & _
                            " AND A7.TIPOPREV = 2" & _
                            " AND A7.VINCRAIS = 30 ", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).ToList()

            ' The bar is reset on each call, so one control can be shared between both reports.
            progressBar.EditValue = 0
            ' Set after the query so the row count is known. The loop adds no rows and removes
            ' none, so a completed run ends with EditValue equal to this Maximum.
            progressBar.Properties.Maximum = result.Count

            ' This loop does less than the active one. It makes no TempoAnterior, lotação or
            ' dependent calls and never touches CondicaoConjuge, so those fields keep what the
            ' query or the entity defaults give them.
            For Each item As AtuarialAposentadosFalecidos In result
                ' Keeps the form responsive while each row's lookups run on the UI thread.
                System.Windows.Forms.Application.DoEvents()

                ' DataSituacao is DTDEMISSAO without the CONVERT to DATE used for DataNascimento,
                ' so any time part is dropped only here, by ToShortDateString.
                If item.DataSituacao <> "" Then
                    ' Parsing uses the invariant culture, so a DTDEMISSAO that reaches the entity
                    ' as text must be in a form that culture reads, or the whole report aborts.
                    item.DataSituacao = Convert.ToDateTime(item.DataSituacao, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                If item.DataNascimento <> "" Then
                    ' DataNascimento was already reduced to a DATE by CONVERT with style 103 in
                    ' the query, so this step only changes its written form.
                    item.DataNascimento = Convert.ToDateTime(item.DataNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                If item.DataNascimentoConjuge <> "" Then
                    ' The retiree query selects no DataNascimentoConjuge column. This property
                    ' keeps the entity's default and is converted only if that default is
                    ' non-empty date text.
                    item.DataNascimentoConjuge = Convert.ToDateTime(item.DataNascimentoConjuge, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                If item.DataAposentadoria <> "" Then
                    ' DataAposentadoria, DataIngressoServicoPublico and DataIngressoEnte all come
                    ' from A7.DTAADMISSAO, so after these conversions the three fields hold the
                    ' same date text.
                    item.DataAposentadoria = Convert.ToDateTime(item.DataAposentadoria, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                If item.DataIngressoEnte <> "" Then
                    item.DataIngressoEnte = Convert.ToDateTime(item.DataIngressoEnte, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If
                If item.DataIngressoServicoPublico <> "" Then item.DataIngressoServicoPublico = Convert.ToDateTime(item.DataIngressoServicoPublico, Globalization.CultureInfo.InvariantCulture).ToShortDateString

                ' Calcula Valor Aposentadoria / 12
                item.ValorAposentadoria = New CalculoBusiness().ValorAposentadoria(item.Matricula)
                ' Same rule as the active report: exactly "-1" becomes "0,00", and anything else
                ' is kept.
                If item.ValorAposentadoria = "-1" Then
                    ' ValorAposentadoria and ValorContribuicao each come from a new
                    ' CalculoBusiness call that receives only the Matricula.
                    item.ValorAposentadoria = "0,00"
                End If

                ' Calcula Valor Contribuição / 12
                item.ValorContribuicao = New CalculoBusiness().ValorContribuicao(item.Matricula)
                If item.ValorContribuicao = "-1" Then
                    ' After this check neither amount is left at -1.
                    item.ValorContribuicao = "0,00"
                End If

                ' Compensation and pro-rata amounts are always written as "0,00" in this report.
                item.ValorMensalCompensacao = "0,00"
                item.ValorProRataMensal = "0,00"

                ' Same DEMRAIS split as the active report, written to Situacao. A code added to
                ' the WHERE list needs a branch here as well.
                If item.Demrais = "10" Or item.Demrais = "11" Or item.Demrais = "12" Or item.Demrais = "20" Or item.Demrais = "21" Then
                    ' The query selects Demrais twice, as A7.Demrais and A7.DEMRAIS. Both carry
                    ' the same column, so the value tested here is the DEMRAIS that passed the
                    ' WHERE filter.
                    item.Situacao = 12
                End If

                If item.Demrais = "60" Or item.Demrais = "62" Or item.Demrais = "64" Then
                    item.Situacao = 13
                End If

                ' Processes the messages queued while the row's two calculations ran, before the
                ' bar moves.
                System.Windows.Forms.Application.DoEvents()
                ' Advances once per finished row, matching the Maximum set from result.Count.
                progressBar.EditValue += 1
            Next

            ' Returns the query's list with the loop's changes. There is no ORDER BY, so row order
            ' is whatever the database returns.
            Return result

        Catch ex As Exception
            ' As in the active report, only ex.Message is shown, and the bar stays at the count of
            ' rows finished before the error.
            MsgBox(ex.Message)
            ' Nothing here means the report failed; an empty list means no retiree matched.
            Return Nothing
        End Try
    End Function

End Class

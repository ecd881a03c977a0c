' Builds the yearly list of RPPS servants who left with one of a fixed set of DEMRAIS codes, for
' the actuarial export. It runs one Dapper query through the inherited banco connection, filtered
' by the company, firm and year held in [Shared]. It then enriches each row in turn with the
' current lotação, the monthly pay figures and up to four dependents, and advances a DevExpress
' progress bar as it goes. Any exception in the query or the loop is shown in a message box, and
' the method returns Nothing instead of a partial list.
Imports System.Drawing
Imports Dapper
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevExpress.XtraEditors

Partial Public Class AtuarialBusiness
    Inherits Connection 'Classe de conexão

#Region "Atuarial"

    ''' <summary>
    ''' [Shared].Empresa, Firma and Ano must be set before the call, and progressBar must be a live
    ''' control. Callers must handle a Nothing result, which means an error was already shown. An
    ''' empty query result returns an empty list and leaves the bar at 0 of 0.
    ''' </summary>
    Public Function GetAtivosFalecidos(ByVal progressBar As ProgressBarControl) As List(Of AtuarialAtivosFalecidosExonerados)
        Dim lista As List(Of AtuarialAtivosFalecidosExonerados)
        Try
            ' The inner query TB takes AFPAI07 rows of the year whose dismissal date also falls in
            ' @Ano. These rows must have ATIVID 1, TIPOPREV 2 and VINCRAIS 30, one of the listed
            ' DEMRAIS codes, and none of the excluded TIPMOVTO codes. The two INNER JOINs drop
            ' anyone without a TbAudesp row for the firm or an AFPAI01 row for the month. The
            ' outer GROUP BY sums the prior-service days per person and CNPJ. For example,
            ' TempoAnterior rows (Previdencia 1, 365 days) and (Previdencia 3, 730 days) under the
            ' same CNPJ become one row with RGPS 365 and RPPS 730. Rows with different CNPJs stay
            ' as separate rows.
            lista = banco.Query(Of AtuarialAtivosFalecidosExonerados)("SELECT TB.ANO, TB.MES, TB.ComposicaoMassa, TB.ComposicaoMassa2, TB.CNPJ," & _
                                                " TB.NomeEntidade, TB.Poder, TB.Tipo, TB.PopulacaoCobertaA," & _
                                                " TB.EspecificacaoTipoCargoB, TB.CriterioElegibilidadeC," & _
                                                " TB.Matricula, TB.CPF, TB.PISPASEP, TB.Sexo, TB.EstadoCivil," & _
                                                " TB.DataNascimento, TB.Demrais," & _
                                                " TB.DataSituacaoAtual, TB.TipoVinculo, TB.DataIngressoEnte," & _
                                                " TB.NomeCarreira, TB.Cargo, TB.TipoPrevidencia," & _
                                                " TB.NomeCargo, TB.AbonoPermanencia," & _
                                                " TB.InicioAbonoPermanencia, TB.PrevidenciaComplementar," & _
                                                " TB.TetoConstitucional," & _
                                                " SUM ( TB.TempoContribuicaoAntRGPS ) AS TempoContribuicaoAntRGPS," & _
                                                " SUM ( TB.TempoContribuicaoAntRPPS ) AS TempoContribuicaoAntRPPS," & _
                                                " TB.CNPJEnteFederativoRPPS, TB.NomeConjuge," & _
                                                " TB.DataNascimentoConjuge, TB.CondicaoConjuge" & _
                                                " FROM" & _
                                                " ( SELECT DISTINCT A7.ANO, A7.MES, A9.CHAPA, A9.NOME AS NomeSegurado," & _
                                                " A7.CGFUNCAO AS Cargo, A7.TIPOPREV AS TipoPrevidencia," & _
                                                " 1 AS ComposicaoMassa, 1 AS ComposicaoMassa2, A2.CGC AS CNPJ," & _
                                                " A2.NOMFIRMA AS NomeEntidade, CASE A.TipoEntidade WHEN 1 THEN 1" & _
                                                " WHEN 2 THEN 2 ELSE 0 END AS Poder, 1 AS Tipo, 1 AS PopulacaoCobertaA," & _
                                                " CASE WHEN A6.TipoCargo = 2 THEN 2 WHEN A7.GeraSiope = 1 THEN 2" & _
                                                " ELSE 7 END AS EspecificacaoTipoCargoB, ''" & _
                                                " AS CriterioElegibilidadeC, A7.CHAPA AS Matricula, A9.CPF," & _
                                                " A9.PIS AS PISPASEP, CASE A9.SEXO WHEN 'F' THEN 1 ELSE 2 END AS Sexo," & _
                                                " CASE A9.ESTCIVIL WHEN 'S' THEN 1 WHEN 'C' THEN 2" & _
                                                " WHEN 'M' THEN 6 WHEN 'V' THEN 3 WHEN 'D' THEN 5" & _
                                                " WHEN 'E' THEN 4 WHEN 'I' THEN 5 END AS EstadoCivil," & _
                                                " CONVERT (DATE, A9.dtnasc, 103) AS dataNascimento, A7.Demrais," & _
                                                " A7.DTDEMISSAO AS DataSituacaoAtual," & _
                                                " '' AS tipoVinculo, CONVERT (DATE, A7.dtaadmissao, 103) AS dataIngressoEnte," & _
                                                " A6.DESCRICAO AS NomeCarreira, A6.DESCRICAO AS NomeCargo," & _
                                                " T.Previdencia, CASE WHEN ( T.Previdencia = 1 OR T.Previdencia = 2" & _
                                                " OR T.Previdencia = 3 ) THEN 1 ELSE 2 END AS Previdencia2," & _
                                                " CASE WHEN T.Previdencia IS NULL THEN 0 WHEN T.Previdencia IN (1, 2)" & _
                                                " THEN DATEDIFF(dd, T.DTINI, T.DTFIM) ELSE 0 END AS TempoContribuicaoAntRGPS," & _
                                                " CASE WHEN T.Previdencia IS NULL THEN 0 WHEN T.Previdencia = 3" & _
                                                " THEN DATEDIFF(dd, T.DTINI, T.DTFIM) ELSE 0 END AS TempoContribuicaoAntRPPS," & _
                                                " T.CNPJ AS CNPJEnteFederativoRPPS, T.DTINI, T.DTFIM," & _
                                                " CASE a7.inss WHEN 4 THEN 1 ELSE 2 END AS AbonoPermanencia," & _
                                                " '' AS InicioAbonoPermanencia, 2 AS PrevidenciaComplementar," & _
                                                " A1.TetoConstitucional, TA.nomeConj AS NomeConjuge," & _
                                                " TA.dtnasconj AS DataNascimentoConjuge," & _
                                                " '' AS CondicaoConjuge" & _
                                                " FROM AFPAI07 A7" & _
                                                " LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA" & _
                                                " LEFT JOIN AFPAI02 A2 ON A7.CODEMP = A2.CODEMP AND A7.CODFIRMA = A2.CODFIRMA AND A7.ANO = A2.ANO AND A7.MES = A2.MES" & _
                                                " LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP AND A7.CODFIRMA = A6.CODFIRMA AND A7.ANO = A6.ANO AND A7.MES = A6.MES AND ((" & _
                                                " A7.fxsal_fc_calc = 1 AND A7.funcaoComissao = A6.codfun ) OR (( A7.fxsal_fc_calc = 0" & _
                                                " OR A7.fxsal_fc_calc IS NULL ) AND A7.CGFUNCAO = A6.CODFUN ))" & _
                                                " LEFT JOIN TempoAnterior T ON T.CODEMP = A7.CODEMP" & _
                                                " AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA" & _
                                                " AND T.ANO = A7.ANO AND T.MES = A7.MES" & _
                                                " LEFT JOIN TbAtuario TA ON A7.CODEMP = TA.CodEmp AND" & _
                                                " A7.CODFIRMA = TA.CodFirma" & _
                                                " AND A7.ANO = TA.Ano AND A7.MES = TA.mes" & _
                                                " AND A7.chapa = TA.chapa" & _
                                                " INNER JOIN TbAudesp A ON A7.CODEMP = A.CodEmp AND A7.CODFIRMA = A.CodFirma" & _
                                                " INNER JOIN AFPAI01 A1 ON A1.CODEMP = A7.CODEMP" & _
                                                " AND A1.ANO = A7.ANO AND A1.MES = A7.MES" & _
                                                " WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma" & _
                                                " AND A7.ANO = @Ano AND YEAR (A7.DTDEMISSAO) = @Ano" & _
                                                " AND A7.ATIVID = 1" & _
                                                " AND ( A7.DEMRAIS = 10 OR A7.DEMRAIS = 11 OR A7.DEMRAIS = 12 OR A7.DEMRAIS = 20 OR A7.DEMRAIS = 21 OR A7.DEMRAIS = 60 OR A7.DEMRAIS = 62 OR A7.DEMRAIS = 64 )" & _
                                                " AND ( PensaoJudicial <> 'S' OR pensaojudicial IS NULL )" & _
                                                " AND A7.TIPMOVTO <> 6 AND A7.TIPMOVTO <> 7 AND" & _
                                                " A7.TIPMOVTO <> 9 AND A7.TIPMOVTO <> 10 AND" & _
                                                " A7.TIPMOVTO <> 17 AND A7.TIPMOVTO <> 18 AND" & _
                                                " A7.TIPMOVTO <> 19 AND A7.TIPMOVTO <> 21 AND" & _
                                                " A7.TIPMOVTO <> 23 AND A7.TIPMOVTO <> 24" & _
                                                " AND A7.TIPOPREV = 2 AND A7.VINCRAIS = 30 ) AS TB" & _
                                                " GROUP BY TB.ANO, TB.MES, TB.NomeSegurado, TB.Cargo," & _
                                                " TB.TipoPrevidencia, TB.ComposicaoMassa, TB.ComposicaoMassa2, TB.CNPJ," & _
                                                " TB.NomeEntidade, TB.Poder," & _
                                                " TB.Tipo, TB.PopulacaoCobertaA, TB.EspecificacaoTipoCargoB," & _
                                                " TB.CriterioElegibilidadeC, TB.Matricula, TB.CPF, TB.PISPASEP," & _
                                                " TB.Sexo, TB.EstadoCivil, TB.DataNascimento, TB.Demrais," & _
                                                " TB.DataSituacaoAtual, TB.TipoVinculo, TB.DataIngressoEnte," & _
                                                " TB.NomeCarreira, TB.NomeCargo," & _
                                                " TB.AbonoPermanencia, TB.InicioAbonoPermanencia," & _
                                                " TB.PrevidenciaComplementar, TB.TetoConstitucional," & _
                                                " TB.NomeConjuge, TB.CNPJEnteFederativoRPPS," & _
                                                " TB.DataNascimentoConjuge, TB.CondicaoConjuge ",
                                             New With {.empresa = [Shared].Empresa,
                                                       .firma = [Shared].Firma,
                                                       .ano = [Shared].Ano}).ToList

            ' The bar counts one step per returned row, so its maximum is the list size and it
            ' ends full when the loop completes.
            progressBar.EditValue = 0
            progressBar.Properties.Maximum = lista.Count

            For Each dic As AtuarialAtivosFalecidosExonerados In lista
                ' DoEvents lets the form repaint and handle input between rows, because each row
                ' triggers several further database lookups.
                Application.DoEvents()

                ' A new LotacaoHistoricoBusiness is created per row. The lookup uses the row's
                ' Matricula and Cargo, the latter being A7.CGFUNCAO as selected in the query.
                Dim lota = New LotacaoHistoricoBusiness().GetLotacaoHistoricoAtual(dic.Matricula, dic.Cargo)
                ' Without a current lotação, DataIngressoCarreiraAtual and DataExercicioCargo stay
                ' unset. TipoVinculo then keeps the empty string the query selected.
                If Not lota Is Nothing Then
                    ' Both dates come from the same DataLotacao value. It is parsed with the
                    ' current culture here, unlike the invariant parsing used for the query dates
                    ' below.
                    dic.DataIngressoCarreiraAtual = Convert.ToDateTime(lota.DataLotacao).ToShortDateString
                    dic.DataExercicioCargo = Convert.ToDateTime(lota.DataLotacao).ToShortDateString

                    ' ExercicioAtividade maps 1 to 1, 2 or 5 to 2, 6 to 3 and 3 to 4. Any other
                    ' value, such as 4, falls through all branches and leaves TipoVinculo as the
                    ' query's empty string.
                    If lota.ExercicioAtividade = 1 Then
                        dic.TipoVinculo = 1
                    ElseIf lota.ExercicioAtividade = 2 Or lota.ExercicioAtividade = 5 Then
                        dic.TipoVinculo = 2
                    ElseIf lota.ExercicioAtividade = 6 Then
                        dic.TipoVinculo = 3
                    ElseIf lota.ExercicioAtividade = 3 Then
                        dic.TipoVinculo = 4
                    End If
                End If

                ' The "" check also skips Nothing. Convert.ToDateTime reads the invariant text
                ' Dapper hands the query's dates over as, and ToShortDateString writes with the
                ' current culture. A string that cannot be parsed throws and aborts the entire list.
                If dic.DataNascimento <> "" Then dic.DataNascimento = Convert.ToDateTime(dic.DataNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                ' The end date is A7.DTDEMISSAO, which the query's YEAR filter already placed
                ' inside @Ano.
                If dic.DataSituacaoAtual <> "" Then dic.DataSituacaoAtual = Convert.ToDateTime(dic.DataSituacaoAtual, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                ' The entry date is A7.dtaadmissao, converted to DATE in the query, so only the
                ' date part is formatted here.
                If dic.DataIngressoEnte <> "" Then dic.DataIngressoEnte = Convert.ToDateTime(dic.DataIngressoEnte, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                ' The spouse birth date comes from TbAtuario through a LEFT JOIN, so it is often
                ' empty and then left as is.
                If dic.DataNascimentoConjuge <> "" Then dic.DataNascimentoConjuge = Convert.ToDateTime(dic.DataNascimentoConjuge, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                ' A spouse condition that comes back empty or as Nothing defaults to 1.
                If dic.CondicaoConjuge Is Nothing OrElse dic.CondicaoConjuge = "" Then dic.CondicaoConjuge = 1

                ' Each of the three pay figures comes from its own CalculoBusiness call keyed by
                ' Matricula and returns text. The string "-1" is replaced by "0,00", written with
                ' a comma as the decimal separator. For example, a result of "-1" is stored as
                ' "0,00", and any other result is kept unchanged.
                dic.RemuneracaoMensal = New CalculoBusiness().RemuneracaoMensalAtuarial(dic.Matricula)
                If dic.RemuneracaoMensal = "-1" Then dic.RemuneracaoMensal = "0,00"

                ' The "-1" result gets the same substitution here as for the monthly pay.
                dic.BaseCalculoMensal = New CalculoBusiness().BaseCalculoMensalAtuarial(dic.Matricula)
                If dic.BaseCalculoMensal = "-1" Then dic.BaseCalculoMensal = "0,00"

                ' The "-1" result gets the same substitution here as for the other two figures.
                dic.ContribuicaoMensal = New CalculoBusiness().ContribuicaoMensalAtuarial(dic.Matricula)
                If dic.ContribuicaoMensal = "-1" Then dic.ContribuicaoMensal = "0,00"

                ' NumeroDependentes counts every dependent, but only the first four fill the D1 to
                ' D4 slots, so the count can exceed 4. A slot is free while its date is "" or
                ' Nothing, because VB string comparison treats Nothing as equal to "". A dependent
                ' with no birth date leaves its slot's date empty.
                Dim dependentes = New DependenteBusiness().List(dic.Matricula, 0)
                ' The dependents come from DependenteBusiness.List with 0 as its second argument,
                ' for this Matricula.
                dic.NumeroDependentes = dependentes.Count
                For Each depend As Dependente In dependentes
                    If dic.DataNascimentoDependenteD1 = "" Then
                        ' CStr formats the Date with the current culture. It gives only the date
                        ' when the time is midnight and adds the time otherwise. It does not pass
                        ' through the invariant parse applied to the other dates.
                        dic.DataNascimentoDependenteD1 = If(depend.DataNascimento.HasValue, CStr(depend.DataNascimento.Value), "")
                        ' Deficiente "S" gives condition 2. Any other value, including Nothing,
                        ' gives 1.
                        dic.CondicaoDependenteD1 = IIf(depend.Deficiente = "S", 2, 1)

                        ' The order of the branches matters. Types 1 and 2 give 1. Types 3 and 4
                        ' give 3 when disabled, and 4 alone gives 2 otherwise. Types 6 and 7 give
                        ' 5 when disabled, and 7 alone also gives 5 otherwise. Type 9 gives 4, and
                        ' everything else gives 6. So a non-disabled type 3 or 6 ends in Else with
                        ' 6, and a disabled type 4 gets 3 because its disabled branch is tested
                        ' first.
                        If depend.TipoDependente = 1 Or depend.TipoDependente = 2 Then
                            dic.TipoDependenciaD1 = 1
                        ElseIf (depend.TipoDependente = 3 Or depend.TipoDependente = 4) And depend.Deficiente = "S" Then
                            dic.TipoDependenciaD1 = 3
                        ElseIf depend.TipoDependente = 4 Then
                            dic.TipoDependenciaD1 = 2
                        ElseIf (depend.TipoDependente = 6 Or depend.TipoDependente = 7) And depend.Deficiente = "S" Then
                            dic.TipoDependenciaD1 = 5
                        ElseIf depend.TipoDependente = 7 Then
                            dic.TipoDependenciaD1 = 5
                        ElseIf depend.TipoDependente = 9 Then
                            dic.TipoDependenciaD1 = 4
                        Else
                            dic.TipoDependenciaD1 = 6
                        End If

                    ElseIf dic.DataNascimentoDependenteD2 = "" Then
                        ' The second slot applies the same date, condition and dependency rules as
                        ' the first. The two branches must be kept in step when the mapping
                        ' changes.
                        dic.DataNascimentoDependenteD2 = If(depend.DataNascimento.HasValue, CStr(depend.DataNascimento.Value), "")
                        dic.CondicaoDependenteD2 = IIf(depend.Deficiente = "S", 2, 1)
                        ' This is the same type mapping as D1. For example, type 9 gives 4 and an
                        ' unlisted type gives 6.
                        If depend.TipoDependente = 1 Or depend.TipoDependente = 2 Then
                            dic.TipoDependenciaD2 = 1
                        ElseIf (depend.TipoDependente = 3 Or depend.TipoDependente = 4) And depend.Deficiente = "S" Then
                            dic.TipoDependenciaD2 = 3
                        ElseIf depend.TipoDependente = 4 Then
                            dic.TipoDependenciaD2 = 2
                        ElseIf (depend.TipoDependente = 6 Or depend.TipoDependente = 7) And depend.Deficiente = "S" Then
                            dic.TipoDependenciaD2 = 5
                        ElseIf depend.TipoDependente = 7 Then
                            dic.TipoDependenciaD2 = 5
                        ElseIf depend.TipoDependente = 9 Then
                            dic.TipoDependenciaD2 = 4
                        Else
                            dic.TipoDependenciaD2 = 6
                        End If

                    ElseIf dic.DataNascimentoDependenteD3 = "" Then
                        ' The third slot repeats the D1 rules unchanged.
                        dic.DataNascimentoDependenteD3 = If(depend.DataNascimento.HasValue, CStr(depend.DataNascimento.Value), "")
                        dic.CondicaoDependenteD3 = IIf(depend.Deficiente = "S", 2, 1)
                        ' This is the same type mapping as D1. A non-disabled type 7 gives 5,
                        ' exactly like a disabled one.
                        If depend.TipoDependente = 1 Or depend.TipoDependente = 2 Then
                            dic.TipoDependenciaD3 = 1
                        ElseIf (depend.TipoDependente = 3 Or depend.TipoDependente = 4) And depend.Deficiente = "S" Then
                            dic.TipoDependenciaD3 = 3
                        ElseIf depend.TipoDependente = 4 Then
                            dic.TipoDependenciaD3 = 2
                        ElseIf (depend.TipoDependente = 6 Or depend.TipoDependente = 7) And depend.Deficiente = "S" Then
                            dic.TipoDependenciaD3 = 5
                        ElseIf depend.TipoDependente = 7 Then
                            dic.TipoDependenciaD3 = 5
                        ElseIf depend.TipoDependente = 9 Then
                            dic.TipoDependenciaD3 = 4
                        Else
                            dic.TipoDependenciaD3 = 6
                        End If

                    ElseIf dic.DataNascimentoDependenteD4 = "" Then
                        ' The fourth slot is the last one. A fifth or later dependent matches none
                        ' of the four empty checks and reaches the empty Else, so it only counts
                        ' toward NumeroDependentes.
                        dic.DataNascimentoDependenteD4 = If(depend.DataNascimento.HasValue, CStr(depend.DataNascimento.Value), "")
                        dic.CondicaoDependenteD4 = IIf(depend.Deficiente = "S", 2, 1)
                        ' This is the same type mapping as D1. A disabled type 3 gives 3.
                        If depend.TipoDependente = 1 Or depend.TipoDependente = 2 Then
                            dic.TipoDependenciaD4 = 1
                        ElseIf (depend.TipoDependente = 3 Or depend.TipoDependente = 4) And depend.Deficiente = "S" Then
                            dic.TipoDependenciaD4 = 3
                        ElseIf depend.TipoDependente = 4 Then
                            dic.TipoDependenciaD4 = 2
                        ElseIf (depend.TipoDependente = 6 Or depend.TipoDependente = 7) And depend.Deficiente = "S" Then
                            dic.TipoDependenciaD4 = 5
                        ElseIf depend.TipoDependente = 7 Then
                            dic.TipoDependenciaD4 = 5
                        ElseIf depend.TipoDependente = 9 Then
                            dic.TipoDependenciaD4 = 4
                        Else
                            dic.TipoDependenciaD4 = 6
                        End If

                    Else
                    End If

                Next
                ' Every DEMRAIS code the query admits belongs to one of these two groups. So each
                ' returned row gets SituacaoFuncional 12 for codes 10, 11, 12, 20 and 21, or 13
                ' for codes 60, 62 and 64.
                If dic.Demrais = "10" Or dic.Demrais = "11" Or dic.Demrais = "12" Or
                    dic.Demrais = "20" Or dic.Demrais = "21" Then
                    dic.SituacaoFuncional = 12
                End If
                If dic.Demrais = "60" Or dic.Demrais = "62" Or dic.Demrais = "64" Then
                    dic.SituacaoFuncional = 13
                End If
                ' A second DoEvents lets the bar's new value paint before the next row's lookups
                ' start.
                Application.DoEvents()
                progressBar.EditValue += 1
            Next
            ' The rows are the same objects the query produced, now with the lotação, pay,
            ' dependent and situation fields filled in.
            Return lista
        Catch ex As Exception
            ' Only the exception message is shown. The rows already enriched are discarded, and
            ' the caller receives Nothing.
            MsgBox(ex.Message)
            Return Nothing
        End Try


    End Function

#End Region

End Class

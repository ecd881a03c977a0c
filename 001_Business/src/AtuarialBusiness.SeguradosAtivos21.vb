' Builds the actuarial census list of active insured servants from one SQL query, then enriches
' each returned row in turn. The query is filtered by the shared company, firm and year plus a
' month clause supplied by the caller. For each servant, lookups in other business classes supply
' prior contribution time, current posting, pay figures, up to three earlier RPPS periods, a
' dependant count and a status code from SituacaoFuncional. Dates are reformatted as short-date
' text along the way. A progress bar tracks the loop, and any exception shows a message box and
' returns Nothing.
Imports Dapper
Imports DevExpress.XtraEditors
Imports Model

Partial Public Class AtuarialBusiness
    Inherits Connection

    ''' <summary>
    ''' Maps the reason code of the servant's current leave to the census status code. With no
    ''' current leave, or a reason code not listed, the servant counts as active (1). Any
    ''' exception during the lookup returns -1.
    ''' </summary>
    Public Function SituacaoFuncional(funcionario As String) As Integer
        Try
            Dim ultimoAfastamento As Model.Afastamento = New AfastamentoBusiness().GetAfastamentoAtual(funcionario)

            If ultimoAfastamento Is Nothing Then
                Return 1 'Ativo
            End If

            ' The reason code is compared as text, so it matches the listed strings whatever its
            ' numeric type. The Case lists share no code, so each code reaches exactly one branch.
            Select Case ultimoAfastamento.CodigoMotivo.ToString
                Case "10", "20", "30", "40", "101", "139"
                    Return 2 'Aposentado por Invalidez
                Case "13", "50", "140"
                    Return 1 'Ativo
                Case "60"
                    Return 6 'Licença Saúde
                Case "70"
                    Return 3 'Pensionista
                Case "80", "90", "134", "135", "136", "137", "138"
                    Return 0 'Exonerado
                Case "12", "133", "22", "23"
                    Return 9 'Recadastrar
                Case Else
                    Return 1 'Ativo
            End Select
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' SqlMes is concatenated verbatim between the year filter and the remaining AND conditions, so
    ''' it must be empty text or a fragment that fits there, such as one starting with AND. Empresa,
    ''' Firma and Ano come from Shared and go in as Dapper parameters.
    ''' </summary>
    Public Function GetSeguradosAtivos21(progressBar As ProgressBarControl, ByVal SqlMes As String) As List(Of AtuarialAtivos)
        Try
            ' The inner DISTINCT select yields one row per servant and joined TempoAnterior
            ' record. The outer GROUP BY then sums the day counts: Previdencia 1 or 2 adds to the
            ' RGPS total, 3 adds to the municipal RPPS total, and other kinds add 0. For example,
            ' periods of 365 days (kind 1) and 200 days (kind 3) give 365 and 200. Because
            ' CNPJEnteFederativoRPPS1 is also grouped, periods with different CNPJs stay in
            ' separate rows.
            Dim seguradosAtivos As List(Of AtuarialAtivos) = banco.Query(Of AtuarialAtivos)("SELECT TB.ANO, TB.MES, TB.NomeEnte, TB.CodigoEnteIBGE, TB.UFEnte, TB.ComposicaoMassa, TB.ComposicaoMassa2, TB.CNPJ, TB.NomeEntidade, TB.Poder, TB.Tipo, TB.PopulacaoCobertaA, TB.EspecificacaoTipoCargoB, TB.CriterioElegibilidadeC, TB.Matricula, TB.CPF, TB.PISPASEP, TB.Sexo, TB.EstadoCivil, TB.DataNascimento, TB.SituacaoFuncional, TB.TipoVinculo, TB.DataIngressoServicoPublico, TB.DataIngressoEnte, TB.DataIngressoCarreiraAtual, TB.NomeCarreira, TB.Cargo, TB.TipoPrevidencia, TB.NomeCargo, TB.AbonoPermanencia, TB.InicioAbonoPermanencia, TB.PrevidenciaComplementar, TB.TetoConstitucional, SUM ( TB.TempoContribuicaoAntRGPS ) AS TempoContribuicaoAntRGPS, SUM ( TB.TempoContribuicaoAntRPPSMunicipal ) AS TempoContribuicaoAntRPPSMunicipal, TB.TempoContribuicaoAntRPPSEstadual, TB.TempoContribuicaoAntRPPSFederal, TB.CNPJEnteFederativoRPPS1, TB.NomeConjuge, TB.DataNascimentoConjuge, TB.CondicaoConjuge, TB.DataProvavelAposentadoria FROM ( SELECT DISTINCT A7.ANO, A7.MES, A9.CHAPA, A9.NOME, A2.CodigoCidadeIBGE AS CodigoEnteIBGE, C.Cidade AS NomeEnte, C.Estado AS UFEnte, A7.CGFUNCAO AS Cargo, A7.TIPOPREV AS TipoPrevidencia, 1 AS ComposicaoMassa, CASE TAd.TpPlanRP WHEN 0 THEN 2 WHEN 1 THEN 1 WHEN 2 THEN 2 WHEN 3 THEN 3 END AS ComposicaoMassa2, A2.CGC AS CNPJ, A2.NOMFIRMA AS NomeEntidade, CASE A.TipoEntidade WHEN 1 THEN 1 WHEN 2 THEN 2 ELSE 0 END AS Poder, 1 AS Tipo, 1 AS PopulacaoCobertaA, CASE WHEN A6.TipoCargo = 2 THEN 2 WHEN A7.GeraSiope = 1 THEN 2 ELSE 7 END AS EspecificacaoTipoCargoB, CASE A6.TipoCargo WHEN 1 THEN 5 WHEN 2 THEN 3 WHEN 3 THEN 8 ELSE 1 END AS CriterioElegibilidadeC, A7.CHAPA AS Matricula, A9.CPF, A9.PIS AS PISPASEP, CASE A9.SEXO WHEN 'F' THEN 1 ELSE 2 END AS Sexo, CASE A9.ESTCIVIL WHEN 'S' THEN 1 WHEN 'C' THEN 2 WHEN 'M' THEN 6 WHEN 'V' THEN 3 WHEN 'D' THEN 5 WHEN 'E' THEN 4 WHEN 'I' THEN 5 END AS EstadoCivil, CONVERT (DATE, A9.dtnasc, 103) AS dataNascimento, 1 AS situacaoFuncional, '' AS tipoVinculo, CONVERT (DATE, A7.DTAADMISSAO, 103) AS DataIngressoServicoPublico, CONVERT (DATE, A7.DTAADMISSAO, 103) AS dataIngressoEnte, CONVERT (DATE, A7.DTAADMISSAO, 103) AS DataIngressoCarreiraAtual, A6.DESCRICAO AS NomeCarreira, A6.DESCRICAO AS NomeCargo, T.Previdencia, CASE WHEN ( T.Previdencia = 1 OR T.Previdencia = 2 OR T.Previdencia = 3 ) THEN 1 ELSE 2 END AS Previdencia2, CASE WHEN T.Previdencia IS NULL THEN 0 WHEN T.Previdencia IN (1, 2) THEN DATEDIFF(dd, T.DTINI, T.DTFIM) ELSE 0 END AS TempoContribuicaoAntRGPS, CASE WHEN T.Previdencia IS NULL THEN 0 WHEN T.Previdencia = 3 THEN DATEDIFF(dd, T.DTINI, T.DTFIM) ELSE 0 END AS TempoContribuicaoAntRPPSMunicipal, '' AS TempoContribuicaoAntRPPSEstadual, '' AS TempoContribuicaoAntRPPSFederal, T.CNPJ AS CNPJEnteFederativoRPPS1, T.DTINI, T.DTFIM, CASE a7.inss WHEN 4 THEN 1 ELSE 2 END AS AbonoPermanencia, '' AS InicioAbonoPermanencia, 2 AS PrevidenciaComplementar, A1.TetoConstitucional, TA.nomeConj AS NomeConjuge, TA.dtnasconj AS DataNascimentoConjuge, '' AS CondicaoConjuge, '' AS DataProvavelAposentadoria FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA LEFT JOIN TrabalhadorAdmissao TAd ON TAd.CODEMP = A9.CODEMP AND TAd.CODFIRMA = A9.CODFIRMA AND TAd.CHAPA = A9.CHAPA LEFT JOIN AFPAI02 A2 ON A7.CODEMP = A2.CODEMP AND A7.CODFIRMA = A2.CODFIRMA AND A7.ANO = A2.ANO AND A7.MES = A2.MES LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP AND A7.CODFIRMA = A6.CODFIRMA AND A7.ANO = A6.ANO AND A7.MES = A6.MES AND (( A7.fxsal_fc_calc = 1 AND A7.funcaoComissao = A6.codfun ) OR (( A7.fxsal_fc_calc = 0 OR A7.fxsal_fc_calc IS NULL ) AND A7.CGFUNCAO = A6.CODFUN )) LEFT JOIN TempoAnterior T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA AND T.ANO = A7.ANO AND T.MES = A7.MES LEFT JOIN TbAtuario TA ON A7.CODEMP = TA.CodEmp AND A7.CODFIRMA = TA.CodFirma AND A7.ANO = TA.Ano AND A7.MES = TA.mes AND A7.chapa = TA.chapa INNER JOIN TbAudesp A ON A7.CODEMP = A.CodEmp AND A7.CODFIRMA = A.CodFirma INNER JOIN AFPAI01 A1 ON A1.CODEMP = A7.CODEMP AND A1.ANO = A7.ANO AND A1.MES = A7.MES LEFT JOIN [FolhaAuxiliar].[dbo].CidadeIBGE C ON C.CodigoIBGECidade = A2.CodigoCidadeIBGE WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano " & SqlMes & " AND A7.ATIVID <> 1 AND ( PensaoJudicial <> 'S' OR pensaojudicial IS NULL ) AND A7.TIPMOVTO <> 6 AND A7.TIPMOVTO <> 7 AND A7.TIPMOVTO <> 9 AND A7.TIPMOVTO <> 10 AND A7.TIPMOVTO <> 17 AND A7.TIPMOVTO <> 18 AND A7.TIPMOVTO <> 19 AND A7.TIPMOVTO <> 21 AND A7.TIPMOVTO <> 23 AND A7.TIPMOVTO <> 24 AND A7.TIPOPREV = 2 AND A7.VINCRAIS = 30 ) AS TB GROUP BY TB.ANO, TB.MES, TB.NomeEnte, TB.CodigoEnteIBGE, TB.UFEnte, TB.Cargo, TB.TipoPrevidencia, TB.ComposicaoMassa, TB.ComposicaoMassa2, TB.CNPJ, TB.NomeEntidade, TB.Poder, TB.Tipo, TB.PopulacaoCobertaA, TB.EspecificacaoTipoCargoB, TB.CriterioElegibilidadeC, TB.Matricula, TB.CPF, TB.PISPASEP, TB.Sexo, TB.EstadoCivil, TB.DataNascimento, TB.SituacaoFuncional, TB.TipoVinculo, TB.DataIngressoServicoPublico, TB.DataIngressoEnte, TB.DataIngressoCarreiraAtual, TB.NomeCarreira, TB.NomeCargo, TB.AbonoPermanencia, TB.InicioAbonoPermanencia, TB.PrevidenciaComplementar, TB.TetoConstitucional, TB.TempoContribuicaoAntRPPSEstadual, TB.TempoContribuicaoAntRPPSFederal, TB.NomeConjuge, TB.CNPJEnteFederativoRPPS1, TB.DataNascimentoConjuge, TB.CondicaoConjuge, TB.DataProvavelAposentadoria ",
                               New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano}).ToList

            ' Maximum is set to the row count so the single increment per servant ends exactly at
            ' full; an empty result gives a maximum of 0 and skips the loop.
            progressBar.EditValue = 0
            progressBar.Properties.Maximum = seguradosAtivos.Count

            For Each servidor As AtuarialAtivos In seguradosAtivos
                ' DoEvents lets the form repaint and take input during the long loop; it runs at
                ' the start and end of each servant.
                Application.DoEvents()

                ' When TempoAnteriorList returns a value, its totals replace the sums computed by
                ' the query; otherwise the query's sums are kept.
                Dim tempoAnteriorRGPSRPPS = New TempoAnteriorBusiness().TempoAnteriorList(servidor.Matricula)

                If tempoAnteriorRGPSRPPS IsNot Nothing Then
                    servidor.TempoContribuicaoAntRGPS = tempoAnteriorRGPSRPPS.TempoContribuicaoAntRGPS
                    servidor.TempoContribuicaoAntRPPSMunicipal = tempoAnteriorRGPSRPPS.TempoContribuicaoAntRPPSMunicipal
                End If

                ' The query's date text is parsed with the invariant culture and rewritten as a
                ' short date. A current posting found below overwrites this value.
                If servidor.DataIngressoCarreiraAtual <> "" Then servidor.DataIngressoCarreiraAtual = Convert.ToDateTime(servidor.DataIngressoCarreiraAtual, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                ' The posting is looked up by registration and the cargo code from the query; its
                ' date fills both the career entry and DataExercicioCargo.
                Dim lotacaoAtual = New LotacaoHistoricoBusiness().GetLotacaoHistoricoAtual(servidor.Matricula, servidor.Cargo)

                If lotacaoAtual IsNot Nothing Then
                    servidor.DataIngressoCarreiraAtual = Convert.ToDateTime(lotacaoAtual.DataLotacao).ToShortDateString
                    servidor.DataExercicioCargo = Convert.ToDateTime(lotacaoAtual.DataLotacao).ToShortDateString

                    ' ExercicioAtividade maps 1 to 1, 2 or 5 to 2, 6 to 3 and 3 to 4. Any other
                    ' value leaves TipoVinculo as the empty text selected by the query.
                    If lotacaoAtual.ExercicioAtividade = 1 Then
                        servidor.TipoVinculo = 1  'Efetivo
                    ElseIf lotacaoAtual.ExercicioAtividade = 2 Or lotacaoAtual.ExercicioAtividade = 5 Then
                        servidor.TipoVinculo = 2  'cargo em comissao 1-Efetivo 2-Cargo em comissão 3-Temporário 4-Sem vínculo
                    ElseIf lotacaoAtual.ExercicioAtividade = 6 Then
                        servidor.TipoVinculo = 3
                    ElseIf lotacaoAtual.ExercicioAtividade = 3 Then
                        servidor.TipoVinculo = 4
                    End If
                End If

                ' Empty or null dates are skipped so Convert.ToDateTime is never called on
                ' them. Dapper hands the query's dates over as invariant text.
                If servidor.DataNascimento <> "" Then servidor.DataNascimento = Convert.ToDateTime(servidor.DataNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                If servidor.DataIngressoEnte <> "" Then servidor.DataIngressoEnte = Convert.ToDateTime(servidor.DataIngressoEnte, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                If servidor.DataIngressoServicoPublico <> "" Then servidor.DataIngressoServicoPublico = Convert.ToDateTime(servidor.DataIngressoServicoPublico, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                If servidor.DataNascimentoConjuge <> "" Then servidor.DataNascimentoConjuge = Convert.ToDateTime(servidor.DataNascimentoConjuge, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                ' The query always selects empty text for CondicaoConjuge, so this default of 1
                ' applies unless the value was set elsewhere.
                If servidor.CondicaoConjuge Is Nothing OrElse servidor.CondicaoConjuge = "" Then servidor.CondicaoConjuge = 1

                ' Each CalculoBusiness call returns text. A result of "-1" is replaced by "0,00",
                ' written with a comma decimal separator like the other amounts.
                servidor.RemuneracaoMensal = New CalculoBusiness().RemuneracaoMensalAtuarial(servidor.Matricula)
                If servidor.RemuneracaoMensal = "-1" Then servidor.RemuneracaoMensal = "0,00"

                servidor.BaseCalculoMensal = New CalculoBusiness().BaseCalculoMensalAtuarial(servidor.Matricula)
                If servidor.BaseCalculoMensal = "-1" Then servidor.BaseCalculoMensal = "0,00"

                servidor.ContribuicaoMensal = New CalculoBusiness().ContribuicaoMensalAtuarial(servidor.Matricula)
                If servidor.ContribuicaoMensal = "-1" Then servidor.ContribuicaoMensal = "0,00"

                Dim temposAnteriores = New TempoAnteriorBusiness().TempoAnteriorAtuarial(servidor.Matricula)

                ' Each prior period fills the first RPPS slot still empty with its day count from
                ' DateDiff and its CNPJ. A period from 2010-01-01 to 2011-01-01 puts 365 in slot
                ' 1. The fourth and later periods are ignored, and slot 1's CNPJ replaces the one
                ' from the query. VB treats a Nothing string as equal to "", so unset slots count
                ' as empty.
                For Each tempo As TempoAnterior In temposAnteriores
                    If servidor.TempoContribuicaoAntRPPS1 = "" Then
                        servidor.TempoContribuicaoAntRPPS1 = DateDiff("d", tempo.Inicio, tempo.Fim)
                        servidor.CNPJEnteFederativoRPPS1 = tempo.CNPJ
                    ElseIf servidor.TempoContribuicaoAntRPPS2 = "" Then
                        servidor.TempoContribuicaoAntRPPS2 = DateDiff("d", tempo.Inicio, tempo.Fim)
                        servidor.CNPJEnteFederativoRPPS2 = tempo.CNPJ
                    ElseIf servidor.TempoContribuicaoAntRPPS3 = "" Then
                        servidor.TempoContribuicaoAntRPPS3 = DateDiff("d", tempo.Inicio, tempo.Fim)
                        servidor.CNPJEnteFederativoRPPS3 = tempo.CNPJ
                    End If

1:
                Next

                Dim dependentes As List(Of Dependente) = New DependenteBusiness().List(servidor.Matricula, 0)
                ' Only the count of the returned list is kept on the row.
                servidor.NumeroDependentes = dependentes.Count

                ' A failed lookup inside SituacaoFuncional yields -1, which is stored as is.
                servidor.SituacaoFuncional = SituacaoFuncional(servidor.Matricula)

                If servidor.SituacaoFuncional Is Nothing Then servidor.SituacaoFuncional = 1

                Application.DoEvents()

                ' The bar advances once per servant, after all lookups for that row finish.
                progressBar.EditValue += 1
            Next

            ' The result is returned through the function name. On any exception, the message is
            ' shown, rows enriched so far are discarded and Nothing is returned, so callers must
            ' check for Nothing.
            GetSeguradosAtivos21 = seguradosAtivos
        Catch e As Exception
            MsgBox(e.Message)
            GetSeguradosAtivos21 = Nothing
        End Try
    End Function

End Class

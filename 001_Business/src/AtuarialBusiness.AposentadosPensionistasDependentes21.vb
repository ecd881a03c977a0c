' Builds the retiree, pensioner and dependent lists for layout 2.1 of an actuarial export. Each
' list comes from one SQL Server query run through Dapper on the banco connection, filtered by the
' company, firm and year held in Shared. The retiree and pensioner methods then walk every row in
' month order. For each row they reformat dates, fill values from CalculoBusiness, prior-service,
' dependent and employee lookups, and advance the caller's progress bar, while
' Application.DoEvents keeps the form responsive. The dependent method returns its rows exactly as
' the query gives them. Each method shows any exception in a message box and returns Nothing, so
' callers must test for Nothing before using the list.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Dapper

Partial Public Class AtuarialBusiness
    Inherits Connection

#Region "Layout 2.1"

    ''' <summary>
    ''' Returns one enriched record per retiree movement row of the selected year, ordered by month.
    ''' sqlMes is appended verbatim right after the year condition and before " AND ATIVID", so it
    ''' must be empty or a whole condition that begins with AND, such as a month restriction. The
    ''' progress bar is reset and then advanced once per row, so its final value equals the row
    ''' count.
    ''' </summary>
    Public Function GetAposentados21(progressBar As DevExpress.XtraEditors.ProgressBarControl, sqlMes As String) As List(Of AtuarialAposentados)
        Dim flag As Integer
        ' The A6 row is matched on funcaoComissao when fxsal_fc_calc is 1, and on CGFUNCAO when it
        ' is 0 or NULL. With no match, TipoCargo is NULL and EspecificacaoTipoCargoB falls to 7.
        ' DTAADMISSAO feeds the retirement date and both ingress dates, so all three carry the
        ' same value. DTNASC is converted with style 103, so it is read as dd/mm/yyyy text.
        Try

            Dim list As List(Of AtuarialAposentados) = banco.Query(Of AtuarialAposentados)(
                "SELECT " &
                "" &
                "A7.ANO, " &
                "A7.MES, " &
                "A2.CodigoCidadeIBGE AS CodigoEnteIBGE, " &
                "C.Cidade AS NomeEnte, " &
                "C.Estado AS UFEnte, " &
                "1 AS ComposicaoMassa, " &
                "CASE " &
                    "TAd.TpPlanRP " &
                "WHEN " &
                    "0 " &
                "THEN " &
                    "2 " &
                "WHEN " &
                    "1 " &
                "THEN " &
                    "1 " &
                "WHEN " &
                    "2 " &
                "THEN " &
                    "2 " &
                "WHEN " &
                    "3 " &
                "THEN " &
                    "3 " &
                "END AS ComposicaoMassa2, " &
                "A9.NOME AS NomeAposentado, " &
                "A2.CGC AS CNPJ, " &
                "A2.NOMFIRMA AS NomeEntidade, " &
                "CASE " &
                    "A.TipoEntidade " &
                "WHEN " &
                    "1 " &
                "THEN " &
                    "1 " &
                "WHEN " &
                    "2 " &
                "THEN " &
                    "2 " &
                "ELSE " &
                    "1 " &
                "END AS Poder, " &
                "CASE " &
                    "A.TipoEntidade " &
                "WHEN " &
                    "3 " &
                "THEN " &
                    "2 " &
                "ELSE " &
                    "1 " &
                "END AS Tipo, " &
                "4 AS PopulacaoCobertaA, " &
                "CASE " &
                    "A6.TipoCargo " &
                "WHEN " &
                    "2 " &
                "THEN " &
                    "2 " &
                "ELSE " &
                    "7 " &
                "END AS EspecificacaoTipoCargoB, " &
                "CASE " &
                    "A7.TIPMOVTO " &
                "WHEN " &
                    "9 " &
                "THEN " &
                    "6 " &
                "WHEN " &
                    "17 " &
                "THEN " &
                    "4 " &
                "WHEN " &
                    "18 " &
                "THEN " &
                    "2 " &
                "WHEN " &
                    "19 " &
                "THEN " &
                    "1 " &
                "WHEN " &
                    "21 " &
                "THEN " &
                    "3 " &
                "WHEN " &
                    "23 " &
                "THEN " &
                    "5 " &
                "WHEN " &
                    "24 " &
                "THEN " &
                    "7 " &
                "ELSE " &
                    "NULL " &
                "END AS TipoBeneficio, " &
                "A7.CHAPA AS Matricula, " &
                "A9.CPF, " &
                "A9.PIS AS PISPASEP, " &
                "CASE " &
                    "A9.SEXO " &
                "WHEN " &
                    "'F' " &
                "THEN " &
                    "1 " &
                "ELSE " &
                    "2 " &
                "END AS Sexo, " &
                "CASE " &
                    "A9.ESTCIVIL " &
                "WHEN " &
                    "'S' " &
                "THEN " &
                    "1 " &
                "WHEN " &
                    "'C' " &
                "THEN " &
                    "2 " &
                "WHEN " &
                    "'M' " &
                "THEN " &
                    "6 " &
                "WHEN " &
                    "'V' " &
                "THEN " &
                    "3 " &
                "WHEN " &
                    "'D' " &
                "THEN " &
                    "5 " &
                "WHEN " &
                    "'E' " &
                "THEN " &
                    "4 " &
                "WHEN " &
                    "'I' " &
                "THEN " &
                    "5 " &
                "END AS EstadoCivil, " &
                "CONVERT(DATE, A9.DTNASC, 103) AS DataNascimento, " &
                "A7.DTAADMISSAO AS DataAposentadoria, " &
                "A7.DTAADMISSAO AS DataIngressoServicoPublico, " &
                "A7.DTAADMISSAO AS DataIngressoEnte, " &
                "CASE " &
                    "A9.TIPODEFICIENCIA " &
                "WHEN " &
                    "0 " &
                "THEN " &
                    "1 " &
                "ELSE " &
                    "2 " &
                "END AS CondicaoAposentado, " &
                "'' AS IdentificadorParidade, " &
                "2 AS PrevidenciaComplementar, " &
                "A1.TetoConstitucional " &
                "FROM AFPAI07 A7 " &
                "LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP " &
                    "AND A7.CODFIRMA = A9.CODFIRMA " &
                    "AND A7.CHAPA = A9.CHAPA " &
                "LEFT JOIN TrabalhadorAdmissao TAd ON TAd.CODEMP = A9.CODEMP " &
                    "AND TAd.CODFIRMA = A9.CODFIRMA " &
                    "AND TAd.CHAPA = A9.CHAPA " &
                "LEFT JOIN AFPAI02 A2 ON A7.CODEMP = A2.CODEMP " &
                    "AND A7.CODFIRMA = A2.CODFIRMA " &
                    "AND A7.ANO = A2.ANO " &
                    "AND A7.MES = A2.MES " &
                "LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP " &
                    "AND A7.CODFIRMA = A6.CODFIRMA " &
                    "AND A7.ANO = A6.ANO " &
                    "AND A7.MES = A6.MES " &
                    "AND ((A7.fxsal_fc_calc = 1 AND A7.funcaoComissao = A6.CODFUN) OR ((A7.fxsal_fc_calc = 0 OR A7.fxsal_fc_calc is NUll) AND A7.CGFUNCAO = A6.CODFUN)) " &
                "INNER JOIN AFPAI01 A1 ON A1.CODEMP = A7.CODEMP " &
                    "AND A1.ANO = A7.ANO " &
                    "AND A1.MES = A7.MES " &
                "LEFT JOIN TbAudesp A ON A7.CODEMP = A.CodEmp " &
                            "AND A7.CODFIRMA = A.CodFirma " &
                "LEFT JOIN [FolhaAuxiliar].[dbo].CidadeIBGE C ON C.CodigoIBGECidade = A2.CodigoCidadeIBGE " &
                "WHERE A7.CODEMP = @Empresa " &
                "AND A7.CODFIRMA = @Firma " &
                "AND A7.ANO = @Ano " & sqlMes &
                " AND ATIVID <> 1 " &
                "AND(pensaojudicial <> 'S' " &
                        "OR PensaoJudicial Is NULL) " &
                "AND(A7.TIPMOVTO = 7 " &
                        "OR A7.TIPMOVTO = 9 " &
                        "OR A7.TIPMOVTO = 10 " &
                        "OR A7.TIPMOVTO = 17 " &
                        "OR A7.TIPMOVTO = 18 " &
                        "OR A7.TIPMOVTO = 19 " &
                        "OR A7.TIPMOVTO = 21 " &
                        "OR A7.TIPMOVTO = 23 " &
                        "OR A7.TIPMOVTO = 24) " &
                "AND A7.TIPOPREV = 2 " &
                "AND A7.VINCRAIS = 30 " &
                "ORDER BY A7.MES", New With {.empresa = [Shared].Empresa,
                    .firma = [Shared].Firma,
                    .ano = [Shared].Ano}).ToList()

            ' The bar's range is set from the row count before the loop, so an empty result leaves
            ' Maximum at 0 and the loop body never runs.
            progressBar.EditValue = 0
            progressBar.Properties.Maximum = list.Count


            For Each i As AtuarialAposentados In list

                ' DoEvents runs at the start and end of each row, so the form repaints and handles
                ' input during the slow per-row lookups.
                Application.DoEvents()

                If i.Matricula = 5178 Then
                    flag = 1
                End If

                ' Prior contribution times from TempoAnteriorList fill slots 1 and 2 first. The
                ' TempoAnteriorAtuarial loop further down fills only the slots that are still
                ' empty.
                Dim t As TempoAnterior = New TempoAnteriorBusiness().TempoAnteriorList(CInt(i.Matricula))
                If Not t Is Nothing Then
                    i.TempoContribuicaoAntRPPS1 = t.TempoContribuicaoAntRGPS
                    i.TempoContribuicaoAntRPPS2 = t.TempoContribuicaoAntRPPSMunicipal
                End If

                ' In VB a Nothing string compares equal to "", so both null and empty dates skip
                ' the conversion. Dapper hands the query's dates over as invariant text; the
                ' output uses the current culture. Under pt-BR, for example, 15 March 1960 becomes
                ' "15/03/1960".
                If i.DataNascimento <> "" Then
                    i.DataNascimento = Convert.ToDateTime(i.DataNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If
                If i.DataNascimentoConjuge <> "" Then
                    i.DataNascimentoConjuge = Convert.ToDateTime(i.DataNascimentoConjuge, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If
                If i.DataAposentadoria <> "" Then
                    i.DataAposentadoria = Convert.ToDateTime(i.DataAposentadoria, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If
                If i.DataIngressoEnte <> "" Then
                    i.DataIngressoEnte = Convert.ToDateTime(i.DataIngressoEnte, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If
                If i.DataIngressoServicoPublico <> "" Then i.DataIngressoServicoPublico = Convert.ToDateTime(i.DataIngressoServicoPublico, Globalization.CultureInfo.InvariantCulture).ToShortDateString


                ' CalculoBusiness returns the text "-1" when it has no value. That marker is
                ' replaced by zero written with a comma decimal separator, the format the other
                ' money fields use.
                i.ValorAposentadoria = New CalculoBusiness().ValorAposentadoria(i.Matricula)
                If i.ValorAposentadoria = "-1" Then
                    i.ValorAposentadoria = "0,00"
                End If

                ' Same "-1" to "0,00" substitution as for the retirement value.
                i.ValorContribuicao = New CalculoBusiness().ValorContribuicao(i.Matricula)
                If i.ValorContribuicao = "-1" Then
                    i.ValorContribuicao = "0,00"
                End If


                ' Monthly compensation is always exported as zero; no lookup feeds it.
                i.ValorMensalCompensacao = "0,00"

                ' A spouse condition the query left empty defaults to 1.
                If i.CondicaoConjuge Is Nothing Then
                    i.CondicaoConjuge = 1
                End If

                Dim t2 As List(Of TempoAnterior) = New TempoAnteriorBusiness().TempoAnteriorAtuarial(CInt(i.Matricula))

                For Each tempo As TempoAnterior In t2

                    ' Each prior-service record goes into the first of the three RPPS slots whose
                    ' time is still empty, as a day count from Inicio to Fim, together with its
                    ' CNPJ. Because Nothing equals "" in VB, unset slots count as empty. Example:
                    ' slot 1 is already set by TempoAnteriorList and two records exist, the first
                    ' running 01/01/2000 to 31/12/2000. That record lands in slot 2 as 365 days,
                    ' and the second lands in slot 3. Once all three slots hold values, further
                    ' records are dropped.
                    If i.TempoContribuicaoAntRPPS1 = "" Then
                        i.TempoContribuicaoAntRPPS1 = DateDiff("d", tempo.Inicio, tempo.Fim)
                        i.CNPJEnteFederativoRPPS1 = tempo.CNPJ
                    ElseIf i.TempoContribuicaoAntRPPS2 = "" Then
                        i.TempoContribuicaoAntRPPS2 = DateDiff("d", tempo.Inicio, tempo.Fim)
                        i.CNPJEnteFederativoRPPS2 = tempo.CNPJ
                    ElseIf i.TempoContribuicaoAntRPPS3 = "" Then
                        i.TempoContribuicaoAntRPPS3 = DateDiff("d", tempo.Inicio, tempo.Fim)
                        i.CNPJEnteFederativoRPPS3 = tempo.CNPJ
                    End If

                    flag = 1
                Next

                ' NumeroDependentes is the count of whatever DependenteBusiness.List returns for
                ' this registration with 0 as its second argument; an empty list gives 0.
                Dim dep As List(Of Dependente) = New DependenteBusiness().List(i.Matricula, 0)
                i.NumeroDependentes = dep.Count

                Application.DoEvents()

                ' EditValue is an Object, so += 1 relies on VB late binding to add to the numeric
                ' 0 set before the loop.
                progressBar.EditValue += 1

            Next

            ' The objects Dapper created are changed in place and returned in the query's month
            ' order.
            Return list
        Catch ex As Exception
            ' The message box blocks until dismissed; any rows already enriched are discarded and
            ' Nothing is returned.
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Loads the pensioner records, which are movement types 6 and 10. Unlike the retiree query,
    ''' there is no VINCRAIS filter. sqlMes is inserted the same way as for retirees. Any exception
    ''' is shown and returns Nothing.
    ''' </summary>
    Public Function GetPensionistas21(progressBar As DevExpress.XtraEditors.ProgressBarControl, sqlMes As String) As List(Of AtuarialPensionista)
        Try
            ' The query reuses the retiree joins but takes PensionistaMatricula from CHAPA and
            ' InstituidorMatricula from ProvedorPensao. DuracaoBeneficio is 1 when EncerraPensao
            ' is NULL and 2 when an end date exists, and the loop uses this to decide whether to
            ' compute a deduction time. InstituidorSexo is first filled from the pensioner's own
            ' A9.SEXO and is replaced only when an instituidor is looked up.
            Dim list As List(Of AtuarialPensionista) = banco.Query(Of AtuarialPensionista)(
                "SELECT " &
                "" &
                "A7.ANO, " &
                "A7.MES, " &
                "A2.CodigoCidadeIBGE AS CodigoEnteIBGE, " &
                "C.Cidade AS NomeEnte, " &
                "C.Estado AS UFEnte, " &
                "1 AS ComposicaoMassa, " &
                "CASE " &
                    "TAd.TpPlanRP " &
                "WHEN " &
                    "0 " &
                "THEN " &
                    "2 " &
                "WHEN " &
                    "1 " &
                "THEN " &
                    "1 " &
                "WHEN " &
                    "2 " &
                "THEN " &
                    "2 " &
                "WHEN " &
                    "3 " &
                "THEN " &
                    "3 " &
                "END AS ComposicaoMassa2, " &
                "A2.CGC AS CNPJ, " &
                "A2.NOMFIRMA AS NomeEntidade, " &
                "CASE " &
                    "A9.SEXO " &
                "WHEN " &
                    "'F' " &
                "THEN " &
                    "1 " &
                "ELSE " &
                    "2 " &
                "END AS InstituidorSexo, " &
                "CASE " &
                    "A.TipoEntidade " &
                "WHEN " &
                    "1 " &
                "THEN " &
                    "1 " &
                "WHEN " &
                    "2 " &
                "THEN " &
                    "2 " &
                "ELSE " &
                    "1 " &
                "END AS Poder, " &
                "CASE " &
                    "A.TipoEntidade " &
                "WHEN " &
                    "3 " &
                "THEN " &
                    "2 " &
                "ELSE " &
                    "1 " &
                "END AS Tipo, " &
                "A7.ProvedorPensao AS InstituidorMatricula, " &
                "A9.CPF AS PensionistaCPF, " &
                "A7.CHAPA AS PensionistaMatricula, " &
                "CASE " &
                    "A9.SEXO " &
                "WHEN " &
                    "'F' " &
                "THEN " &
                    "1 " &
                "ELSE " &
                    "2 " &
                "END AS PensionistaSexo, " &
                "CONVERT(DATE, A9.DTNASC, 103) AS PensionistaNascimento, " &
                "A9.Qualificacao, " &
                "A9.PIS AS PISPASEP, " &
                "A7.DTAADMISSAO AS InicioPensao, " &
                "CASE " &
                    "A9.TIPODEFICIENCIA " &
                "WHEN " &
                    "0 " &
                "THEN " &
                    "1 " &
                "ELSE " &
                    "2 " &
                "END AS CondicaoPensionista, " &
                "'' AS identificadorParidade, " &
                "CASE " &
                    "WHEN EncerraPensao IS NULL THEN 1 ELSE 2 " &
                "END AS DuracaoBeneficio, " &
                "A7.EncerraPensao, " &
                "2 AS PrevidenciaComplementar, " &
                "A1.TetoConstitucional " &
                "FROM AFPAI07 A7 " &
                "LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP " &
                    "AND A7.CODFIRMA = A9.CODFIRMA " &
                    "AND A7.CHAPA = A9.CHAPA " &
                "LEFT JOIN TrabalhadorAdmissao TAd ON TAd.CODEMP = A9.CODEMP " &
                    "AND TAd.CODFIRMA = A9.CODFIRMA " &
                    "AND TAd.CHAPA = A9.CHAPA " &
                "LEFT JOIN AFPAI02 A2 ON A7.CODEMP = A2.CODEMP " &
                    "AND A7.CODFIRMA = A2.CODFIRMA " &
                    "AND A7.ANO = A2.ANO " &
                    "AND A7.MES = A2.MES " &
                "LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP " &
                    "AND A7.CODFIRMA = A6.CODFIRMA " &
                    "AND A7.ANO = A6.ANO " &
                    "AND A7.MES = A6.MES " &
                    "AND ((A7.fxsal_fc_calc = 1 AND A7.FuncaoComissao = A6.CODFUN) OR ((A7.fxsal_fc_calc = 0 OR A7.fxsal_fc_calc is NUll) AND A7.CGFUNCAO = A6.CODFUN)) " &
                "INNER JOIN AFPAI01 A1 ON A1.CODEMP = A7.CODEMP " &
                    "AND A1.ANO = A7.ANO " &
                    "AND A1.MES = A7.MES " &
                "LEFT JOIN TbAudesp A ON A7.CODEMP = A.CodEmp " &
                            "AND A7.CODFIRMA = A.CodFirma " &
                "LEFT JOIN [FolhaAuxiliar].[dbo].CidadeIBGE C ON C.CodigoIBGECidade = A2.CodigoCidadeIBGE " &
                "WHERE A7.CODEMP = @Empresa " &
                "AND A7.CODFIRMA = @Firma " &
                "AND A7.ANO = @Ano " & sqlMes &
                " AND ATIVID <> 1 " &
                "AND(pensaojudicial <> 'S' " &
                        "OR pensaojudicial Is NULL) " &
                "AND(A7.TIPMOVTO = 6 " &
                        "OR A7.TIPMOVTO = 10) " &
                "AND A7.TIPOPREV = 2 " &
                "ORDER BY A7.MES ", New With {.empresa = [Shared].Empresa,
                    .firma = [Shared].Firma,
                    .ano = [Shared].Ano}).ToList()

            ' Same reset and sizing as for retirees; an empty list skips the loop with Maximum 0.
            progressBar.EditValue = 0
            progressBar.Properties.Maximum = list.Count

            For Each i As AtuarialPensionista In list

                Application.DoEvents()

                Dim flag As Integer
                If i.PensionistaMatricula = 8 Then flag = 1

                ' Pensioner birth and start dates get the same invariant-to-current-culture
                ' reformat as the retiree dates; empty or Nothing values are left as they are.
                If i.PensionistaNascimento <> "" Then
                    i.PensionistaNascimento = Convert.ToDateTime(i.PensionistaNascimento, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If
                If i.InicioPensao <> "" Then
                    i.InicioPensao = Convert.ToDateTime(i.InicioPensao, Globalization.CultureInfo.InvariantCulture).ToShortDateString
                End If

                Dim f As Funcionario

                ' Instituidor fields are filled only when ProvedorPensao was not NULL. Otherwise
                ' they keep what the query set, and IndentificacaoInstituidorA1 stays unset.
                If Not i.InstituidorMatricula Is Nothing Then

                    f = New FuncionarioBusiness().GetFuncionario(i.InstituidorMatricula)

                    ' TipoMovimento 1 or 2 on the instituidor's employee record yields "1"; any
                    ' other value yields "2".
                    If f.TipoMovimento = 1 Or f.TipoMovimento = 2 Then
                        i.IndentificacaoInstituidorA1 = "1"
                    Else
                        i.IndentificacaoInstituidorA1 = "2"
                    End If

                    i.InstituidorMatricula = i.InstituidorMatricula

                    i.InstituidorCPF = f.CPF
                    i.InstituidorPIS = f.PIS
                    ' This overwrites the sex the query derived from the pensioner's own row, so
                    ' for linked pensions the field describes the instituidor.
                    i.InstituidorSexo = f.Sexo
                    ' The nullable dates are formatted as current-culture short dates.
                    ' DataDemissao supplies the death date, and a missing date leaves the field
                    ' untouched.
                    If f.DataNascimento.HasValue Then i.InstituidorDataNascimento = Convert.ToDateTime(f.DataNascimento).ToShortDateString
                    If f.DataDemissao.HasValue Then i.InstituidorDataFalecimento = Convert.ToDateTime(f.DataDemissao).ToShortDateString

                End If


                ' Qualificacao maps to the relation code: 1 or 2 gives "1", 3 gives "2", 4 or 5
                ' gives "4", and 6 gives "6". Any other value, including NULL, leaves
                ' TipoRelacaoPenSeg unchanged.
                If i.Qualificacao = 1 Or i.Qualificacao = 2 Then
                    i.TipoRelacaoPenSeg = "1"
                ElseIf i.Qualificacao = 3 Then
                    i.TipoRelacaoPenSeg = "2"
                ElseIf i.Qualificacao = 4 Or i.Qualificacao = 5 Then
                    i.TipoRelacaoPenSeg = "4"
                ElseIf i.Qualificacao = 6 Then
                    i.TipoRelacaoPenSeg = "6"
                End If

                ' For pensions with an end date, the deduction time is a DateDiff in years, which
                ' counts calendar-year boundaries crossed rather than full years. For example,
                ' InicioPensao 15/03/2020 and EncerraPensao 01/02/2025 give 5, though less than
                ' five full years pass. InicioPensao is already current-culture text here, while
                ' EncerraPensao is parsed as invariant text.
                If i.DuracaoBeneficio = 2 Then
                    i.TempoDeducaoBeneficio = DateDiff("yyyy", i.InicioPensao, Convert.ToDateTime(i.EncerraPensao, Globalization.CultureInfo.InvariantCulture))
                End If

                ' ValorPensao and ValorTotalPensao use the same "-1" marker as the retiree values,
                ' replaced by "0,00".
                i.ValorBeneficio = New CalculoBusiness().ValorPensao(i.PensionistaMatricula)
                If i.ValorBeneficio = "-1" Then
                    i.ValorBeneficio = "0,00"
                End If

                i.ValorTotalPensao = New CalculoBusiness().ValorTotalPensao(i.PensionistaMatricula)
                If i.ValorTotalPensao = "-1" Then
                    i.ValorTotalPensao = "0,00"
                End If

                ' The quota percentage is exported blank, unlike the money fields, which default
                ' to "0,00".
                i.ValorPercentualQuota = ""


                ' Contribution uses the same CalculoBusiness.ValorContribuicao as for retirees,
                ' keyed by the pensioner's own registration.
                i.ValorContribuicao = New CalculoBusiness().ValorContribuicao(i.PensionistaMatricula)
                If i.ValorContribuicao = "-1" Then
                    i.ValorContribuicao = "0,00"
                End If

                ' Compensation and pro-rata values are always zero for pensioners.
                i.ValorCompensacao = "0,00"
                i.ValorProRata = "0,00"


                Application.DoEvents()

                ' One step per pensioner, so the bar reaches list.Count when the loop ends.
                progressBar.EditValue += 1

            Next

            Return list
        Catch ex As Exception
            ' As for retirees, an error anywhere, including an instituidor lookup, discards the
            ' whole list.
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the same pensioner rows as GetPensionistas21, but with no month filter, so every
    ''' month of the year is included, and with no per-row processing. ComposicaoMassa2 is fixed at
    ''' 1, and without the TrabalhadorAdmissao and city joins there are no IBGE code, ente name or
    ''' UF columns. Dates stay in the text form the query yields.
    ''' </summary>
    Public Function GetDependentes21(progressBar As DevExpress.XtraEditors.ProgressBarControl) As List(Of AtuarialDependentes)
        Try
            Dim list As List(Of AtuarialDependentes) = banco.Query(Of AtuarialDependentes)(
                "SELECT " &
                "" &
                "A7.ANO, " &
                "A7.MES, " &
                "1 AS ComposicaoMassa, " &
                "1 AS ComposicaoMassa2, " &
                "A2.CGC AS CNPJ, " &
                "A2.NOMFIRMA AS NomeEntidade, " &
                "CASE " &
                    "A.TipoEntidade " &
                "WHEN " &
                    "1 " &
                "THEN " &
                    "1 " &
                "WHEN " &
                    "2 " &
                "THEN " &
                    "2 " &
                "ELSE " &
                    "1 " &
                "END AS Poder, " &
                "CASE " &
                    "A.TipoEntidade " &
                "WHEN " &
                    "3 " &
                "THEN " &
                    "2 " &
                "ELSE " &
                    "1 " &
                "END AS Tipo, " &
                "A7.ProvedorPensao AS InstituidorMatricula, " &
                "A9.CPF AS PensionistaCPF, " &
                "A7.CHAPA AS PensionistaMatricula, " &
                "CASE " &
                    "A9.SEXO " &
                "WHEN " &
                    "'F' " &
                "THEN " &
                    "1 " &
                "ELSE " &
                    "2 " &
                "END AS PensionistaSexo, " &
                "CONVERT(DATE, A9.DTNASC, 103) AS PensionistaNascimento, " &
                "A9.Qualificacao, " &
                "A9.PIS AS PISPASEP, " &
                "A7.DTAADMISSAO AS InicioPensao, " &
                "CASE " &
                    "A9.TIPODEFICIENCIA " &
                "WHEN " &
                    "0 " &
                "THEN " &
                    "1 " &
                "ELSE " &
                    "2 " &
                "END AS CondicaoPensionista, " &
                "'' AS identificadorParidade, " &
                "CASE " &
                    "WHEN EncerraPensao IS NULL THEN 1 ELSE 2 " &
                "END AS DuracaoBeneficio, " &
                "A7.EncerraPensao, " &
                "2 AS PrevidenciaComplementar, " &
                "A1.TetoConstitucional " &
                "FROM AFPAI07 A7 " &
                "LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP " &
                    "AND A7.CODFIRMA = A9.CODFIRMA " &
                    "AND A7.CHAPA = A9.CHAPA " &
                "LEFT JOIN AFPAI02 A2 ON A7.CODEMP = A2.CODEMP " &
                    "AND A7.CODFIRMA = A2.CODFIRMA " &
                    "AND A7.ANO = A2.ANO " &
                    "AND A7.MES = A2.MES " &
                "LEFT JOIN AFPAI06 A6 ON A7.CODEMP = A6.CODEMP " &
                    "AND A7.CODFIRMA = A6.CODFIRMA " &
                    "AND A7.ANO = A6.ANO " &
                    "AND A7.MES = A6.MES " &
                    "AND ((A7.fxsal_fc_calc = 1 AND A7.FuncaoComissao = A6.CODFUN) OR ((A7.fxsal_fc_calc = 0 OR A7.fxsal_fc_calc is NUll) AND A7.CGFUNCAO = A6.CODFUN)) " &
                "INNER JOIN AFPAI01 A1 ON A1.CODEMP = A7.CODEMP " &
                    "AND A1.ANO = A7.ANO " &
                    "AND A1.MES = A7.MES " &
                "LEFT JOIN TbAudesp A ON A7.CODEMP = A.CodEmp " &
                            "AND A7.CODFIRMA = A.CodFirma " &
                "WHERE A7.CODEMP = @Empresa " &
                "AND A7.CODFIRMA = @Firma " &
                "AND A7.ANO = @Ano " &
                "AND ATIVID <> 1 " &
                "AND(pensaojudicial <> 'S' " &
                        "OR pensaojudicial is NULL) " &
                "AND(A7.TIPMOVTO = 6 " &
                        "OR A7.TIPMOVTO = 10) " &
                "AND A7.TIPOPREV = 2 " &
                "ORDER BY A7.MES", New With {.empresa = [Shared].Empresa,
                    .firma = [Shared].Firma,
                    .ano = [Shared].Ano}).ToList()

            ' The bar is reset and sized to the row count but never advanced here, so it stays at
            ' 0 after return.
            progressBar.EditValue = 0
            progressBar.Properties.Maximum = list.Count

            Return list
        Catch ex As Exception
            ' On error the message is shown and Nothing returned, as in the other two methods.
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

#End Region

End Class

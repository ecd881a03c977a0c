' Computes the day counts for the current employee that feed the payroll calculation, storing most
' results in form-level state such as TRABALHOU, DiasAfast, rDiasFerias and rDiasFeriasPecunia
' instead of returning them. Buscadias_ativo sets a first worked-days figure, BuscaDiasDesligado
' and BuscaDiasLicencaEleicaoPreventivo can overwrite it, and the leave routines then size
' DiasAfast against TRABALHOU so the two together stay within 30. Buscadias_auxdoenca sets the
' AuxilioDoenca flag that the uninterrupted and integral variants require, so it must run first,
' and LimparVariaveis clears that flag and the other accumulators. A full month is treated as 30
' days in several places, whatever its calendar length.
Imports System.Data.SqlClient
Imports Business
Imports FolhaPagamento.VariaveisGlobais

Partial Public Class CalculoForm
    Inherits Form

    ''' <summary>
    ''' Returns diasTrabalhados minus the suspension days that fall in the current month, for this
    ''' employee's records with TempoServico = 1. The total suspension is capped at 30 and the
    ''' result is clamped to the range 0 to 30. Each matching record must have both Data and
    ''' DataFinal set, because .Value is read with no check.
    ''' </summary>
    Private Function DescontarSuspensaoDisciplinar(funcionarioAtual As Funcionario, diasTrabalhados As Integer) As Integer

        Dim dtAtual = DateSerial(Ano, Mes, 1)
        ' Unlike the other methods, the end bound here is the first day of the next month, used as
        ' an exclusive limit; Mes + 1 = 13 rolls over into month 1 of the next year.
        Dim dtUltimoDia = DateSerial(Ano, Mes + 1, 1)
        Dim tempoSuspenso = 0

        For Each adv In (From a In advertenciasList
                         Where a.Codigo = funcionarioAtual.Codigo AndAlso
                             a.TempoServico = 1
                         Order By a.Data).ToList()

            Dim dataInicioPeriodo As Date = adv.Data.Value.Date
            Dim dataFimPeriodo As Date = adv.DataFinal.Value.Date
            Dim inicioContagem, fimContagem As Date
            Dim diasSuspensos As Integer

            ' Periods that end on or before their start day add nothing.
            If dataFimPeriodo > dataInicioPeriodo Then
                ' Skips periods that start on or after next month's first day, or that end on or
                ' before the first day of this month.
                If dataInicioPeriodo >= dtUltimoDia OrElse Not dataFimPeriodo > dtAtual Then
                    Continue For
                End If

                If dataInicioPeriodo < dtAtual Then
                    inicioContagem = dtAtual
                Else
                    inicioContagem = dataInicioPeriodo
                End If

                If dataFimPeriodo > dtUltimoDia Then
                    fimContagem = dtUltimoDia
                Else
                    fimContagem = dataFimPeriodo
                End If

                ' A suspension covering the whole month counts as 30 days. Otherwise the clipped
                ' bounds are subtracted with the end excluded: a suspension from day 10 to day 15
                ' keeps both bounds and gives 5.
                If dataInicioPeriodo <= dtAtual AndAlso Not dataFimPeriodo < dtUltimoDia Then
                    diasSuspensos = 30
                Else
                    diasSuspensos = CInt(DateDiff(DateInterval.Day, inicioContagem, fimContagem))
                End If

                tempoSuspenso += diasSuspensos
            End If

        Next

        ' Overlapping or back-to-back suspensions can add up to more than 30, so the total is
        ' capped before it is subtracted.
        If tempoSuspenso > 30 Then
            tempoSuspenso = 30
        End If

        ' Example: 30 worked days and 12 suspended gives 18. If 35 were suspended, the cap at 30
        ' gives 0.
        Dim totalDiasTrabalhados = diasTrabalhados - tempoSuspenso

        If totalDiasTrabalhados < 0 Then
            totalDiasTrabalhados = 0
        End If

        If totalDiasTrabalhados > 30 Then
            totalDiasTrabalhados = 30
        End If

        Return totalDiasTrabalhados

    End Function

    ''' <summary>
    ''' Sets the vacation day counts and TRABALHOU for an active employee. The vacation counts are
    ''' reset first, so a value left over from the previous employee cannot carry into this one.
    ''' </summary>
    Sub Buscadias_ativo(funcionarioAtual As Funcionario)

        Dim DataInicio, dtA, dtD As Date
        rDiasFerias = 0
        rDiasFeriasPecunia = 0

        ' PARA FERIAS
        If Me.IdTipoCalculo = 40 Then
            ' The entry's Horas becomes the day count only if FeriasLancamentoBusiness lists a
            ' vacation for this employee with a payment date in the shared year and month.
            Dim lmFeria = lancamentoMensalList.Where(Function(x) x.Item = 41).FirstOrDefault
            If lmFeria IsNot Nothing Then
                Dim ferias = New FeriasLancamentoBusiness().List(funcionarioAtual.Codigo)
                Dim feria = ferias.Where(Function(x) x.DataPagamento.Year = Business.Shared.Ano And x.DataPagamento.Month = Business.Shared.Mes).FirstOrDefault
                If feria IsNot Nothing Then
                    rDiasFerias = Convert.ToInt32(lmFeria.Horas)
                End If
            End If
            ' PECUNIA
            Dim lmFeria1 = lancamentoMensalList.Where(Function(x) x.Item = 42).FirstOrDefault
            If lmFeria1 IsNot Nothing Then
                Dim ferias = New FeriasLancamentoBusiness().List(funcionarioAtual.Codigo)
                Dim feria = ferias.Where(Function(x) x.DataPagamento.Year = Business.Shared.Ano And x.DataPagamento.Month = Business.Shared.Mes).FirstOrDefault
                If feria IsNot Nothing Then
                    rDiasFeriasPecunia = Convert.ToInt32(lmFeria1.Horas)
                End If
            End If

        End If

        dtA = DateSerial(Ano, Mes, 1)
        ' Day 0 of month Mes + 1 is the last day of month Mes.
        dtD = DateSerial(Ano, Mes + 1, 0)
        DataInicio = funcionarioAtual.DataAdmissao.Value.Date

        ' In calculation type 40, vacation days replace the count based on the admission date.
        If IdTipoCalculo = 40 AndAlso rDiasFerias > 0 Then
            TRABALHOU = rDiasFerias
        Else
            ' Admission after the month gives 0. Admission inside the month counts from the
            ' admission day to the month end, inclusive: in a 31-day month, admission on day 10
            ' gives 31 - 10 + 1 = 22. Anything earlier gives 30.
            If DataInicio > dtD Then
                TRABALHOU = 0
            ElseIf DataInicio >= dtA And DataInicio <= dtD Then
                ' wkDIA is assigned only in this branch, and BuscaDiasDesligado reads it later.
                wkDIA = Date.DaysInMonth(Business.Shared.Ano, Business.Shared.Mes)
                TRABALHOU = wkDIA - DataInicio.Day + 1
            Else
                TRABALHOU = 30
            End If
        End If

        ' For TipoSalario "4", TRABALHOU is rebuilt as a sum of hours over the items of table
        ' "73". TipoCalc "D" reads 13 entries and "REC" reads rescission entries, taking only the
        ' first entry per item; any other TipoCalc sums every monthly entry for the item.
        If funcionarioAtual.TipoSalario = "4" Then
            TRABALHOU = 0
            For Each item In itemList.Where(Function(x) x.CodigoTabela = "73").ToList()
                If TipoCalc = "D" Then
                    Dim lanc As Lancamento13 = New Lancamento13Business().List(funcionarioAtual.Codigo, item.Codigo).FirstOrDefault
                    If lanc IsNot Nothing Then
                        TRABALHOU += lanc.Horas
                    End If
                ElseIf TipoCalc = "REC" Then
                    Dim resc As LancamentoRescisorio = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, item.Codigo).FirstOrDefault
                    If resc IsNot Nothing Then
                        TRABALHOU += resc.Horas
                    End If
                Else
                    Dim soma = lancamentoMensalList.Where(Function(x) x.Item = item.Codigo).Sum(Function(x) x.Horas)
                    TRABALHOU += soma
                End If

            Next
        End If

    End Sub

    ''' <summary>
    ''' Replaces TRABALHOU according to the dismissal date. It gives 0 when there is no dismissal
    ''' date or the dismissal falls before the current month. A dismissal after the month leaves the
    ''' value from Buscadias_ativo.
    ''' </summary>
    Sub BuscaDiasDesligado(funcionarioAtual As Funcionario)

        If funcionarioAtual.DataDemissao.HasValue Then
            If Month(funcionarioAtual.DataDemissao) = Business.Shared.Mes And Year(funcionarioAtual.DataDemissao) = Business.Shared.Ano Then
                ' Together, these two steps reduce to Day(dismissal) - 1 whatever wkDIA holds.
                ' Dismissal on day 20 gives 19, so the dismissal day is left out unless
                ' DiaDesligamentoTrabalhado adds it back.
                TRABALHOU = wkDIA - Day(funcionarioAtual.DataDemissao)
                TRABALHOU = (wkDIA - TRABALHOU) - 1
                If TipoCalc = "REC" Then
                    ' When a rescission has admission and dismissal in the same month, the days
                    ' before admission are removed. Admission on day 5 and dismissal on day 20
                    ' give 19 - 4 = 15, and 16 if the dismissal day was worked.
                    If Month(funcionarioAtual.DataAdmissao) = Business.Shared.Mes And
                            Month(funcionarioAtual.DataDemissao) = Business.Shared.Mes And
                            Year(funcionarioAtual.DataDemissao) = Business.Shared.Ano And
                            Year(funcionarioAtual.DataAdmissao) = Business.Shared.Ano Then
                        If Day(funcionarioAtual.DataAdmissao) <> 1 Then
                            TRABALHOU -= Day(funcionarioAtual.DataAdmissao) - 1
                        End If
                    End If
                    If funcionarioAtual.DiaDesligamentoTrabalhado Then
                        TRABALHOU += 1
                    End If
                Else
                    If funcionarioAtual.DiaDesligamentoTrabalhado Then
                        TRABALHOU += 1
                    End If
                End If
                ' February counts of 27, 28 or 29 are raised to 30.
                If Business.Shared.Mes = 2 And (TRABALHOU = 29 Or TRABALHOU = 28 Or TRABALHOU = 27) Then
                    TRABALHOU = 30
                End If
            End If
            If Year(funcionarioAtual.DataDemissao) < Business.Shared.Ano Or (Year(funcionarioAtual.DataDemissao) = Business.Shared.Ano And Month(funcionarioAtual.DataDemissao) < Business.Shared.Mes) Then
                TRABALHOU = 0
            End If
        Else
            TRABALHOU = 0
        End If

    End Sub

    ''' <summary>
    ''' Sets TRABALHOU to 30 and stops at the first leave with motivo 35, 36 or 37 whose
    ''' start-to-return months include the competence. If none matches, TRABALHOU is left as it was.
    ''' Each matching record must have Retorno set.
    ''' </summary>
    Sub BuscaDiasLicencaEleicaoPreventivo(funcionarioAtual As Funcionario)
        Dim a = (From x In afastamentoList
                        Where x.Funcionario = funcionarioAtual.Codigo AndAlso
                            (x.Motivo = "35" OrElse x.Motivo = "36" OrElse x.Motivo = "37")
                        Order By x.Codigo)
        For Each lancAfas In a
            ' Zero-padding the month makes the yyyyMM strings compare in calendar order.
            Dim competencia As String = Business.Shared.Ano & Business.Shared.Mes.ToString.PadLeft(2, "0")
            Dim anoMesLancAfas As String = Year(lancAfas.Inicio) & Month(lancAfas.Inicio).ToString.PadLeft(2, "0")
            Dim anoMesLancAfasRetorno As String = Year(lancAfas.Retorno.Value) & Month(lancAfas.Retorno.Value).ToString.PadLeft(2, "0")

            If competencia >= anoMesLancAfas And competencia <= anoMesLancAfasRetorno Then
                TRABALHOU = 30
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds the leave days of this period that fall in the month to DiasAfast, then limits them
    ''' against DiasAuxilioDoenca and TRABALHOU. Because it adds to the existing DiasAfast, calling
    ''' it once per leave record builds up a total.
    ''' </summary>
    Sub Buscadias_auxdoenca(INICIO As Date, Retorno As Date, Motivo As String, DiasAuxilioDoenca As Integer, funcionarioAtual As Funcionario)

        If funcionarioAtual.DiaDesligamentoTrabalhado = False And funcionarioAtual.Atividade = 1 Then
            Retorno = DateAdd("d", -1, Retorno)
        End If
        ' Only these four motivo codes go on. Setting the flag below is what lets the
        ' uninterrupted and integral routines run.
        If Motivo <> "40" And Motivo <> "10" And Motivo <> "20" And Motivo <> "30" Then
            Exit Sub
        End If

        VariaveisGlobais.AuxilioDoenca = "S"

        Dim dtAtual = DateSerial(Ano, Mes, 1)
        Dim dtUltimoDia = DateSerial(Ano, Mes + 1, 0)
        ' Day 0 of month Mes is the last day of the previous month, despite the variable's name.
        Dim dtPrimeiroDia = DateSerial(Ano, Mes, 0)

        Dim CompetenciaAtual As String
        CompetenciaAtual = Ano & Format(Mes, "0#")

        Dim AnoMesLancAfas As String
        AnoMesLancAfas = Year(INICIO) & Format(Month(INICIO), "0#")

        Dim AnoMesLancAfasRetorno As String
        AnoMesLancAfasRetorno = Year(Retorno) & Format(Month(Retorno), "0#")

        Dim Periodo1 As Date
        Dim Periodo2 As Date

        Dim DiasCalculo As Integer

        If INICIO < dtAtual Then
            Periodo1 = dtAtual
        Else
            Periodo1 = INICIO
        End If

        If Retorno > dtUltimoDia Then
            Periodo2 = dtUltimoDia
        Else
            Periodo2 = Retorno
        End If

        If (DateDiff("d", Periodo1, Periodo2) <> 0) Or (Periodo1 = Periodo2) Then
            ' The clipped bounds are counted inclusively: days 10 to 15 add 6.
            DiasAfast = DiasAfast + DateDiff("d", Periodo1, Periodo2) + 1
        End If
        ' When the leave ends on the last day of February and the month is still short of 30,
        ' DiasAfast is raised so that DiasAfast + TRABALHOU = 30. For example, 28 leave days with
        ' TRABALHOU at 0 become 30.
        If (DiasAfast + TRABALHOU) < 30 And Periodo2 = DateAdd("d", -1, "01/03/" & Ano) Then
            DiasAfast = DiasAfast + (30 - DiasAfast - TRABALHOU)
        End If

        DiasCalculo = 0

        ' For a leave that began in an earlier month, DiasCalculo counts the days already used, up
        ' to the end of the previous month. A start on day 20 of a 31-day month gives 12.
        If AnoMesLancAfas < CompetenciaAtual Then
            DiasCalculo = DateDiff("d", INICIO, dtPrimeiroDia) + 1
        End If
        ' This keeps the used days plus this month's days within DiasAuxilioDoenca. With an
        ' entitlement of 15, 12 days used and 10 this month, DiasAfast becomes 3.
        If (DiasAfast + DiasCalculo) > DiasAuxilioDoenca Then
            If DiasAfast > DiasAuxilioDoenca - DiasCalculo Then
                DiasAfast = DiasAuxilioDoenca - DiasCalculo
            Else
                DiasAfast = DiasAfast + (DiasAuxilioDoenca - DiasCalculo)
            End If
            If DiasAfast < 0 Then DiasAfast = 0
        End If

        ' When monthly entries with item 375 exist, the Horas of the last one replaces the
        ' computed DiasAfast.
        Dim a = lancamentoMensalList.Where(Function(x) x.Item = 375).ToList
        If a.Count > 0 Then
            For Each lancMens In a
                DiasAfast = Convert.ToInt32(lancMens.Horas)
            Next
        End If

        ' For one fixed competence, and not for Empresa 28, leaves that began in an earlier month
        ' lose 12 days if they continue past day 12, or drop to 0 if they end before day 13.
        ' Leaves that start in that month before day 13 lose the days from their start through day
        ' 12: a start on day 5 removes 12 - 4 = 8.
        If DiasAfast > 0 And Business.Shared.Empresa <> 28 Then
            If Ano = 2019 And Mes = 11 Then
                If (Month(INICIO) < 11 And Year(INICIO) = 2019) Or Year(INICIO) < 2019 Then
                    If Year(Retorno) > 2019 Or (Year(Retorno) = 2019 And Month(Retorno) > 11) Or (Year(Retorno) = 2019 And Month(Retorno) = 11 And Day(Retorno) > 12) Then
                        DiasAfast = DiasAfast - 12
                    End If
                    If Year(Retorno) = 2019 And Month(Retorno) = 11 And Day(Retorno) < 13 Then
                        DiasAfast = 0
                    End If
                Else
                    If Year(INICIO) = 2019 And Month(INICIO) = 11 And Day(INICIO) < 13 Then
                        DiasAfast = DiasAfast - (12 - (Day(INICIO) - 1))
                    End If
                End If
            End If
        End If

        ' This final clamp keeps DiasAfast + TRABALHOU at 30 or less, and DiasAfast never below 0.
        If DiasAfast + TRABALHOU > 30 Then
            DiasAfast = 30 - TRABALHOU
            If DiasAfast < 0 Then
                DiasAfast = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs only when Buscadias_auxdoenca has set the flag. It measures an earlier leave with the
    ''' same motivo codes against DiasAuxilioDoenca, then zeroes DiasAfast, keeps it, or replaces it
    ''' with the remaining entitlement.
    ''' </summary>
    Sub BuscaDiasAuxdoencaIninterrupto(INICIO As Date, Retorno As Date, Motivo As String, DiasAuxilioDoenca As Integer, funcionarioAtual As Funcionario)

        Dim dtAtual = DateSerial(Ano, Mes, 1)
        Dim dtUltimoDia = DateSerial(Ano, Mes + 1, 0)
        Dim dtPrimeiroDia = DateSerial(Ano, Mes, 0)

        If VariaveisGlobais.AuxilioDoenca <> "S" Then
            Exit Sub
        End If

        Dim afast1 = afastamentoList.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo AndAlso
            (x.Motivo = "40" OrElse x.Motivo = "10" OrElse x.Motivo = "20" OrElse x.Motivo = "30") AndAlso
            x.Inicio < INICIO).FirstOrDefault

        If afast1 IsNot Nothing Then

            ' The earlier leave is clipped to the end of the previous month. DateDiff leaves out
            ' the start day here, unlike the inclusive count in Buscadias_auxdoenca: days 1 to 15
            ' give 14.
            Dim final As Date = If(afast1.Retorno > dtPrimeiroDia, dtPrimeiroDia, afast1.Retorno)
            Dim diff = DateDiff("d", afast1.Inicio, final)

            ' A leave with these codes that starts on the first day of its own return month adds
            ' its days to diff.
            Dim afast2 = afastamentoList.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo AndAlso
            (x.Motivo = "40" OrElse x.Motivo = "10" OrElse x.Motivo = "20" OrElse x.Motivo = "30") AndAlso
            x.Inicio = DateSerial(Year(x.Retorno), Month(x.Retorno), 1)).FirstOrDefault
            If afast2 IsNot Nothing Then
                final = If(afast2.Retorno > DateSerial(Year(afast2.Retorno), Month(afast2.Retorno), 0), DateSerial(Year(afast2.Retorno), Month(afast2.Retorno), 0), afast2.Retorno)
                diff = diff + DateDiff("d", afast2.Inicio, final)
            End If

            ' And binds more tightly than Or, so diff greater than DiasAuxilioDoenca zeroes
            ' DiasAfast no matter how the date tests turn out.
            If (diff > DiasAuxilioDoenca) Or (Year(INICIO) <> Ano Or Month(INICIO) <> Mes) And Year(Retorno) = 2019 And Month(Retorno) = 11 And Day(Retorno) < 13 Then
                DiasAfast = 0
            ElseIf Year(INICIO) <> Ano Or Month(INICIO) <> Mes And (Year(Retorno) > 2019 Or (Year(Retorno) = 2019 And Month(Retorno) > 11) Or (Year(Retorno) = 2019 And Month(Retorno) = 11 And Day(Retorno) > 12)) Then
                DiasAfast = DiasAfast
            ElseIf Year(INICIO) = 2019 And Month(INICIO) = 11 And Day(INICIO) < 13 Then
                DiasAfast = DiasAfast
            ElseIf DiasAuxilioDoenca >= (diff + TRABALHOU) And TRABALHOU <> 0 Then
                DiasAfast = DiasAfast
            Else

                If Motivo = "40" Or Motivo = "10" Or Motivo = "20" Or Motivo = "30" Then
                    ' Example: an entitlement of 15 with diff 10 gives 5. With TRABALHOU at 28,
                    ' the clamp lowers this to 2.
                    DiasAfast = DiasAuxilioDoenca - diff
                    If DiasAfast + TRABALHOU > 30 Then
                        DiasAfast = 30 - TRABALHOU
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' For motivo 40, 10 or 20 (not 30), and only with the flag set, fills the month up to 30 with
    ''' DiasAfast when the competence lies between the leave's start month and return month. It
    ''' compares zero-padded yyyyMM strings.
    ''' </summary>
    Sub BuscaDiasAuxdoencaIntegral(INICIO As Date, Retorno As Date, Motivo As String)

        If Motivo <> "40" And Motivo <> "10" And Motivo <> "20" Then
            Exit Sub
        End If
        If VariaveisGlobais.AuxilioDoenca <> "S" Then
            Exit Sub
        End If

        If (Year(INICIO) & Month(INICIO).ToString.PadLeft(2, "0") <= Ano & Mes.ToString.PadLeft(2, "0") And
            Year(Retorno) & Month(Retorno).ToString.PadLeft(2, "0") >= Ano & Mes.ToString.PadLeft(2, "0")) Then
            DiasAfast = 30 - TRABALHOU
        End If

    End Sub

    ''' <summary>
    ''' Clearing AuxilioDoenca blocks the uninterrupted and integral routines until
    ''' Buscadias_auxdoenca sets it again. DiasAfast and TRABALHOU are not reset here.
    ''' </summary>
    Sub LimparVariaveis()

        VariaveisGlobais.LicencaMaternidade = ""
        VariaveisGlobais.AuxilioDoenca = ""
        VariaveisGlobais.PrevVerificaErro = ""

        Dias114 = ""
        ANO_TRAB = 0
        MES_TRAB = 0
        Valor = 0

        TotalAfast = 0
        TotalAfastM = 0
        TotalAfastProMat = 0

        DiasAuxilioDoenca = 0
        aux_doe = False
        lic_pat = False
        pro_mat = False

        ItemPensao = ""

        CalculouMediaLP = ""

    End Sub

End Class

' Works out how many days of the payroll month an employee counts as worked (TRABALHOU, on a
' 30-day scale), and the related sick-aid, health-leave and maternity day counters, for the period
' given by Ano and Mes. BuscaDias first resets the shared counters. It then hands the base count
' to Buscadias_ativo or BuscaDiasDesligado, depending on the employee's status. Next it walks the
' employee's leave records from afastamentoList in start order, adding or removing days by leave
' type and overlap with the month, and calls the sick-aid helpers for leaves that span the month.
' Company settings in empresa, the screen mode in gbtela and the optional payroll item then
' override or clamp the result.
Imports Business
Imports Business.[Shared]

Partial Public Class CalculoForm
    Inherits Form

    ''' <summary>
    ''' Returns True once the counters are set, and False only when a dismissed employee with a
    ''' type-2 leave has no valid dismissal date. The results live in shared members such as
    ''' TRABALHOU, DiasAfast and MotAfast rather than in the return value, so callers read those
    ''' after the call. itemAtual is only used at the end, to force a full 30 days or to drop the
    ''' sick-aid flag.
    ''' </summary>
    Public Function BuscaDias(ByVal funcionarioAtual As Funcionario, Optional ByVal itemAtual As Item = Nothing)
        'Dias de auxilio doenca

        DiasAuxilioDoenca = 15

        ' Picks the configured sick-aid days by regime (RPPS or otherwise); only values above zero
        ' replace the default of 15.
        Select Case funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS
            Case True
                If empresa.DiasAuxDoencaRPPS > 0 Then DiasAuxilioDoenca = CInt(empresa.DiasAuxDoencaRPPS)
            Case Else
                If empresa.DiasAuxDoencaRGPS > 0 Then DiasAuxilioDoenca = CInt(empresa.DiasAuxDoencaRGPS)
        End Select

        ' These locals act as "Sim"/"" switches that decide which sick-aid helpers run and which
        ' counters survive the final cleanup.
        Dim ImprimeMeses, ImprimeMesesLicenca, ImprimeMesesLicencaIntegral, ImprimeMesesAuxdoenca As String

        ' The counters below persist between calls because they are not declared here, so each
        ' call must zero them before any helper adds to them.
        MotAfast = 0
        DiasAfast = 0
        DiasAfastComissao = 0
        DiasSaude = 0
        DiasMaternidade = 0
        DiasProMaternidade = 0
        AuxilioDoenca = ""
        LicencaSaude = ""
        ProMaternidade = ""
        TRABALHOU = 0
        ImprimeMeses = ""
        ImprimeMesesLicenca = ""
        ImprimeMesesLicencaIntegral = ""
        ImprimeMesesAuxdoenca = ""
        ' Set inside the loop when a type-1 leave is still running in or after this month; the
        ' maternity blocks later read it.
        movativa = False

        Dim BuscaData, Buscadata16 As Date
        'verifica se possui retorno de afastamento por licença
        BuscaData = DateSerial(Ano, Mes, 1)
        ' Day 0 of the next month is the last day of month Mes, so BuscaData to Buscadata16 spans
        ' the whole calendar month. For Mes = 4 this ends on day 30, and for Mes = 12 DateSerial
        ' rolls into the next year and returns day 31. Buscadata16 is reassigned later inside the
        ' loop, and the new value carries into later checks and later leaves.
        Buscadata16 = DateSerial(Ano, Mes + 1, 0)

        ' The 30-day commercial month is the base for every "30 - x" calculation below.
        wkDIA = 30
        Dim TrabMeses As Integer = 0
        Dim DiasProRata As Integer = 0
        ' Declared outside the loop, so these two values keep whatever an earlier leave stored in
        ' them.
        Dim DiasAfastRat = 0
        Dim RetornoAfast = 0
        ' RPPS employees of companies that pay integral sick aid get ImprimeMeses, which later
        ' enables BuscaDiasAuxdoencaIntegral and the motive-70 check after the loop.
        If funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS And empresa.AuxilioDoencaIntegral = "Sim" Then ImprimeMeses = "Sim"

        ' Unlike the block above, this one takes any stored value, so a configured 0 replaces the
        ' 15-day default when the company pays sick aid.
        If empresa.AuxilioDoenca = "Sim" Then
            ImprimeMesesAuxdoenca = "Sim"
            If funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS Then
                If empresa.DiasAuxDoencaRPPS.HasValue Then DiasAuxilioDoenca = empresa.DiasAuxDoencaRPPS
            Else
                If empresa.DiasAuxDoencaRGPS.HasValue Then DiasAuxilioDoenca = empresa.DiasAuxDoencaRGPS
            End If
        End If
        ' The And operators evaluate every operand. The Case True branch applies to CodigoPessoal
        ' employees with a valid dismissal date whose Atividade is not "1". They are treated as
        ' dismissed only if that date falls in the payroll month, and as active otherwise.
        Select Case funcionarioAtual.Qualificacao = Qualificacao.CodigoPessoal And IsDate(funcionarioAtual.DataDemissao) And funcionarioAtual.Atividade <> "1"
            Case True
                If Year(funcionarioAtual.DataDemissao) = Ano And Month(funcionarioAtual.DataDemissao) = Mes Then
                    BuscaDiasDesligado(funcionarioAtual)
                Else
                    Buscadias_ativo(funcionarioAtual)
                End If
            Case Else
                ' Other employees are routed by Atividade alone: "0" means active and "1" means
                ' dismissed. Any other value calls neither helper, so TRABALHOU stays at 0 until
                ' the leave loop runs.
                If funcionarioAtual.Atividade = "0" Then
                    Buscadias_ativo(funcionarioAtual)
                ElseIf funcionarioAtual.Atividade = "1" Then
                    BuscaDiasDesligado(funcionarioAtual)
                End If

        End Select

        '#### AUX.DOENCA INTEGRAL
        'Carrega se ultrapassar os 15 dias, em caso de licença saude, o auxilio do funcionario deverão ser calculado
        ' como remuneração ja que está de licença ñ estará trabalhando, do 16º ao dia 30 o funcionario recebe 50% Aux.doenca
        If funcionarioAtual.Atividade = "1" And ImprimeMeses = "Sim" And funcionarioAtual.Atividade = "2" And gbtela <> "calcular" Then
            Return True
        End If

        ' Counts every leave record of this employee in afastamentoList, whatever its motive.
        contar = (From it In afastamentoList
                     Where it.Funcionario = funcionarioAtual.Codigo
                     Select it).Count
        ' With no leaves, only the disciplinary-suspension discount is applied, and the method
        ' returns before the item, screen-mode and 0..30 clamps at the end.
        If contar = 0 AndAlso gbtela <> "calcular" Then
            TRABALHOU = DescontarSuspensaoDisciplinar(funcionarioAtual, TRABALHOU)
            Return True
        End If

        ' This runs once per call before the loop. Motives 50, 13 and 70 are left out of the
        ' loop's list, and the loop visits the rest in ascending start order.
        Call BuscaDiasLicencaEleicaoPreventivo(funcionarioAtual)
        Dim afastamentosConsiderados = (From it In afastamentoList
                        Where it.Funcionario = funcionarioAtual.Codigo And it.CodigoMotivo <> "50" _
                    And it.CodigoMotivo <> "13" And it.CodigoMotivo <> "70"
                        Select it).ToList().OrderBy(Function(x) x.Inicio)

        For Each ObjAState In afastamentosConsiderados
            ' This is the employee's latest-starting leave from the unfiltered list. temAfast only
            ' records whether such a record exists.
            Dim ObjAfastamento = (From it In afastamentoList
                        Where it.Funcionario = funcionarioAtual.Codigo
                        Order By it.Inicio Descending
                        Select it).FirstOrDefault
            Dim temAfast As Boolean = ObjAfastamento IsNot Nothing
            ' ProcurarMat turns on the branches that top TRABALHOU up with employer-paid sick
            ' days. It needs the company DiasTrabalhados setting, no record in ObjAfastamento, and
            ' a motive outside 50, 13 and 70; And evaluates every operand.
            Dim ProcurarMat As Boolean = empresa.DiasTrabalhados And Not temAfast _
                And ObjAState.CodigoMotivo <> "50" And ObjAState.CodigoMotivo <> "13" _
                And ObjAState.CodigoMotivo <> "70"

            ' A missing eSocial code becomes "" so the string comparison on the next line does not
            ' meet Nothing.
            If ObjAState.CodigoESocial Is Nothing Then ObjAState.CodigoESocial = ""
            ' And binds tighter than Or, so this reads (motive 40 with eSocial 7) or NaoCalculo.
            ' Such leaves do not change any day count, but they still set MotAfast at the end of
            ' the iteration. Motive 101 only runs the active-employee count, and only if nothing
            ' has been counted yet.
            If ObjAState.CodigoMotivo = "40" And ObjAState.CodigoESocial = "7" Or ObjAState.NaoCalculo Then
            ElseIf ObjAState.CodigoMotivo = "101" Then
                If TRABALHOU = 0 Then Buscadias_ativo(funcionarioAtual)
            Else
                ' For type-1 leaves, movativa becomes True when there is no return date, when the
                ' return is in month Mes or later of year Ano, or when the return falls in any
                ' other year.
                If ObjAState.Tipo = 1 Then
                    Select Case IsDate(ObjAState.Retorno)
                        Case True
                            If Year(ObjAState.Retorno) = Ano Then
                                If Month(ObjAState.Retorno) >= Mes Then movativa = True
                            Else
                                movativa = True
                            End If
                        Case Else
                            movativa = True
                    End Select
                End If
                MotAfast = 0
                Dim diaconcessao As Integer = 0
                Dim diafimcessao As Integer = 0
                Dim diainiciocessao As Integer = 0
                Dim diaeleicao As Integer = 0
                '### periodo em que o funcionario teve afastamento integral em que o percentual é de 100% já calculado em dia=trabalhou
                If ObjAState.Ferias <> 4 And ObjAState.Ferias <> 5 Then
                    If ObjAState.Retorno.HasValue Then

                        ' The leave began before the month. Type-1 leaves count their days toward
                        ' TRABALHOU, while type-2 leaves remove them, so a leave covering the
                        ' whole month gives 30 or 0 days.
                        If ObjAState.Inicio < BuscaData Then
                            If ObjAState.Retorno > Buscadata16 Then
                                If ObjAState.Tipo = 1 Then TRABALHOU = 30
                                If ObjAState.Tipo = 2 Then TRABALHOU = 0
                                If ProcurarMat Then
                                    ' The ProcurarMat top-up follows. If the leave began 10 days
                                    ' before the first of the month and DiasAuxilioDoenca is 15,
                                    ' TRABALHOU becomes 15 - 10 = 5 employer-paid days.
                                    diainiciocessao = DateDiff("d", ObjAState.Inicio, BuscaData)
                                    If diainiciocessao < DiasAuxilioDoenca Then
                                        TRABALHOU = DiasAuxilioDoenca - diainiciocessao
                                    End If
                                End If
                            End If

                            ' Return falls inside the month, after day 1. For type 1, the first
                            ' two characters of the return date's text give the day, so a return
                            ' on day 12 counts 11 days. For type 2, the same return counts 30 - 12
                            ' + 1 = 19 days.
                            If ObjAState.Retorno <= Buscadata16 And ObjAState.Retorno > BuscaData Then
                                If ObjAState.Tipo = 1 Then TRABALHOU = CDbl(Mid(ObjAState.Retorno, 1, 2)) - 1
                                If ObjAState.Tipo = 2 Then
                                    TRABALHOU = 30 - Day(ObjAState.Retorno) + 1

                                    If ProcurarMat Then
                                        diainiciocessao = DateDiff("d", ObjAState.Inicio, BuscaData)
                                        ' Looks up the leave record at ObjAState.Inicio through
                                        ' the business layer. The block below only runs when the
                                        ' company has neither health leave nor sick aid enabled.
                                        Dim AfastRetTemp = (New Business.AfastamentoBusiness).VerificaAfastamentoData(ObjAState.Funcionario, ObjAState.Inicio)

                                        If Not empresa.LicencaSaude And empresa.AuxilioDoenca <> "Sim" And AfastRetTemp IsNot Nothing Then
                                            Dim DataCalculoAfast As Date = DateSerial(Ano, Mes, 1)
                                            Dim DataCalculoAfast16 As Date = DateSerial(Ano, Mes + 1, 0)
                                            ' Day 0 of month Mes is the last day of the previous
                                            ' month. Days before the payroll month are counted
                                            ' only up to that day, or up to the earlier leave's
                                            ' return if that comes first.
                                            Dim DataCalculoAfastRat As Date = DateSerial(Ano, Mes, 0)
                                            Dim DiasAfastRet As Long
                                            If AfastRetTemp.Retorno > DataCalculoAfastRat Then
                                                ' Overwriting Buscadata16 moves the month-end
                                                ' boundary that later checks in this iteration and
                                                ' in the following leaves compare against.
                                                Buscadata16 = DataCalculoAfastRat
                                            Else
                                                Buscadata16 = AfastRetTemp.Retorno
                                            End If

                                            DiasAfastRet = DateDiff("d", AfastRetTemp.Inicio, Buscadata16)

                                            ' A second lookup, keyed on the first record's start,
                                            ' adds its days as well. Its end is cut to day 0 of
                                            ' the return's month, the last day of the month before
                                            ' the return.
                                            Dim AfastRetAuxDoenca = (New Business.AfastamentoBusiness).VerificaAfastamentoData(ObjAState.Funcionario, AfastRetTemp.Inicio)
                                            If AfastRetAuxDoenca IsNot Nothing Then
                                                If AfastRetAuxDoenca.Retorno > DateSerial(Year(AfastRetAuxDoenca.Retorno), Month(AfastRetAuxDoenca.Retorno), 0) Then
                                                    Buscadata16 = DateSerial(Year(AfastRetAuxDoenca.Retorno), Month(AfastRetAuxDoenca.Retorno), 0)
                                                Else
                                                    Buscadata16 = AfastRetAuxDoenca.Retorno
                                                End If
                                                DiasAfastRet += DateDiff("d", AfastRetAuxDoenca.Inicio, Buscadata16)
                                            End If
                                            diainiciocessao += DiasAfastRet
                                        End If
                                        ' Only the part of the employer-paid period not yet used
                                        ' before this month is added. With 15 sick days and 12
                                        ' already used, 3 days are added, and the total is then
                                        ' capped at 30.
                                        If diainiciocessao < DiasAuxilioDoenca Then TRABALHOU = TRABALHOU + DiasAuxilioDoenca - diainiciocessao
                                        If TRABALHOU > 30 Then TRABALHOU = 30
                                    End If
                                End If

                                ' The comparison with 1 is numeric against the Atividade text. For
                                ' a dismissed employee, the days worked run from the return to the
                                ' dismissal: a return on day 10 and dismissal on day 20 give 10,
                                ' or 11 if the dismissal day was worked.
                                If ObjAState.Tipo = 2 And funcionarioAtual.Atividade = 1 Then
                                    If Not IsDate(funcionarioAtual.DataDemissao) Then
                                        ' The user is warned, and False stops the calculation for
                                        ' this employee, leaving the counters as they are at this
                                        ' point.
                                        MsgBox("Data de demissão do funcionário " & funcionarioAtual.Codigo & "-" & funcionarioAtual.Nome & " inválida!", MsgBoxStyle.Information)
                                        Return False
                                    Else
                                        TRABALHOU = Day(funcionarioAtual.DataDemissao) - Day(ObjAState.Retorno)
                                        If funcionarioAtual.DiaDesligamentoTrabalhado Then TRABALHOU = TRABALHOU + 1
                                    End If
                                End If
                            End If

                            ' DiasAfast15NaoTrib gets the full length of the leave in days, from
                            ' start to return, when the return falls on or before the current
                            ' month-end boundary.
                            If empresa.Prim15DiaNaoTrib Then
                                If ObjAState.Retorno <= Buscadata16 Then
                                    DiasAfast15NaoTrib = DateDiff("d", ObjAState.Inicio, ObjAState.Retorno)
                                End If
                            End If
                        End If


                        ' The leave starts inside the month. The first branch handles returns
                        ' after the month end, and the check further down handles returns on or
                        ' before it.
                        If ObjAState.Inicio >= BuscaData AndAlso (ObjAState.Inicio <= Buscadata16) Then
                            If ObjAState.Retorno.HasValue AndAlso ObjAState.Retorno.Value.Date > Buscadata16 Then

                                If ObjAState.Tipo = 2 AndAlso TRABALHOU <> 0 Then   '### periodo em que o funcionario teve afastamento iniciado ou entrou no mês extraido

                                    ' valor1 is the number of days from the start day to day 30. A
                                    ' type-2 leave starting on day 21 removes 30 - 20 = 10 days,
                                    ' and the result is floored at 0.
                                    Dim valor1 = 30 - (((ObjAState.Inicio.Day - 1)))
                                    If ObjAState.CodigoMotivo <> "50" And ObjAState.CodigoMotivo <> "13" Then
                                        TRABALHOU -= valor1
                                        If TRABALHOU < 0 Then TRABALHOU = 0
                                    End If
                                    If ProcurarMat Then
                                        If TRABALHOU < DiasAuxilioDoenca Then
                                            TRABALHOU += DiasAuxilioDoenca
                                        End If
                                    End If

                                    Dim AfastRetTemp = (New Business.AfastamentoBusiness).VerificaAfastamentoData(ObjAState.Funcionario, ObjAState.Inicio)
                                    If Not empresa.LicencaSaude And empresa.AuxilioDoenca <> "Sim" And AfastRetTemp IsNot Nothing Then
                                        ' Declared without a type, so DiasAfastRet starts as
                                        ' Nothing, which late-bound arithmetic treats as zero when
                                        ' the condition below skips the assignment.
                                        Dim DiasAfastRet

                                        ' Days from earlier linked leaves are computed as in the
                                        ' block above, but here they are subtracted from TRABALHOU
                                        ' instead of offsetting the employer-paid period.
                                        If Not empresa.DiasTrabalhados Or AfastRetTemp.CodigoMotivo <> "40" Then
                                            Dim DataCalculoAfast As Date = DateSerial(Ano, Mes, 1)
                                            Dim DataCalculoAfast16 As Date = DateSerial(Ano, Mes + 1, 0)

                                            Dim DataCalculoAfastRat As Date = DateSerial(Ano, Mes, 0)

                                            If AfastRetTemp.Retorno > DataCalculoAfastRat Then
                                                Buscadata16 = DataCalculoAfastRat
                                            Else
                                                Buscadata16 = AfastRetTemp.Retorno
                                            End If

                                            DiasAfastRet = DateDiff("d", AfastRetTemp.Inicio, Buscadata16)
                                        End If

                                        Dim AfastRetTemp1 As Business.Afastamento = (New Business.AfastamentoBusiness).VerificaAfastamentoData(ObjAState.Funcionario, AfastRetTemp.Inicio)

                                        If AfastRetTemp1 IsNot Nothing Then
                                            If AfastRetTemp1.Retorno > DateSerial(Year(AfastRetTemp1.Retorno), Month(AfastRetTemp1.Retorno), 0) Then
                                                Buscadata16 = DateSerial(Year(AfastRetTemp1.Retorno), Month(AfastRetTemp1.Retorno), 0)
                                            Else
                                                Buscadata16 = AfastRetTemp1.Retorno
                                            End If
                                            DiasAfastRet += DateDiff("d", AfastRetTemp1.Inicio, Buscadata16)
                                        End If

                                        TRABALHOU = TRABALHOU - DiasAfastRet
                                    End If
                                Else
                                    ' A type-1 leave from day 21 into the next month counts 31 -
                                    ' 21 = 10 days. These are added to anything already counted.
                                    If ObjAState.Tipo = 1 Then
                                        If TRABALHOU = 0 Then
                                            TRABALHOU = 31 - CDbl(Mid((ObjAState.Inicio), 1, 2))
                                        Else
                                            Dim TrabalhouDias = TRABALHOU
                                            TRABALHOU = 31 - CDbl(Mid((ObjAState.Inicio), 1, 2))
                                            TRABALHOU = TRABALHOU + TrabalhouDias
                                        End If
                                    End If


                                    ' For type 2, only the days before the start are worked, which
                                    ' overwrites the earlier value. A start on day 21 gives 20.
                                    If ObjAState.Tipo = 2 Then TRABALHOU = CDbl(Mid((ObjAState.Inicio), 1, 2)) - 1

                                    ' Days before an admission in this month are also removed.
                                    ' With admission on day 5 and a leave from day 21, the result
                                    ' is 20 - 5 + 1 = 16.
                                    If ObjAState.Tipo = 2 AndAlso Year(funcionarioAtual.DataAdmissao) = Ano AndAlso Month(funcionarioAtual.DataAdmissao) = Mes Then
                                        TRABALHOU = TRABALHOU - Day(funcionarioAtual.DataAdmissao) + 1
                                    End If

                                    ' The ProcurarMat rule replaces the result with the days
                                    ' before the start plus the employer-paid sick days, except
                                    ' for motive 22, and caps it at 30.
                                    If ProcurarMat Then
                                        TRABALHOU = CDbl(Mid(ObjAState.Inicio, 1, 2)) - 1
                                        If ObjAState.CodigoMotivo <> "22" Then
                                            TRABALHOU = TRABALHOU + DiasAuxilioDoenca
                                        End If
                                        If TRABALHOU > 30 Then TRABALHOU = 30
                                    End If

                                End If
                            End If
                            ' Return on or before the month-end boundary. Type 1 adds the leave
                            ' span, so a start on day 5 and a return on day 15 add 10 days.
                            If ObjAState.Retorno <= Buscadata16 Then
                                If ObjAState.Tipo = 1 Then
                                    If TRABALHOU = 0 Then
                                        TRABALHOU = DateDiff("d", ObjAState.Inicio, ObjAState.Retorno)
                                    Else
                                        Dim TrabalhouDias = TRABALHOU
                                        TRABALHOU = DateDiff("d", ObjAState.Inicio, ObjAState.Retorno)
                                        TRABALHOU = TRABALHOU + TrabalhouDias
                                    End If
                                End If
                                ' A TipoCalc of "REC" removes the span plus one day for type-2
                                ' leaves. The same day-5 to day-15 leave removes 11 days.
                                If TipoCalc = "REC" Then
                                    If ObjAState.Tipo = 2 Then
                                        TRABALHOU = TRABALHOU - DateDiff("d", ObjAState.Inicio, ObjAState.Retorno) - 1
                                    End If
                                Else
                                    ' afas1 is the first motive-1 leave of the employee in list
                                    ' order. Whether it exists chooses between the plain
                                    ' subtraction and the motive-1 handling below.
                                    Dim afas1 = (From it In afastamentoList
                                                Where it.Funcionario = funcionarioAtual.Codigo And it.CodigoMotivo = "1"
                                                Select it).FirstOrDefault
                                    If afas1 Is Nothing Then
                                        If ObjAState.Tipo = 2 Then
                                            If TRABALHOU > 0 Then
                                                TRABALHOU = TRABALHOU - DateDiff("d", ObjAState.Inicio, ObjAState.Retorno)
                                            Else
                                                ' When nothing has been counted yet, the month
                                                ' starts from 30. A 10-day type-2 leave then leaves
                                                ' 20.
                                                TRABALHOU = 30 - DateDiff("d", ObjAState.Inicio, ObjAState.Retorno)
                                            End If
                                        End If
                                        ' Months and years of the commission start and end. They
                                        ' are 0 when the dates are missing, so the comparison
                                        ' below cannot match.
                                        Dim iniCom As Integer = If(IsDate(funcionarioAtual.InicioComissao), Month(funcionarioAtual.InicioComissao), 0)
                                        Dim iniComAno As Integer = If(IsDate(funcionarioAtual.InicioComissao), Year(funcionarioAtual.InicioComissao), 0)
                                        Dim fimCom As Integer = If(IsDate(funcionarioAtual.FimComissao), Month(funcionarioAtual.FimComissao), 0)
                                        Dim fimComano As Integer = If(IsDate(funcionarioAtual.FimComissao), Year(funcionarioAtual.FimComissao), 0)
                                        ' And binds tighter than Or, so this tests whether the
                                        ' payroll month is the commission's start month or its end
                                        ' month. DiasAfastRat receives the leave days that fall
                                        ' inside the commission period.
                                        If (funcionarioAtual.CalculaComissionada) And ((Mes = iniCom) And iniComAno = Ano Or (Mes = fimCom And fimComano = Ano)) Then
                                            If ObjAState.Retorno > funcionarioAtual.InicioComissao And Mes = iniCom And iniComAno = Ano Then
                                                If ObjAState.Inicio > funcionarioAtual.InicioComissao Then
                                                    DiasAfastRat = DateDiff("d", ObjAState.Inicio, ObjAState.Retorno)
                                                Else '  entou no mês de inicio de comissao então considera o dia do incio da comissionada
                                                    DiasAfastRat = DateDiff("d", funcionarioAtual.InicioComissao, ObjAState.Retorno)
                                                End If
                                            ElseIf Mes = fimCom And fimComano = Ano Then
                                                If ObjAState.Inicio < funcionarioAtual.FimComissao Then
                                                    If ObjAState.Retorno < funcionarioAtual.FimComissao Then
                                                        DiasAfastRat = DateDiff("d", ObjAState.Inicio, ObjAState.Retorno)
                                                    Else
                                                        DiasAfastRat = DateDiff("d", ObjAState.Inicio, funcionarioAtual.FimComissao)
                                                    End If
                                                End If
                                            End If
                                        End If
                                        ' RetornoAfast keeps this leave's span in the local
                                        ' declared before the loop, where the motive-1 branch can
                                        ' add it to DiasAfast.
                                        RetornoAfast = DateDiff("d", ObjAState.Inicio, ObjAState.Retorno)

                                        If ProcurarMat Then
                                            If ObjAState.CodigoMotivo <> "22" Then
                                                TRABALHOU = TRABALHOU + DiasAuxilioDoenca
                                            End If
                                            If TRABALHOU > 30 Then TRABALHOU = 30
                                        End If

                                    Else
                                        ' A motive-1 leave starting after the first of the month
                                        ' counts toward DiasAfast, and the days worked become 30
                                        ' minus that total. For example, a 10-day leave gives 20.
                                        If afas1.Inicio > BuscaData Then
                                            If ObjAState.Tipo = 2 Then
                                                Dim iniCom As Integer = If(IsDate(funcionarioAtual.InicioComissao), Month(funcionarioAtual.InicioComissao), 0)
                                                Dim iniComAno As Integer = If(IsDate(funcionarioAtual.InicioComissao), Year(funcionarioAtual.InicioComissao), 0)
                                                Dim fimCom As Integer = If(IsDate(funcionarioAtual.FimComissao), Month(funcionarioAtual.FimComissao), 0)
                                                Dim fimComano As Integer = If(IsDate(funcionarioAtual.FimComissao), Year(funcionarioAtual.FimComissao), 0)

                                                ' Same commission-month test as above.
                                                ' DiasAfastComissao receives the motive-1 leave days
                                                ' that overlap the commission period.
                                                If (funcionarioAtual.CalculaComissionada) And ((Mes = iniCom) And (iniComAno = Ano) Or (Mes = fimCom) And (fimComano = Ano)) Then
                                                    If afas1.Retorno > funcionarioAtual.InicioComissao And Month(funcionarioAtual.InicioComissao) = Mes And Year(funcionarioAtual.InicioComissao) = Ano Then
                                                        If afas1.Inicio > funcionarioAtual.InicioComissao Then
                                                            DiasAfastComissao = DateDiff("d", afas1.Inicio, afas1.Retorno)
                                                        Else
                                                            DiasAfastComissao = DateDiff("d", funcionarioAtual.InicioComissao, afas1.Retorno)
                                                        End If
                                                    Else
                                                        If afas1.Inicio < funcionarioAtual.FimComissao And Month(funcionarioAtual.FimComissao) = Mes And Year(funcionarioAtual.FimComissao) = Ano Then
                                                            If afas1.Retorno < funcionarioAtual.FimComissao Then
                                                                DiasAfastComissao = DateDiff("d", afas1.Inicio, afas1.Retorno)
                                                            Else
                                                                DiasAfastComissao = DateDiff("d", afas1.Inicio, funcionarioAtual.FimComissao)
                                                            End If
                                                        End If
                                                    End If
                                                    DiasAfastComissao += DiasAfastRat
                                                End If
                                                If DiasAfast <> 0 Then
                                                    DiasAfast += DateDiff("d", afas1.Inicio, afas1.Retorno)
                                                Else
                                                    DiasAfast = DateDiff("d", afas1.Inicio, afas1.Retorno)
                                                End If
                                                DiasAfast += RetornoAfast
                                                TRABALHOU = 30 - DiasAfast
                                                ' With ProcurarMat, the leave days are added back:
                                                ' all of them when fewer than the sick-aid days,
                                                ' otherwise only those beyond that limit.
                                                If ProcurarMat Then
                                                    If DiasAfast < DiasAuxilioDoenca Then
                                                        TRABALHOU = TRABALHOU + DiasAfast
                                                    Else
                                                        TRABALHOU = TRABALHOU + (DiasAfast - DiasAuxilioDoenca)
                                                    End If
                                                End If
                                            End If
                                        Else
                                            If ObjAState.Tipo = 2 Then
                                                If ObjAState.Retorno.HasValue Then
                                                    Dim BuscaDiaRet As Date = ObjAState.Retorno
                                                    ' This counts the days from the first of the month
                                                    ' up to the return day, inclusive, so a return on
                                                    ' day 10 gives 10. The week-start argument has no
                                                    ' effect for a day interval.
                                                    Dim diadafolha = CInt(DateDiff(DateInterval.Day, BuscaData.Date, BuscaDiaRet.Date, FirstDayOfWeek.Sunday)) + 1
                                                    If diadafolha < 0 Then diadafolha = 0
                                                    If TRABALHOU <> 0 Then
                                                        TRABALHOU -= diadafolha
                                                    Else
                                                        TRABALHOU = 30 - diadafolha
                                                    End If
                                                    If TRABALHOU < 0 Then TRABALHOU = 0
                                                    If TRABALHOU > 30 Then TRABALHOU = 30

                                                Else
                                                    TRABALHOU = 0
                                                End If
                                            End If
                                        End If
                                    End If

                                End If
                            End If

                        End If
                    Else
                        If ObjAState.Retorno > Buscadata16 Or ObjAState.Inicio < BuscaData Then
                            If ObjAState.Tipo = 1 Then TRABALHOU = 30
                            If ObjAState.Tipo = 2 Then TRABALHOU = 0
                        End If
                        If ObjAState.Inicio >= BuscaData And ObjAState.Inicio <= Buscadata16 Then
                            If ObjAState.Tipo = 1 Then TRABALHOU = 30 - CDbl(Mid((ObjAState.Inicio), 1, 2))
                            If ObjAState.Tipo = 2 Then
                                If TRABALHOU = 0 Then
                                    TRABALHOU = CDbl(Mid((ObjAState.Inicio), 1, 2)) - 1
                                Else
                                    TRABALHOU = TRABALHOU - CDbl(Mid((ObjAState.Inicio), 1, 2)) - 1
                                End If
                            End If
                        End If
                    End If

                    ' The yyyyMM strings are compared as text. The leave must start in or before
                    ' the payroll month and end in or after it, and must not return on day 1 of
                    ' month Mes. For Mes = 3, a return string of "0301" is excluded.
                    If ObjAState.Retorno.HasValue AndAlso (Year(ObjAState.Inicio) & Month(ObjAState.Inicio).ToString.PadLeft(2, "0"c) <= Ano & Mes.ToString.PadLeft(2, "0"c) _
                        And Year(ObjAState.Retorno) & Month(ObjAState.Retorno).ToString.PadLeft(2, "0"c) >= Ano & Mes.ToString.PadLeft(2, "0"c) _
                        And Month(ObjAState.Retorno).ToString.PadLeft(2, "0"c) & Day(ObjAState.Retorno).ToString.PadLeft(2, "0"c) <> Mes.ToString.PadLeft(2, "0"c) & "01") Then

                        If ImprimeMesesAuxdoenca = "Sim" OrElse empresa.LicencaSaude Then
                            ' The sick-aid period ends at the dismissal date when that is a valid
                            ' date, and at the leave's return otherwise.
                            Buscadias_auxdoenca(ObjAState.Inicio, CDate(IIf(IsDate(funcionarioAtual.DataDemissao), funcionarioAtual.DataDemissao, ObjAState.Retorno)), ObjAState.CodigoMotivo, DiasAuxilioDoenca, funcionarioAtual)
                        End If
                        If empresa.LicencaSaude Or ImprimeMesesAuxdoenca = "Sim" Then
                            BuscaDiasAuxdoencaIninterrupto(ObjAState.Inicio, ObjAState.Retorno, ObjAState.CodigoMotivo, DiasAuxilioDoenca, funcionarioAtual)
                        End If
                        ' With health leave enabled, the count already in DiasAfast is copied into
                        ' DiasSaude. The copy survives the reset of DiasAfast near the end.
                        If empresa.LicencaSaude Then
                            LicencaSaude = "S"
                            DiasSaude = DiasAfast
                            DiasSaudeComissao = DiasAfastComissao
                        End If
                        If ImprimeMeses = "Sim" Then
                            BuscaDiasAuxdoencaIntegral(ObjAState.Inicio, ObjAState.Retorno, ObjAState.CodigoMotivo)
                        End If

                        If ObjAState.CodigoMotivo = "50" Or ObjAState.CodigoMotivo = "13" Then
                            Trab = TRABALHOU
                            If ObjAState.CodigoMotivo = "50" Then
                                LicencaMaternidade = "S"
                            Else
                                ProMaternidade = "S"
                            End If
                            If ObjAState.Tipo = 2 And Year(funcionarioAtual.DataAdmissao) = Ano And Month(funcionarioAtual.DataAdmissao) = Mes Then
                                If TRABALHOU <> 0 Then
                                    DiasMaternidade = TRABALHOU - Day(funcionarioAtual.DataAdmissao) + 1
                                Else
                                    wkDIA = Date.DaysInMonth(Ano, Mes)
                                    DiasMaternidade = wkDIA - Day(funcionarioAtual.DataAdmissao) + 1
                                End If
                                Trab = TRABALHOU
                                LicencaMaternidade = "S"
                                DiasAfast = DiasMaternidade
                            End If
                        End If

                        If ObjAState.CodigoMotivo = "50" Then
                            If TRABALHOU = 0 Then
                                If funcionarioAtual.Atividade = 1 Then
                                    If Month(ObjAState.Retorno) = Mes And Year(ObjAState.Retorno) = Ano Then
                                        DiasMaternidade = IIf(Day(funcionarioAtual.DataDemissao) > Day(ObjAState.Retorno) - 1, Day(ObjAState.Retorno) - 1, Day(funcionarioAtual.DataDemissao))
                                    Else
                                        DiasMaternidade = Day(funcionarioAtual.DataDemissao)
                                    End If
                                Else
                                    If Month(ObjAState.Retorno) = Mes And Year(ObjAState.Retorno) = Ano Then
                                        DiasMaternidade = Day(ObjAState.Retorno) - 1
                                    ElseIf Month(ObjAState.Inicio) = Mes And Year(ObjAState.Inicio) = Ano Then
                                        DiasMaternidade = DiasAfast
                                    Else
                                        DiasMaternidade = 30
                                    End If
                                End If
                            Else
                                DiasMaternidade = 30 - TRABALHOU
                            End If
                        End If

                        If ObjAState.CodigoMotivo = "50" Then
                            If diaeleicao <> 0 And ObjAState.CodigoMotivo = "50" Then
                                DiasMaternidade = diaeleicao
                                TRABALHOU = TRABALHOU - DiasMaternidade
                                If DiasAfast <> 0 And DiasSaude = 0 And empresa.LicencaSaude Then
                                    DiasSaude = DiasAfast
                                    DiasSaudeComissao = DiasAfastComissao
                                End If
                            End If
                        End If

                        If ObjAState.CodigoMotivo = "50" And movativa Then
                            DiasMaternidade = TRABALHOU
                            TRABALHOU = 0
                        End If

                        If ObjAState.CodigoMotivo = "13" Then
                            If TRABALHOU <> 0 Then
                                If diaeleicao <> 0 Then
                                    DiasProMaternidade = diaeleicao
                                Else
                                    DiasProMaternidade = 30 - TRABALHOU
                                End If
                            End If
                        End If

                        If ObjAState.CodigoMotivo = "13" Then
                            If diaeleicao <> 0 And ObjAState.CodigoMotivo = "13" Then
                                DiasProMaternidade = diaeleicao
                                If DiasAfast <> 0 And DiasSaude = 0 Then
                                    DiasSaude = DiasAfast
                                    DiasSaudeComissao = DiasAfastComissao
                                End If
                            End If
                        End If

                        If ObjAState.CodigoMotivo = "13" And movativa Then
                            DiasProMaternidade = TRABALHOU
                            TRABALHOU = 0
                        End If

                        ' Applies to motives 40, 10 and 20 when the sick-aid flag is set and fewer
                        ' than 30 days were worked. Under integral sick aid, the leave days become
                        ' 30 minus the days worked.
                        If AuxilioDoenca = "S" And TRABALHOU < 30 And (ObjAState.CodigoMotivo = "40" Or ObjAState.CodigoMotivo = "10" Or ObjAState.CodigoMotivo = "20") Then
                            If ImprimeMeses = "Sim" Then
                                DiasAfast = 30 - TRABALHOU
                                AuxilioDoenca = "S"
                            End If
                        End If

                        If ObjAState.CodigoMotivo = "13" And TRABALHOU < 30 Then
                            If diaeleicao <> 0 Then
                                DiasProMaternidade = diaeleicao
                                ProMaternidade = "S"
                            Else
                                DiasProMaternidade = 30 - TRABALHOU
                                ProMaternidade = "S"
                            End If
                        End If
                    End If
                End If
            End If
            ' MotAfast ends up holding the motive of the last leave visited, which is the
            ' latest-starting one. The checks after the loop read it.
            If ObjAState.CodigoMotivo IsNot Nothing Then
                MotAfast = ObjAState.CodigoMotivo
            Else
                MotAfast = 0
            End If
        Next

        ' For a dismissed RPPS employee under integral sick aid, a latest motive-70 leave that
        ' returns in the payroll month zeroes the days worked.
        If (funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS) And funcionarioAtual.Atividade = "1" And (ImprimeMeses = "Sim") Then
            Dim afas1 = (From it In afastamentoList
                            Where it.Funcionario = funcionarioAtual.Codigo And it.CodigoMotivo = "70"
                            Order By it.Inicio Descending
                            Select it).FirstOrDefault
            If afas1 IsNot Nothing Then
                If Year(afas1.Retorno) = Ano And Month(afas1.Retorno) = Mes And afas1.CodigoMotivo = 70 Then TRABALHOU = 0
            End If
        End If
        ' For items marked as work-accident sick aid, the sick-aid flag is cleared unless the last
        ' motive is 13, 10, 50 or 20. Total is zeroed when no days were worked.
        If AuxilioDoenca = "S" And (itemAtual IsNot Nothing AndAlso itemAtual.AuxDoencaAcidTrabalho) Then
            If MotAfast <> "13" And MotAfast <> "10" And MotAfast <> "50" _
                And MotAfast <> "20" Then
                AuxilioDoenca = ""
                If TRABALHOU = 0 Then Total = 0
            End If
        End If
        ' Items paid in full, outside the "REC" calculation and outside table "42", always count
        ' the whole 30-day month.
        If itemAtual IsNot Nothing AndAlso (itemAtual.ValorIntegral = True And TipoCalc <> "REC" And itemAtual.CodigoTabela <> "42") Then
            TRABALHOU = 30
        End If
        ' Without company sick aid, the leave and commission-leave counts and the sick-aid flag
        ' are cleared so later payroll steps do not use them.
        If ImprimeMesesAuxdoenca <> "Sim" Then
            DiasAfast = 0
            DiasAfastComissao = 0
            AuxilioDoenca = ""
        End If

        ' When maternity and pro-maternity days together cover the 30-day month, no days are
        ' worked.
        If DiasMaternidade + DiasProMaternidade = 30 Then
            TRABALHOU = 0
        End If

        ' The "basecalcular" screen, and the "calcular" screen when called from "calculorescisao"
        ' or "ccalculo", always use the full 30 days.
        If gbtela = "basecalcular" Then TRABALHOU = 30

        If gbtela = "calcular" And (gbtela_aux = "calculorescisao" Or gbtela_aux = "ccalculo") Then
            TRABALHOU = 30
        End If

        ' The suspension discount is applied last of all, then the result is clamped to 0..30 so
        ' the overrides above cannot leave it outside the month.
        TRABALHOU = DescontarSuspensaoDisciplinar(funcionarioAtual, TRABALHOU)
        If TRABALHOU < 0 Then TRABALHOU = 0
        If TRABALHOU > 30 Then TRABALHOU = 30

        Return True

    End Function
End Class

' Builds one employee's series of multi-year acquisition periods, from admission or a configured
' start date up to the processing year or dismissal year, and stores each period in
' TbLicencaPremio with its end date, payment limit, unjustified absences and days away.
' BuscaAquisitivo loads the employee record keyed by codigo. It then uses ChapaGlobal and the
' [Shared] company, firm, year and month to query and write rows, with every SQL statement built
' by string concatenation. Periods are chained: from the second one on, each start is read back
' from the latest stored start, so rows must be written in loop order. A leave record from afpai99
' can shift or truncate a period, and an optional suspension window moves dates forward. Finally,
' rows starting after the year following the final year are deleted.
Imports Business

Partial Public Class FrmLotacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns no value; its work is the rows it writes. It needs the form's codigo and ChapaGlobal
    ''' to be set before the call. Any exception is caught and discarded, so the routine just stops
    ''' where it failed.
    ''' </summary>
    Public Function BuscaAquisitivo()

        Dim limitePagamento As Object
        Dim Dtadmissao As Object
        Dim DtInicio As Object
        Dim DtRetorno As Object
        Dim DtAquisitivoInicial As Object
        Dim DtAquisitivoFinal As Object
        Dim DtRetornoParc As Object
        Dim DtRetornoPremio As Date
        Dim Natureza As Object
        Dim diasSuspensao As Object
        Dim DIAS_LP As Object
        Dim DIAS_LP0 As Object
        Dim anofinal As Object
        Dim Saldo As Object
        Dim AquisitivoFinal As Object
        Dim tempo As Object
        Dim diassaldo As Object
        Dim DtInicioPremio As Object
        Dim isertok As Boolean
        Dim AquisitivoPremio As Object
        Dim TotalPremio As Integer
        Dim TEMPO_LP0 As Object
        Dim AuxSoma As String
        Dim data2020 As Date
        Dim vdatafinal As Date
        Try
1:
            Dim oLotacaoHistorico As Business.LotacaoHistorico = New Business.LotacaoHistoricoBusiness().VerificaFuncionario(codigo)
            If Not IsDate(oLotacaoHistorico.DTAADMISSAO) Then
                MsgBox("Data de admissão do funcionário " & codigo & "-" & oLotacaoHistorico.Digito & " " & oLotacaoHistorico.Nome & " não encontrada!", vbInformation)
                Exit Function
            Else

                ' AuxSoma "S" lets a type 2 leave restart the period from the leave's return date
                ' further down.
                If oLotacaoHistorico.LPAlteraPeriodo = True Then
                    AuxSoma = "S"
                Else
                    AuxSoma = ""
                End If
                ' The final year is the dismissal year when a dismissal date exists and ATIVID is
                ' "1", capped at [Shared].Ano; otherwise it is [Shared].Ano.
                If IsDate(oLotacaoHistorico.DTDEMISSAO) And oLotacaoHistorico.ATIVID = "1" Then
                    anofinal = Year(oLotacaoHistorico.DTDEMISSAO)

                    If anofinal > [Shared].Ano Then
                        anofinal = [Shared].Ano
                    End If
                Else
                    anofinal = [Shared].Ano
                End If

                ' The count starts at DataInicioLP only when that date exists and is later than
                ' admission; otherwise it starts at admission.
                If oLotacaoHistorico.DTAADMISSAO < oLotacaoHistorico.DataInicioLP And Not IsNothing(oLotacaoHistorico.DataInicioLP) Then
                    DtAquisitivoInicial = oLotacaoHistorico.DataInicioLP
                    tempo = CShort(Format(oLotacaoHistorico.DataInicioLP, "yyyy"))
                    ' The quotient can be fractional, e.g. anofinal 2024, start year 2010,
                    ' TEMPO_LP 5 gives 14/5 = 2.8 periods; a result of zero still yields one
                    ' period.
                    TEMPO_LP0 = (anofinal - tempo) / oLotacaoHistorico.TEMPO_LP
                    If TEMPO_LP0 = 0 Then
                        TEMPO_LP0 = 1
                    End If
                Else
                    DtAquisitivoInicial = oLotacaoHistorico.DTAADMISSAO
                    tempo = CShort(Format(oLotacaoHistorico.DTAADMISSAO, "yyyy"))
                    ' With TEMPO_LP zero the division is skipped, TEMPO_LP0 stays unset and the
                    ' zero check below raises it to one.
                    If oLotacaoHistorico.TEMPO_LP <> 0 Then
                        TEMPO_LP0 = (anofinal - tempo) / oLotacaoHistorico.TEMPO_LP
                    End If
                    If TEMPO_LP0 = 0 Then
                        TEMPO_LP0 = 1
                    End If
                End If
                ' Rounds a fractional count up by using the text form with its comma decimal
                ' separator: "2,8" keeps the integer part 2 and adds 1, giving 3 periods.
                If InStr(TEMPO_LP0, ",", CompareMethod.Binary) > 0 Then
                    Dim verificacao As Object = Split(TEMPO_LP0, ",")

                    Dim verificacao2 As Object = verificacao(0)
                    TEMPO_LP0 = CShort(verificacao2) + 1
                End If
2:
                ' TotalPremio is the number of rows already stored for this employee; zero means
                ' generation starts fresh.
                TotalPremio = New Business.TbLicencaPremioBusiness().VerificaTbLicencaPremio(ChapaGlobal)
                If TotalPremio > 0 Then
                    If TotalPremio >= TEMPO_LP0 Then
                        ' When more rows exist than the periods needed plus one, rows whose start
                        ' year lies beyond the final year are removed first.
                        If TotalPremio > TEMPO_LP0 + 1 Then
                            isertok = New Business.TbLicencaPremioBusiness().Delete("delete FROM TbLicencaPremio WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & ChapaGlobal & "  and (year(aquisitivoinicial) >  (" & anofinal & "))")
                        End If

                    End If
                    Dim loTbLicencaPremio As Business.TbLicencaPremio = New Business.TbLicencaPremioBusiness().VerificaLicencaPremio("SELECT AquisitivoInicial FROM TbLicencaPremio WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & ChapaGlobal)
                    AquisitivoPremio = loTbLicencaPremio.AquisitivoInicial
                    ' If the stored first start differs from the start computed here, nothing is
                    ' generated and control jumps to the final cleanup.
                    If AquisitivoPremio <> DtAquisitivoInicial Then
                        GoTo saidapremio
                    End If
                End If
                ' One pass per period. The first pass uses DtAquisitivoInicial as computed; later
                ' passes derive the start from the table.
                For DIAS_LP0 = 1 To TEMPO_LP0 Step 1

                    If DIAS_LP0 > 1 Then
                        ' The next start is the latest stored start plus TEMPO_LP years, so the
                        ' previous pass must have inserted its row.
                        Dim carregalastdate As Business.TbLicencaPremio = New Business.TbLicencaPremioBusiness().VerificaLicencaPremio("SELECT Max(AquisitivoInicial) as AquisitivoInicial FROM TbLicencaPremio where CODEMP = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & ChapaGlobal)
                        Dim dia As Object = Mid(carregalastdate.AquisitivoInicial, 1, 2)
                        Dim mes As Object = Mid(carregalastdate.AquisitivoInicial, 4, 2)
                        Dim ano As Object = CShort(Mid(carregalastdate.AquisitivoInicial, 7, 4))
                        Dim datanova = DateSerial(ano + oLotacaoHistorico.TEMPO_LP, mes, dia)
                        DtAquisitivoInicial = datanova
                        ' Ends the loop once the latest stored start year equals anofinal +
                        ' TEMPO_LP.
                        If ano = anofinal + oLotacaoHistorico.TEMPO_LP Then Exit For

                    End If

                    ' Splits the start date by text position, which assumes its string form is
                    ' day/month/four-digit year.
                    Dim dia1 As Object = Mid(DtAquisitivoInicial, 1, 2)
                    Dim mes1 As Object = Mid(DtAquisitivoInicial, 4, 2)
                    Dim ano1 As Object = CShort(Mid(DtAquisitivoInicial, 7, 4))

                    ' DateSerial normalises day 0 to the previous month's last day, e.g. start
                    ' 01/03/2010 with TEMPO_LP 5 ends on 28/02/2015.
                    DtAquisitivoFinal = DateSerial(ano1 + oLotacaoHistorico.TEMPO_LP, mes1, dia1 - 1)

                    dia1 = Mid(DtAquisitivoInicial, 1, 2)
                    mes1 = Mid(DtAquisitivoInicial, 4, 2)
                    ano1 = CShort(Mid(DtAquisitivoInicial, 7, 4))

                    ' The payment limit is TEMPO_LP + 1 years ahead, one month earlier: start
                    ' 15/03/2010 with TEMPO_LP 5 gives 15/02/2016; month 0 rolls back to December.
                    limitePagamento = DateSerial(ano1 + (oLotacaoHistorico.TEMPO_LP + 1), mes1 - 1, dia1)
                    Dtadmissao = DtAquisitivoInicial
                    AquisitivoFinal = DtAquisitivoFinal

                    ' At least one item with table code '27' must exist for the current year and
                    ' month, or the routine stops with a message.
                    Dim contaitemlicenca As Integer = New Business.ItemBusiness().CountItem("SELECT count(CODVENDES) FROM AFPAI03 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CODTAB = '27'")
                    If contaitemlicenca = 0 Then
                        MsgBox("Não foi encontrado nenhum item com código de tabela (27 - Falta), se já existe um item de (Falta) criado apenas altere o código de tabela para (27 - Falta)!", MsgBoxStyle.Information)
                        Exit Function
                    End If
                    Dim contafaltas As Integer = New Business.FaltasBusiness().CountFaltas("SELECT COUNT(*) FROM FALTAS")
                    If contafaltas = 0 Or contafaltas > 0 Then
                    Else
                        MsgBox("A tabela faltas não foi encontrada, contate o suporte da MILELOR Informática! obrigado.", MsgBoxStyle.Critical)
                        Exit Function
                    End If

                    ' Sums type 2 absence days whose start falls in [start, end) and whose return
                    ' falls in (start, end]; a null sum becomes zero.
                    Dim buscafaltas As Business.Faltas = New Business.FaltasBusiness().BuscaFaltas("SELECT SUM(DIAS) FROM FALTAS WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & ChapaGlobal & " AND TIPOFALTA = 2" & " AND INICIO >= '" & Format(Dtadmissao, "MM/dd/yyyy") & "' AND INICIO < '" & Format(AquisitivoFinal, "MM/dd/yyyy") & "'" & " AND RETORNO <= '" & Format(AquisitivoFinal, "MM/dd/yyyy") & "' AND RETORNO > '" & Format(Dtadmissao, "MM/dd/yyyy") & "'")
                    If IsNothing(buscafaltas.Dias) Then
                        diassaldo = 0
                    Else
                        diassaldo = buscafaltas.Dias
                    End If
                    DtAquisitivoInicial = DtAquisitivoInicial
                    DtAquisitivoFinal = DtAquisitivoFinal
                    limitePagamento = limitePagamento
                    ' Days away are counted afresh for each period.
                    DIAS_LP = 0

                    ' Reads a single non-excluded leave record for the employee; its Licenca value
                    ' decides how the period is affected.
                    Dim loAfastamentoAuxilio As Business.Afastamento = New Business.AfastamentoBusiness().VerificaAuxilioLotacao("SELECT Licenca, Inicio, Retorno  FROM afpai99 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & ChapaGlobal & " AND   Exclusao is null order by codigo")
                    If loAfastamentoAuxilio IsNot Nothing Then
                        If loAfastamentoAuxilio.Licenca = 1 Then
                        End If
                        If loAfastamentoAuxilio.Licenca = 2 Then
                            If loAfastamentoAuxilio.Inicio >= DtAquisitivoInicial And loAfastamentoAuxilio.Retorno <= DtAquisitivoFinal Then

                                DIAS_LP = DIAS_LP + DateDiff(Microsoft.VisualBasic.DateInterval.Day, loAfastamentoAuxilio.Inicio, Convert.ToDateTime(loAfastamentoAuxilio.Retorno))

                            End If
                            ' For an overlapping leave, the days are clipped to the period: the
                            ' start is moved up to the period start, and a missing or later return
                            ' is cut to the period end.
                            If (IsNothing(loAfastamentoAuxilio.Retorno) Or loAfastamentoAuxilio.Retorno > CDate(DtAquisitivoInicial)) And loAfastamentoAuxilio.Inicio <= CDate(DtAquisitivoFinal) Then
                                If loAfastamentoAuxilio.Inicio < DtAquisitivoInicial Then
                                    DtInicio = DtAquisitivoInicial
                                Else
                                    DtInicio = loAfastamentoAuxilio.Inicio
                                End If
                                If IsNothing(loAfastamentoAuxilio.Retorno) Or loAfastamentoAuxilio.Retorno > DtAquisitivoFinal Then
                                    DtRetornoParc = DtAquisitivoFinal
                                Else
                                    DtRetornoParc = loAfastamentoAuxilio.Retorno
                                End If
                                DIAS_LP = DIAS_LP + DateDiff(Microsoft.VisualBasic.DateInterval.Day, DtInicio, DtRetornoParc)
                            End If
                            ' When days were counted and AuxSoma is "S", the period restarts on
                            ' the return date with a new end and payment limit.
                            If DIAS_LP > 0 And AuxSoma = "S" Then

                                DtAquisitivoInicial = loAfastamentoAuxilio.Retorno
                                DtAquisitivoFinal = DateSerial(Year(loAfastamentoAuxilio.Retorno) + oLotacaoHistorico.TEMPO_LP, Month(loAfastamentoAuxilio.Retorno), Convert.ToDateTime(loAfastamentoAuxilio.Retorno).Day - 1)
                                limitePagamento = DateSerial(Year(loAfastamentoAuxilio.Retorno) + (oLotacaoHistorico.TEMPO_LP + 1), Month(loAfastamentoAuxilio.Retorno) - 1, Convert.ToDateTime(loAfastamentoAuxilio.Retorno).Day)
                                limitePagamento = limitePagamento
                            End If
                        ElseIf loAfastamentoAuxilio.Licenca = "3" Then
                            ' A type 3 leave closes the current period at the leave start and
                            ' records it with zero Saldo before a new period begins.
                            If (IsNothing(loAfastamentoAuxilio.Retorno) Or loAfastamentoAuxilio.Retorno > CDate(DtAquisitivoInicial)) And loAfastamentoAuxilio.Inicio <= CDate(DtAquisitivoFinal) Then
                                If loAfastamentoAuxilio.Inicio < DtAquisitivoInicial Then
                                    DtInicio = DtAquisitivoInicial
                                Else
                                    DtInicio = loAfastamentoAuxilio.Inicio
                                End If
                                If IsNothing(loAfastamentoAuxilio.Retorno) Or loAfastamentoAuxilio.Retorno > DtAquisitivoFinal Then
                                    DtRetornoParc = DtAquisitivoFinal
                                Else
                                    DtRetornoParc = loAfastamentoAuxilio.Retorno
                                End If
                                DIAS_LP = DIAS_LP + DateDiff(Microsoft.VisualBasic.DateInterval.Day, DtInicio, DtRetornoParc)
                                DtAquisitivoFinal = loAfastamentoAuxilio.Inicio
                                Saldo = 0
                                Dim loTbLicencaPremio As Integer = New Business.TbLicencaPremioBusiness().ContarLicencaPremio("select count(*) from tblicencapremio where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & ChapaGlobal & " and AquisitivoInicial = '" & Format(DtAquisitivoInicial, "MM/dd/yyyy") & "'")

                                ' The row is inserted only if none exists for this start. The
                                ' update then applies the truncated end, Saldo and days away
                                ' whether the row is new or old.
                                If loTbLicencaPremio = 0 Then isertok = New Business.TbLicencaPremioBusiness().Insert("INSERT INTO TbLicencaPremio (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, AQUISITIVOINICIAL, AQUISITIVOFINAL, LIMITEPAGAMENTO, FALTASINJUSTIFICADAS,AFASTADO, Saldo)VALUES(" & [Shared].Empresa & "," & [Shared].Firma & "," & [Shared].Ano & "," & [Shared].Mes & "," & ChapaGlobal & "," & oLotacaoHistorico.Digito & ",'" & Format(DtAquisitivoInicial, "MM/dd/yyyy") & "','" & Format(DtAquisitivoFinal, "MM/dd/yyyy") & "','" & Format(limitePagamento, "MM/dd/yyyy") & "'," & diassaldo & "," & DIAS_LP & "," & oLotacaoHistorico.DIAS_LP & ")")
                                isertok = New Business.TbLicencaPremioBusiness().Update("update tblicencapremio set Saldo = " & Saldo & ",Afastado = " & DIAS_LP & ",AquisitivoFinal = '" & Format(CDate(DtAquisitivoFinal), "MM/dd/yyyy") & "'" & "  where CHAPA = " & ChapaGlobal & " and aquisitivoinicial =  '" & Format(DtAquisitivoInicial, "MM/dd/yyyy") & "' ")

                                DIAS_LP = 0
                                If Not IsNothing(loAfastamentoAuxilio.Retorno) Then
                                    DtRetornoPremio = loAfastamentoAuxilio.Retorno
                                Else
                                    ' This sentinel stands for a missing return date, so the test
                                    ' below leaves the period truncated with no new start.
                                    DtRetornoPremio = #12/30/1899#
                                End If
                                If DtRetornoPremio > #12/30/1899# Then
                                    Natureza = DtRetornoPremio
                                    ' Here dia1 holds the year and ano1 holds the day; the new
                                    ' period starts the day after the return date.
                                    dia1 = Year(DtRetornoPremio)
                                    mes1 = Month(DtRetornoPremio)
                                    ano1 = Convert.ToDateTime(DtRetornoPremio).Day
                                    DtInicioPremio = DateSerial(dia1, mes1, ano1 + 1)
                                    DtAquisitivoInicial = DtInicioPremio


                                    dia1 = Year(DtInicioPremio)
                                    mes1 = Month(DtInicioPremio)
                                    ano1 = Convert.ToDateTime(DtInicioPremio).Day
                                    DtRetorno = DateSerial(dia1 + oLotacaoHistorico.TEMPO_LP, mes1, ano1 - 1)
                                    DtAquisitivoFinal = DtRetorno
                                    limitePagamento = DateSerial(dia1 + (oLotacaoHistorico.TEMPO_LP + 1), mes1 - 1, ano1)
                                End If

                            End If
                        End If

                    End If
                    ' And binds tighter than Or, so this covers May to December 2020 and all of
                    ' 2021.
                    If [Shared].Ano = 2020 And [Shared].Mes >= 5 Or [Shared].Ano = 2021 Then
                        If VariaveisGlobais.Covid19 = 1 Then
                            data2020 = "27/05/2020"
                            vdatafinal = "31/12/2021"
                            ' With day-first parsing, 27/05/2020 to 31/12/2021 is 583 days, and
                            ' this is added to each date on or after the window start.
                            diasSuspensao = DateDiff(Microsoft.VisualBasic.DateInterval.Day, data2020, vdatafinal)
                        End If
                        If DtAquisitivoInicial >= data2020 Then
                            DtAquisitivoInicial = DateAdd(DateInterval.Day, diasSuspensao, DtAquisitivoInicial)
                        End If
                        ' The end and the payment limit shift together, based only on the end
                        ' date's position.
                        If DtAquisitivoFinal >= data2020 Then
                            DtAquisitivoFinal = DateAdd(DateInterval.Day, diasSuspensao, DtAquisitivoFinal)
                            limitePagamento = DateAdd(DateInterval.Day, diasSuspensao, limitePagamento)
                        End If
                    End If
                    ' A row is inserted only when no row has both this start and this end, so
                    ' reruns do not duplicate periods.
                    Dim loTbLicencaPremio0 As Integer = New Business.TbLicencaPremioBusiness().ContarLicencaPremio("select count(*) from tblicencapremio where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & ChapaGlobal & " and AquisitivoInicial = '" & Format(DtAquisitivoInicial, "MM/dd/yyyy") & "' and AquisitivoFinal= '" & Format(DtAquisitivoFinal, "MM/dd/yyyy") & "'")

                    If loTbLicencaPremio0 = 0 Then
                        isertok = New Business.TbLicencaPremioBusiness().Insert("INSERT INTO TbLicencaPremio (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, AQUISITIVOINICIAL, AQUISITIVOFINAL, LIMITEPAGAMENTO, FALTASINJUSTIFICADAS,AFASTADO, Saldo)VALUES(" & [Shared].Empresa & "," & [Shared].Firma & "," & [Shared].Ano & "," & [Shared].Mes & "," & ChapaGlobal & "," & oLotacaoHistorico.Digito & ",'" & Format(DtAquisitivoInicial, "MM/dd/yyyy") & "','" & Format(DtAquisitivoFinal, "MM/dd/yyyy") & "','" & Format(limitePagamento, "MM/dd/yyyy") & "'," & diassaldo & "," & DIAS_LP & "," & oLotacaoHistorico.DIAS_LP & ")")
                        If ([Shared].Ano = 2020 And [Shared].Mes >= 5 Or [Shared].Ano = 2021) And VariaveisGlobais.Covid19 = 1 Then
                            ' Marks the row just written as covered by the suspension when its end
                            ' is on or after the window start.
                            isertok = New Business.TbLicencaPremioBusiness().Update("update tblicencapremio set covid19 = 1 where AquisitivoFinal>= '" & Format(data2020, "MM/dd/yyyy") & "' AND CHAPA = " & ChapaGlobal & " and aquisitivoinicial =  '" & Format(DtAquisitivoInicial, "MM/dd/yyyy") & "' ")
                        End If
                    End If

                    ' Reads back the stored Saldo for the period just written.
                    Dim loLicencaPremio As Business.TbLicencaPremio = New Business.TbLicencaPremioBusiness().VerificaLicencaPremio("SELECT SALDO FROM TbLicencaPremio WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & ChapaGlobal & " AND AQUISITIVOINICIAL = '" & Format(DtAquisitivoInicial, "MM/dd/yyyy") & "'")
                    Saldo = loLicencaPremio.Saldo
                    ' Keeps the form responsive while the loop makes its database round trips.
                    Application.DoEvents()
                Next
' Jump target for skipping generation; the cleanup below runs afterwards.
saidapremio:
3:
            End If
13:
            ' Runs after generation or a skip, but not after the early exits. It removes rows
            ' whose start year exceeds anofinal + 1.
            isertok = New Business.TbLicencaPremioBusiness().Delete("delete FROM TbLicencaPremio WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & ChapaGlobal & "  and (year(aquisitivoinicial) >  (" & anofinal + 1 & "))")

        Catch myerror As Exception
        End Try
    End Function

End Class

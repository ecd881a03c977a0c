' Selects which payroll items take part in an employee's calculation, and posts 13th-salary
' amounts when the employee is terminated. ALIMENTA_CALCULAR99 gathers the employee's monthly,
' fixed, 13th-salary and termination launches. It passes their item codes, or SQL-like filter
' clauses, to ItemBusiness.UpdateCALCULAR99, choosing the groups from the pension flag, gbtela,
' TipoCalc, the activity code and the company code. The 13th-salary functions net items coded
' below 500 against items coded 500 and up. They hand their results to InsertRescisao or Grava12
' through the form-level Horas and Total fields.
Imports Business
Imports System.Linq


Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    'Rescisao

#End Region


    Public Sub ALIMENTA_CALCULAR99(ByVal funcionarioAtual As Funcionario)
        ' Monthly and fixed launches are filtered from form-level lists already loaded in memory,
        ' while the 13th-salary and termination launches are fetched from the business layer for
        ' this employee only.
        Dim lancMensalList As List(Of LancamentoMensal) = (From lancamentoMensal As LancamentoMensal In lancamentoMensalList
                                                           Where lancamentoMensal.Funcionario = funcionarioAtual.Codigo).ToList()
        Dim lancFixoList As List(Of LancamentoFixo) = (From lan As LancamentoFixo In lancamentoFixoList
                                                   Where lan.Funcionario = funcionarioAtual.Codigo).ToList()
        Dim oLancamento13Business As New Lancamento13Business()
        Dim l13List As List(Of Lancamento13) = oLancamento13Business.List(funcionarioAtual.Codigo)
        Dim oLancamentoRescisorioBusiness As New LancamentoRescisorioBusiness()
        Dim lancRescisorioList As List(Of LancamentoRescisorio) = oLancamentoRescisorioBusiness.List(funcionarioAtual.Codigo)
        ' The first call passes 0 with no item, before any call that passes 1, so every later call
        ' in this method runs after it.
        result = New ItemBusiness().UpdateCALCULAR99(0, Nothing)
        ' With the pension flag set, only the monthly and fixed launches are passed, and the
        ' 13th-salary and termination groups are skipped entirely.
        If funcionarioAtual.PensaoJudicial = True Then
            For Each lan As LancamentoMensal In lancMensalList
                result = New ItemBusiness().UpdateCALCULAR99(1, lan.Item)
            Next
            For Each lan As LancamentoFixo In lancFixoList
                result = New ItemBusiness().UpdateCALCULAR99(1, lan.Item)
            Next
        Else
            If gbtela = "basecalcular" Then
                ' The extra text is appended as a filter clause, so its column names and values
                ' must match the table behind UpdateCALCULAR99.
                result = New ItemBusiness().UpdateCALCULAR99(1, Nothing, " AND (aniv_calc='S' or CODTAB = 11 or CODTAB = 13 or CODTAB = 14 or CODTAB = 43)")
                For Each lan As LancamentoMensal In lancMensalList
                    result = New ItemBusiness().UpdateCALCULAR99(1, lan.Item)
                Next
                If gbtela <> "basecalcular" Then
                    For Each lan As LancamentoFixo In lancFixoList
                        result = New ItemBusiness().UpdateCALCULAR99(1, lan.Item)
                    Next
                End If
            Else
                ' And binds tighter than Or, so the date test only applies together with Atividade
                ' = "1". Month 3 formats as "03", so the year and month join into six digits,
                ' matching the "yyyyMM" format of the dismissal date.
                If TipoCalc = "REC" Or Not funcionarioAtual.Atividade = 1 Or funcionarioAtual.Atividade = "1" And Format(funcionarioAtual.DataDemissao, "yyyyMM") = [Shared].Ano & Format([Shared].Mes, "0#") Or [Shared].Empresa = 17 Or [Shared].Empresa = 24 Or [Shared].Mes = 11 Then
                    For Each lan As LancamentoMensal In lancMensalList
                        result = New ItemBusiness().UpdateCALCULAR99(1, lan.Item)
                    Next
                End If

                For Each l13 As Lancamento13 In l13List
                    result = New ItemBusiness().UpdateCALCULAR99(1, l13.Item)
                Next

                ' For activity 3, fixed launches are passed whenever TipoCalc is "D"; for any
                ' other TipoCalc they are passed only while movativa is True.
                If funcionarioAtual.Atividade = 3 Then
                    If TipoCalc <> "D" Then
                        If movativa = True Then
                            For Each lan As LancamentoFixo In lancFixoList
                                result = New ItemBusiness().UpdateCALCULAR99(1, lan.Item)
                            Next
                        End If
                    Else
                        For Each lan As LancamentoFixo In lancFixoList
                            result = New ItemBusiness().UpdateCALCULAR99(1, lan.Item)
                        Next
                    End If
                Else
                    ' The activity 2 case passes fixed launches unless all three hold: MotAfast is
                    ' "70", TRABALHOU is 0 and DiasAfast is 0.
                    If TipoCalc = "REC" Or funcionarioAtual.Atividade = 0 Or funcionarioAtual.Atividade = 1 Or (funcionarioAtual.Atividade = 2 And (MotAfast <> "70" Or TRABALHOU <> 0 Or DiasAfast <> 0)) Then
                        For Each lan As LancamentoFixo In lancFixoList
                            result = New ItemBusiness().UpdateCALCULAR99(1, lan.Item)
                        Next
                    End If

                    ' For these company codes the fixed launches are passed again, even when the
                    ' test above already passed them.
                    If [Shared].Empresa = 96 Or [Shared].Empresa = 17 Or [Shared].Empresa = 90 Or [Shared].Empresa = 100 Or [Shared].Empresa = 60 Or [Shared].Empresa = 95 Or [Shared].Empresa = 28 Then
                        For Each lan As LancamentoFixo In lancFixoList
                            result = New ItemBusiness().UpdateCALCULAR99(1, lan.Item)
                        Next
                    End If
                End If


                For Each lan As LancamentoRescisorio In lancRescisorioList
                    result = New ItemBusiness().UpdateCALCULAR99(1, lan.Item)
                Next


                ' These filter calls come after all per-item calls, and the call passing 0 for
                ' ATIVO = 0 is the last call in the method.
                result = New ItemBusiness().UpdateCALCULAR99(1, Nothing, " and ANIV_CALC = 'S'")
                result = New ItemBusiness().UpdateCALCULAR99FD(True, Nothing, " and ANIV_CALC = 'S'")
                result = New ItemBusiness().UpdateCALCULAR99(1, Nothing, " AND codvendes > 500 and codtab = 23")
                result = New ItemBusiness().UpdateCALCULAR99(0, Nothing, " AND ATIVO = 0")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when it finishes or deliberately stops. It returns Nothing when the discount
    ''' item is set not to run on termination, or when an exception is caught.
    ''' </summary>
    Public Function RescisaoAdiant13Salario(ByVal funcionarioAtual As Funcionario)
        Try
            Horas = 0
            Dim funcionarioCodigo As Integer

            funcionarioCodigo = funcionarioAtual.Codigo

            Dim TotalML1 As Decimal
            Dim TotalMG1 As Decimal
            Dim TotalMGL1 As Decimal
            Dim TotalM2L1 As Decimal
            TotalML1 = 0
            TotalMG1 = 0
            TotalMGL1 = 0
            TotalM2L1 = 0

            Dim listaAdiantamento As List(Of Calculo) = New CalculoBusiness().BuscaAdiantamento13(funcionarioCodigo)
            Dim BuscaM12LancList As List(Of Calculo)
            Dim BuscaM12L7List As List(Of Calculo)

            ' Items below 500 hold the amounts advanced and items from 500 up hold what was
            ' already deducted; for example 1000 advanced and 200 deducted leave TotalMGL1 at 800.
            BuscaM12LancList = (From x In listaAdiantamento Where x.Item < 500 Select x).ToList
            BuscaM12L7List = (From x In listaAdiantamento Where x.Item >= 500 Select x).ToList

            If BuscaM12LancList.Count > 0 Then
                ' Horas keeps only the hours of the items below 500, and InsertRescisao later
                ' receives this value.
                Horas = BuscaM12LancList.Sum(Function(x) x.Horas)
                TotalML1 = BuscaM12LancList.Sum(Function(x) x.Valor)
            End If

            If BuscaM12L7List.Count > 0 Then
                TotalMG1 = BuscaM12L7List.Sum(Function(x) x.Valor)
            End If

            TotalMGL1 = TotalML1 - TotalMG1

            Dim ItensDescList As List(Of Item)

            ItensDescList = itemList.Where(Function(x) x.CodigoTabela = "04").ToList()

            ' Each table 04 item adds its monthly 13th total when coded below 500 and subtracts it
            ' when coded 500 or above, so TotalM2L1 can end negative.
            For Each itemAtual As Item In ItensDescList
                Dim BuscaM12Mensal As List(Of Calculo) = New CalculoBusiness().BuscaMensal12(funcionarioCodigo, itemAtual.Codigo)
                If BuscaM12Mensal.Count > 0 Then
                    If itemAtual.Codigo < 500 Then
                        TotalM2L1 = TotalM2L1 + BuscaM12Mensal.Sum(Function(x) x.Valor)
                    Else
                        TotalM2L1 = TotalM2L1 - BuscaM12Mensal.Sum(Function(x) x.Valor)
                    End If


                End If
            Next


            If TotalMGL1 > 0 Or TotalM2L1 > 0 Then

                ' The discount item is the first table 04 item coded 500 or above in itemList, so
                ' the list's order decides which item is used.
                Dim itemBO As Item = itemList.FirstOrDefault(Function(x) x.Codigo >= 500 And x.CodigoTabela = "04")
                If itemBO Is Nothing Then
                    MsgBox("Não foi encontrado um item de desconto com código de tabela 04 - 13º Salário, portanto o valor adiantado não será descontado!", vbInformation)
                    Return True
                End If

                ' Both nets are summed even when one is negative: 300 and -100 give a Total of
                ' 200.
                Total = TotalMGL1 + TotalM2L1

                If itemBO.Rescisao <> "Não" Then
                    Dim rescisao As Calculo = New CalculoBusiness().GetCalculoRescisorio(funcionarioAtual.Codigo, itemBO.Codigo).FirstOrDefault
                    If rescisao Is Nothing Then
1:                      contar = bloqueioList.Where(Function(x) x.Item = itemBO.Codigo).Count
                        If contar > 0 Then
                            Return True
                        Else
                            result = New CalculoBusiness().InsertRescisao(funcionarioAtual, itemBO, Horas, Total, Nothing)
                        End If
                    Else
                        ' For item 577 under company 100, the existing record is deleted and
                        ' control jumps back to label 1. The block count is then rechecked and, if
                        ' unblocked, the record is inserted again with the current values.
                        If itemBO.Codigo = 577 And [Shared].Empresa = 100 Then
                            result = New CalculoBusiness().DeleteRescisao(funcionarioAtual, itemBO)
                            GoTo 1
                        End If
                    End If
                Else
                    MsgBox("O item de desconto com código de tabela 04 - 13º Salário [" & itemBO.Codigo & "] está para NÃO calcular na rescisão, portanto o valor adiantado não será descontado!", vbInformation)
                    Exit Function
                End If

            End If
            Return True

        Catch ex As Exception
            MsgBox("Erro ao descontar o adiantamento do 13º salário na rescisão: " & ex.Message, vbCritical)
        End Try
    End Function
    ''' <summary>
    ''' Computes the proportional 13th salary in months worked this year. Before that, it inserts a
    ''' discount for any positive net 13th-salary amount. Horas and Total end holding the months and
    ''' the value that Grava12 records.
    ''' </summary>
    Public Function Rescisao13Salario(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)

        Dim DtadmFunc As Date
        Dim DtDesligFunc As Date

        Dim MesTrab As Long

        Dim TotalML1 As Decimal
        Dim TotalMG1 As Decimal
        Dim TotalMGL1 As Decimal
        Dim TotalM2L1 As Decimal
        Dim TotalM2G1 As Decimal

        Try

            Total = 0
            TotalML1 = 0
            TotalMG1 = 0
            TotalMGL1 = 0
            TotalM2L1 = 0
            TotalM2G1 = 0

            If Not (CDate(funcionarioAtual.DataAdmissao).Year = [Shared].Ano) Then
                ' Day and month are both 01 here, so the string converts to the same date
                ' whichever of the two the culture reads first.
                DtadmFunc = "01/01/" & [Shared].Ano & ""
            Else
                DtadmFunc = CDate(funcionarioAtual.DataAdmissao)
            End If

            DtDesligFunc = CDate(funcionarioAtual.DataDemissao)


            ' DateDiff with "M" counts month boundaries crossed, and one is removed so the partial
            ' first and last months are added back only through the day tests below.
            MesTrab = DateDiff("M", DtadmFunc, DtDesligFunc)
            MesTrab = MesTrab - 1

            ' Mid takes the first two characters of the date as text, which is the day under a
            ' day-first short date format; the later arithmetic and comparisons convert these
            ' strings to numbers.
            Dim dataInicioEscala = Mid(DtadmFunc, 1, 2)
            Dim dataFimEscala = Mid(DtDesligFunc, 1, 2)

            If Not funcionarioAtual.DiaDesligamentoTrabalhado Then
                dataFimEscala = dataFimEscala - 1
            End If

            ' From day 1 of a month to day 20 five months later gives 5 - 1 = 4. Day 1 is at most
            ' 15, giving 5, and day 20 is at least 15, giving 6. A day 15 that is not worked drops
            ' to 14 and loses the last month.
            If dataInicioEscala <= 15 Then
                MesTrab = MesTrab + 1
            End If

            If dataFimEscala >= 15 Then
                MesTrab = MesTrab + 1
            End If

            Dim BuscaM12LancList As List(Of Calculo)
            Dim BuscaM12L7List As List(Of Calculo)

            Dim Res = New CalculoBusiness().GetCalculo13(funcionarioAtual.Codigo).ToList()
            BuscaM12LancList = Res.Where(Function(x) x.Item < 500).ToList
            BuscaM12L7List = Res.Where(Function(x) x.Item >= 500).ToList

            If BuscaM12LancList.Count > 0 Then
                ' TotalM2G1 is only summed when there are items below 500, so deductions alone
                ' leave both totals at zero.
                TotalMG1 = BuscaM12LancList.Sum(Function(x) x.Valor)
                TotalM2G1 = BuscaM12L7List.Sum(Function(x) x.Valor)
            End If

            If Not TotalMG1 <= 0 Then
                If Not IsNothing(TotalMG1) Then
                    TotalMGL1 = TotalMG1 - TotalM2G1
                End If
            End If

            Dim ItensDescList As List(Of Item)

            ItensDescList = itemList.Where(Function(x) x.CodigoTabela = "04").ToList()

            Dim BuscaM12Mensal As List(Of Calculo)
            For Each item13 As Item In ItensDescList
                ' Only positive monthly sums count here: each is added when the item is coded
                ' below 500 and subtracted otherwise, and zero or negative sums are ignored.
                BuscaM12Mensal = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, item13.Codigo, True, True, 0, 0, 0)

                If item13.Codigo < 500 Then
                    TotalML1 = BuscaM12Mensal.Sum(Function(x) x.Valor)
                    If Not TotalML1 <= 0 Then
                        If Not IsNothing(TotalML1) Then
                            TotalM2L1 = TotalM2L1 + TotalML1
                        End If
                    End If
                Else
                    TotalML1 = BuscaM12Mensal.Sum(Function(x) x.Valor)
                    If Not TotalML1 <= 0 Then
                        If Not IsNothing(TotalML1) Then
                            TotalM2L1 = TotalM2L1 - TotalML1
                        End If
                    End If
                End If
            Next

            If TotalMGL1 > 0 Or TotalM2L1 > 0 Then
                Dim itemBO As Item = itemList.FirstOrDefault(Function(x) x.Codigo >= 500 And x.CodigoTabela = "04")
                If itemBO Is Nothing Then
                    MsgBox("Não foi encontrado um item de desconto com código de tabela (04 - 13º Salário), portanto o valor adiantado não será descontado!", vbInformation)
                    ' Without a discount item, the jump to label 1 ends the function before the
                    ' proportional 13th is computed or written.
                    GoTo 1
                End If

                Horas = 0
                Total = TotalMGL1 + TotalM2L1
                If itemBO.Rescisao <> "Não" Then
                    ' Unlike RescisaoAdiant13Salario, this path checks neither bloqueioList nor an
                    ' existing termination record before inserting.
                    result = New CalculoBusiness().InsertRescisao(funcionarioAtual, itemBO, Horas, Total, Nothing)
                End If
            End If

            ' Horas and Total are overwritten after the discount insert; Grava12, which receives
            ' only the employee and item, runs with these values.
            Horas = MesTrab

            ' The base is divided by twelve and multiplied by the months, so a base of 2400 with 6
            ' months gives 1200.
            Total = (CalculoRescisaoForm.BaseCalculo13 / 12) * MesTrab

            Grava12(funcionarioAtual, itemAtual)

        Catch ex As Exception
            MsgBox("Erro ao calcular o 13º salário proporcional na rescisão: " & ex.Message, vbCritical)
        End Try
1:
    End Function
    ''' <summary>
    ''' Writes the complementary 13th for eventual professionals only when RescisaoHoras13Salario
    ''' leaves a nonzero Total.
    ''' </summary>
    Public Function RescisaoCompl13SalarioProfEventual(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Try

            ' Horas and Total are zeroed first, so the test below only sees values set during the
            ' RescisaoHoras13Salario call.
            Horas = 0
            Total = 0

            HorasProp13 = RescisaoHoras13Salario(funcionarioAtual, itemAtual)

            If Total <> 0 Then

                ' When the call leaves Horas at zero, the hours it returned are used instead, so
                ' Grava12 receives a nonzero Horas whenever HorasProp13 is nonzero.
                If Horas = 0 Then Horas = HorasProp13

                Grava12(funcionarioAtual, itemAtual)

            End If

        Catch ex As Exception
            MsgBox("Erro ao calcular o 13º salário complementar do profissional eventual: " & ex.Message, vbCritical)
        End Try
    End Function


End Class

' Computes the length-of-service bonus for one employee and item, then records it through Grava12.
' BASE_DE_CALCULO and TEMPO_SERVICO run first because they fill the shared Base and
' ANO_TRAB/MES_TRAB values that every later branch reads. The code then branches on the active
' company code. Some codes hand off to dedicated routines. One code pays the difference between
' two salary bands, prorated by days worked. The default path counts how many full service periods
' fit into the employee's time and applies a simple or compound percentage through ADIC_SIMPLES or
' ADIC_COMPOSTO.
Imports DevExpress.Utils
Imports Business
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports FolhaPagamento.ConfiguracoesForm
Imports Stimulsoft.Report
Imports FolhaPagamento.FuncoesGlobais

Partial Public Class CalculoForm
    Inherits Form

    Sub ADICIONAL_TEMPSERV(funcionarioAtual As Funcionario, itemAtual As Item)
        Dim tem_funcao As String = ""
        Dim parcialTempoServHora As Decimal = 0
        Base = 0
        Total = 0
        Horas = 0
        Dim sobrepoe = ""
        Dim quantidade As Integer
        ' Looks up the job record for the shared CodFuncao. It may be Nothing, and the Else branch
        ' below dereferences it, so a matching job must exist whenever any job has Provimento
        ' filled.
        Dim funcoes = funcaoList.Where(Function(x) x.Codigo = CodFuncao).FirstOrDefault

        contar = funcaoList.Where(Function(x) x.Provimento <> "").Count

        ' When no job has a Provimento, only the category "04" exclusion applies. sobrepoe stays
        ' empty, so the company-wide AdicionalSobrepoe setting decides the calculation mode later.
        If contar = 0 Then
            If funcionarioAtual.Categoria = "04" Then
                Exit Sub
            End If
        Else
            ' VB binds And tighter than Or, so this exits when the job has Adicional "N", or when
            ' it has Provimento "3" and the employee is category "04".
            If funcoes.Provimento = "3" And funcionarioAtual.Categoria = "04" Or funcoes.Adicional = "N" Then
                Exit Sub
            End If
            ' A job-level AdicionalSobrepoe overrides the company setting at the compound/simple
            ' choice further down.
            sobrepoe = IIf(funcoes.AdicionalSobrepoe Is Nothing, "", funcoes.AdicionalSobrepoe)
        End If

        BASE_DE_CALCULO(funcionarioAtual, itemAtual)

        TEMPO_SERVICO(funcionarioAtual,
                itemAtual,
                funcionarioAtual.DataAdmissao, "")

        ' Cleared before the company routines run, so later tests can tell whether one of them
        ' already produced a value: the threshold exception for company 18 and the default path's
        ' VALOR_ADICIONAL = 0 check.
        VALOR_ADICIONAL = 0
        If Business.Shared.Empresa = 113 Then
            Anuenio_ZaldeMex(funcionarioAtual, itemAtual)
        End If

        If Business.Shared.Empresa = "18" And itemAtual.Codigo = 30 Then
            ' These three employee codes get no bonus for item 30 and return without recording
            ' anything.
            If funcionarioAtual.Codigo = 2300 Or funcionarioAtual.Codigo = 1780 Or funcionarioAtual.Codigo = 1790 Then Exit Sub
            ADICIONAL_UNIAO2(funcionarioAtual)
        End If

        If Business.Shared.Empresa = "16" Or Business.Shared.Empresa = "51" Then
            Dim lei = New CalculoBusiness().Lei191de2022(funcionarioAtual.Codigo)
            Dim tempoCovid = New TempoCovidBusiness().BuscaDados(funcionarioAtual.Codigo)
            Adicional_Syvolin(lei, tempoCovid, funcionarioAtual.DataAdmissao)
        End If

        ' For this company the bonus is the gap between the job's salary band and the employee's
        ' pay, not a percentage. Total is zeroed first so the band math starts clean.
        If Business.Shared.Empresa = 21 Then
            Total = 0
            ADIC_VALOR_PLANALTO(funcionarioAtual, itemAtual)

            ' A blank band code is normalised to "0", so the band calculation is skipped and
            ' control falls through to the common recording at the end.
            If Microsoft.VisualBasic.Trim(fxSal) = "" Then
                fxSal = 0
            End If

            If fxSal <> "0" Then

                Dim faixaSalarial = faixaSalarialList.Where(Function(x) x.Codigo = fxSal).FirstOrDefault
                ' An unknown band is counted as an inconsistency, reported in the calculation log,
                ' and nothing is recorded for this item.
                If faixaSalarial Is Nothing Then
                    InconsistenciaCalculo += 1
                    calculoTextBox.Text += vbNewLine & "Faixa salarial " & fxSal & " que está cadastrada na função " & funcoes.Codigo & " - " & funcoes.Descricao & ", não esta cadastrada no cadastro de faixas salariais!" & vbNewLine
                    Exit Sub
                End If

                Dim SalarioFuncao As Decimal = 0

                If funcionarioAtual.CalculaComissionada Then
                    SalarioFuncao = funcionarioAtual.SalarioFuncaoComissao
                Else
                    SalarioFuncao = funcionarioAtual.Salario
                End If

                ' On leave or maternity outside the 13th-salary run, the monthly gap is divided by
                ' 30 and scaled by maternity plus worked days. Example: band 3000, salary 2400, 10
                ' worked and 20 maternity days gives (600/30)*30 = 600. tem_funcao = "S" marks the
                ' amount as already prorated so the proration further down is skipped.
                If TipoCalc <> "D" And (funcionarioAtual.Atividade = 2 Or LicencaMaternidade = "S") Then
                    If funcionarioAtual.TipoSalario <> "5" Then
                        Total = ((faixaSalarial.Valor - SalarioFuncao) / 30) * (DiasMaternidade + TRABALHOU)
                        tem_funcao = "S"
                    Else
                        ' Hourly employees use the hours of the table-10 item from the monthly
                        ' calculation. If that item is missing, the maternity-salary records are
                        ' tried instead. If both are absent, Total stays 0.
                        Dim calculos = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo,
                                                                                      Nothing,
                                                                                      True,
                                                                                      True, 0, 0, 0, Nothing, Nothing)
                        Dim SemSalarioHora = calculos.Where(Function(x) x.CodigoTabela = "10").FirstOrDefault()
                        If SemSalarioHora IsNot Nothing Then
                            parcialTempoServHora = SemSalarioHora.Horas
                            Total = faixaSalarial.Valor * parcialTempoServHora - (SalarioFuncao * parcialTempoServHora)
                        Else
                            If LicencaMaternidade = "S" Then
                                Dim calculosMaternidade = New SalarioMaternidadeBusiness().List(funcionarioAtual.Codigo)
                                Dim SemSalarioHoraMaternidade = calculosMaternidade.Where(Function(x) x.CodigoTabela = "10").FirstOrDefault()
                                If SemSalarioHoraMaternidade IsNot Nothing Then
                                    Total = faixaSalarial.Valor * SemSalarioHoraMaternidade.Horas - (SalarioFuncao * SemSalarioHoraMaternidade.Horas)
                                End If
                            End If
                        End If
                        ' valorTrab keeps the unprorated amount before the day scaling on the next
                        ' line.
                        valorTrab = Total
                        Total = (Total / 30) * (TRABALHOU + DiasMaternidade)
                        tem_funcao = "S"
                    End If
                Else
                    ' The hour source depends on TipoCalc: "REC" reads the termination
                    ' calculation, "D" the 13th-salary calculation, and anything else the monthly
                    ' one. The base rate here is the FxIni band value, not the employee's salary.
                    ' Example: band 20/h, FxIni band 15/h, 100 hours gives 500.
                    If funcionarioAtual.TipoSalario = "5" Then
                        Dim calculos As Calculo
                        If TipoCalc = "REC" Then
                            calculos = New CalculoBusiness().GetCalculoRescisorio(funcionarioAtual.Codigo, Nothing).Where(Function(x) x.CodigoTabela = 10).FirstOrDefault()
                        ElseIf TipoCalc = "D" Then
                            calculos = New CalculoBusiness().GetCalculo13(funcionarioAtual.Codigo, Nothing).Where(Function(x) x.CodigoTabela = 10).FirstOrDefault()
                        Else
                            calculos = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo,
                                                                         Nothing,
                                                                         True,
                                                                         True, 0, 0, 0, Nothing, Nothing).Where(Function(x) x.CodigoTabela = 10).FirstOrDefault()
                        End If
                        ' With no salary-hour item, Total remains 0 and an inconsistency is
                        ' logged, but the item is still recorded below.
                        If calculos IsNot Nothing Then
                            parcialTempoServHora = calculos.Horas
                            Dim salario = faixaSalarialList.Where(Function(x) x.Codigo = FxIni).FirstOrDefault.Valor
                            Total = faixaSalarial.Valor * parcialTempoServHora - salario * parcialTempoServHora
                        Else
                            parcialTempoServHora = 0
                            InconsistenciaCalculo += 1
                            calculoTextBox.Text += vbNewLine & "Não há item SALÁRIO HORA calculado para o funcionário " & funcionarioAtual.Codigo & "." & vbNewLine
                        End If

                    ElseIf funcionarioAtual.TipoSalario = "4" Then
                        ' Daily-wage employees read table-73 items. In the monthly case, the
                        ' candidate item codes come from itemList. Only the first record's hours
                        ' are used; the count just shows whether any exist.
                        Dim calculos As List(Of Calculo)
                        Dim salario As String
                        If TipoCalc = "REC" Then
                            calculos = New CalculoBusiness().GetCalculoRescisorio(funcionarioAtual.Codigo, Nothing).Where(Function(x) x.CodigoTabela = "73").ToList
                        ElseIf TipoCalc = "D" Then
                            calculos = New CalculoBusiness().GetCalculo13(funcionarioAtual.Codigo, Nothing).Where(Function(x) x.CodigoTabela = "73").ToList
                        Else
                            Dim itensT = itemList.Where(Function(x) x.CodigoTabela = "73").Select(Function(x) x.Codigo)
                            calculos = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo,
                                                                         Nothing,
                                                                         True,
                                                                         True, 0, 0, 0, Nothing, Nothing)
                            calculos = calculos.Where(Function(x) itensT.Contains(x.CodigoItem)).ToList()
                        End If

                        If calculos.Count > 0 Then
                            parcialTempoServHora = calculos.FirstOrDefault.Horas
                            quantidade = calculos.Count
                        Else
                            parcialTempoServHora = 0
                            quantidade = 0
                        End If

                        ' FxIni must match a band, because FirstOrDefault's result is dereferenced
                        ' directly.
                        salario = faixaSalarialList.Where(Function(x) x.Codigo = FxIni).FirstOrDefault.Valor
                        If quantidade > 0 Then
                            Total = faixaSalarial.Valor * parcialTempoServHora - salario * parcialTempoServHora
                        Else
                            InconsistenciaCalculo += 1
                            calculoTextBox.Text += vbNewLine & "Não há item Salário Dia calculado para o funcionário " & funcionarioAtual.Codigo & vbNewLine
                        End If

                    Else
                        ' All other salary types take the plain monthly difference between band
                        ' value and salary.
                        Total = CDec(faixaSalarial.Valor) - SalarioFuncao
                    End If
                End If

                ' Prorates a partial month that has not already been prorated. Example: 600 with
                ' 15 days worked becomes 300. Hourly employees are prorated only in the listed
                ' cases, since their hours already reflect attendance.
                If TipoCalc <> "D" Then
                    If TRABALHOU <> 30 And tem_funcao = "" Then
                        If funcionarioAtual.TipoSalario = "5" Then
                            If TRABALHOU > 0 And
                                (JORESP = parcialTempoServHora Or
                                DiasMaternidade > 0 Or DiasProMaternidade > 0) Or
                                TRABALHOU > 0 And IdTipoCalculo = 40 Then
                                Total = (Total / 30) * TRABALHOU
                            End If
                        Else
                            Total = (Total / 30) * TRABALHOU
                        End If
                    End If
                End If

                If TipoCalc = "REC" And Business.Shared.Empresa <> 21 Then
                    Total = (Total / 30) * TRABALHOU
                End If

                ' Horas records the service years. This branch records and returns here, so the
                ' common tail below never runs for it.
                Horas = ANO_TRAB
                Total = Total
                Grava12(funcionarioAtual, itemAtual)
                Exit Sub
            End If

        ElseIf Business.Shared.Empresa = "15" Then
            ATS_RALNOBEX(funcionarioAtual)

        Else
            ' Employees below the company's minimum service years get nothing. The exceptions are
            ' companies 72, 73 and 162, plus company 18 when its earlier routine already produced
            ' a value.
            If ANO_TRAB < empresa.InicioTempoServico And
                Business.Shared.Empresa <> 72 And
                Business.Shared.Empresa <> 73 And
                Business.Shared.Empresa <> 162 Then

                If Not (Business.Shared.Empresa = 18 And VALOR_ADICIONAL > 0) Then
                    Exit Sub
                End If
            End If

            If Business.Shared.Empresa = 72 Or Business.Shared.Empresa = 73 Then
                ADICIONAL_JALLATEC(funcionarioAtual)
            ElseIf Business.Shared.Empresa = 24 Then
                AdicionalPMGuarani(funcionarioAtual, itemAtual)
            ElseIf Business.Shared.Empresa = 162 Then
                AdicionalPMTorrorix(funcionarioAtual, itemAtual)
                ' Returns immediately, skipping the common recording and the VALOR_ADICIONAL reset
                ' below.
                Exit Sub
            Else
                ' The generic period-based calculation runs only when no company-specific routine
                ' has set a value.
                If VALOR_ADICIONAL = 0 Then

                    ' fxSal is swapped for the commission band while looking up the band and
                    ' restored afterwards, so other code still sees the employee's own band.
                    Dim fxSalLocal = fxSal

                    If (empresa.CalculaComissionadaProporcional = True And funcionarioAtual.CalculaComissionada = True) And
                        TRABALHOUCOMISSAO > 0 Then
                        fxSal = funcionarioAtual.FXSalFuncaoComissao
                    End If

                    ' The first lookup tolerates case and a trailing space in stored band codes.
                    ' The second retries with the trimmed code as typed.
                    Dim faixa = faixaSalarialList.Where(Function(x)
                                                            Return x.Codigo = Microsoft.VisualBasic.Trim(fxSal.ToUpper) Or
                                                            x.Codigo = Microsoft.VisualBasic.Trim(fxSal.ToUpper) & " "
                                                        End Function).FirstOrDefault

                    If faixa Is Nothing Then
                        faixa = faixaSalarialList.Where(Function(x)
                                                            Return x.Codigo = Microsoft.VisualBasic.Trim(fxSal)
                                                        End Function).FirstOrDefault
                    End If

                    fxSal = fxSalLocal

                    If Not faixa Is Nothing Then

                        ' A band without Anos falls back to ADIC_VALOR, which handles the
                        ' fixed-value bonus instead of counting periods.
                        If Not faixa.Anos Is Nothing Then
                            FXANOS = faixa.Anos
                        Else
                            FXANOS = 0
                        End If

                        FXPORC = faixa.Porcentagem

                        If FXANOS = 0 Then
                            ADIC_VALOR(funcionarioAtual, itemAtual, funcoes)
                        Else
                            QTD = 0

                            Dim quantAnos As Integer

                            ' Service years are capped at FimTempoServico when one is set. Under
                            ' company 147, employee code 2 is exempt from the cap.
                            If Not IsNothing(empresa.FimTempoServico) Then
                                If Business.Shared.Empresa = 147 Then
                                    If Not IsNothing(empresa.FimTempoServico) And
                                        funcionarioAtual.Codigo <> 2 Then
                                        quantAnos = IIf(ANO_TRAB > empresa.FimTempoServico, empresa.FimTempoServico, ANO_TRAB)
                                    Else
                                        quantAnos = ANO_TRAB
                                    End If
                                Else
                                    quantAnos = IIf(ANO_TRAB > empresa.FimTempoServico, empresa.FimTempoServico, ANO_TRAB)

                                End If
                            Else
                                quantAnos = ANO_TRAB
                            End If

                            ' When the band also has months, both the period and the service time
                            ' are converted to months. Example: 5 years 6 months is 66; 12 years 3
                            ' months is 147, giving 2 periods. This recomputation does not apply
                            ' the FimTempoServico cap.
                            If faixa.Meses <> "" Then
                                If CInt(faixa.Meses) > 0 Then
                                    FXANOS = ((FXANOS * 12) + faixa.Meses)
                                    quantAnos = (ANO_TRAB * 12) + MES_TRAB
                                End If
                            End If

                            ' Counts whole periods by repeated subtraction. Example: 23 years with
                            ' a 5-year period leaves QTD = 4. FXANOS is nonzero on this path.
                            While quantAnos >= FXANOS

                                quantAnos -= FXANOS

                                QTD += 1

                            End While

                            If Business.Shared.Empresa = 36 Then FXPORC = 5

                            ' "Sim"/"S" selects compound, and "Não"/"N" selects simple. Any other
                            ' value leaves VALOR_ADICIONAL at 0.
                            If sobrepoe <> "" Then
                                If sobrepoe = "Sim" Or sobrepoe = "S" Then
                                    ADIC_COMPOSTO(QTD)
                                ElseIf sobrepoe = "Não" Or sobrepoe = "N" Then
                                    ADIC_SIMPLES(QTD)
                                End If
                            Else
                                If empresa.AdicionalSobrepoe = "S" Then
                                    ADIC_COMPOSTO(QTD)
                                ElseIf empresa.AdicionalSobrepoe = "N" Then
                                    ADIC_SIMPLES(QTD)
                                End If
                            End If

                            ' Above four periods, QTD is replaced by five times the helper's
                            ' result for QTD/5. A further percentage of Base plus the bonus
                            ' already computed is then added on top.
                            If Business.Shared.Empresa = "20" And QTD > 4 Then
                                Dim qnt = Utils.TiraCasasAposVirgula(QTD / 5)
                                QTD = (qnt * 5)
                                VALOR_ADICIONAL = ((((Base) + VALOR_ADICIONAL) * QTD) / 100) + VALOR_ADICIONAL
                            End If


                        End If
                    End If
                End If
            End If
        End If

        ' Horas carries the period count into the recorded item. Company 113 in simple mode stores
        ' it multiplied by 5.
        Horas = QTD
        If Business.Shared.Empresa = 113 And empresa.AdicionalSobrepoe = "N" Then
            Horas = QTD * 5
        End If

        Total = VALOR_ADICIONAL

        ' Reset so the next call starts from zero, since this is shared form state.
        VALOR_ADICIONAL = 0

        ' For these job codes, the total is split evenly across QTD separate items, 93 to 100, one
        ' per period, each recorded with Horas = 1. Example: Total 900 with QTD 3 records 300 on
        ' items 93, 94 and 95. Periods beyond the eighth keep item 100.
        If Business.Shared.Empresa = 22 And
            (funcionarioAtual.CGFUNCAO = 3 Or
             funcionarioAtual.CGFUNCAO = 60 Or
             funcionarioAtual.CGFUNCAO = 73 Or
             funcionarioAtual.CGFUNCAO = 77 Or
             funcionarioAtual.CGFUNCAO = 97 Or
             funcionarioAtual.CGFUNCAO = 55 Or
             funcionarioAtual.CGFUNCAO = 75) Then
            Total = Total / QTD

            For c = 1 To QTD

                If c = 1 Then
                    itemAtual = itemList.Where(Function(x) x.Codigo = 93).FirstOrDefault
                ElseIf c = 2 Then
                    itemAtual = itemList.Where(Function(x) x.Codigo = 94).FirstOrDefault
                ElseIf c = 3 Then
                    itemAtual = itemList.Where(Function(x) x.Codigo = 95).FirstOrDefault
                ElseIf c = 4 Then
                    itemAtual = itemList.Where(Function(x) x.Codigo = 96).FirstOrDefault
                ElseIf c = 5 Then
                    itemAtual = itemList.Where(Function(x) x.Codigo = 97).FirstOrDefault
                ElseIf c = 6 Then
                    itemAtual = itemList.Where(Function(x) x.Codigo = 98).FirstOrDefault
                ElseIf c = 7 Then
                    itemAtual = itemList.Where(Function(x) x.Codigo = 99).FirstOrDefault
                ElseIf c = 8 Then
                    itemAtual = itemList.Where(Function(x) x.Codigo = 100).FirstOrDefault
                End If

                Horas = 1

                Grava12(funcionarioAtual, itemAtual)
            Next
        Else

            ' Every other case records a single entry for the original item.
            Grava12(funcionarioAtual, itemAtual)
        End If


    End Sub


End Class

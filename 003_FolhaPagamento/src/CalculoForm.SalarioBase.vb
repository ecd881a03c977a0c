' Calculates the base-salary entry of one employee for one payroll item and stores the results in
' form-level fields such as Valor, Total, Horas and FXANOS, which the GRAVA12, GRAVA16 and GRAVA20
' writers then persist. It first checks a pensioner's termination date, then lets helper routines
' move the shared salary-band field fxSal, comparing it with a saved copy to detect a progression.
' It looks the band up to get the monthly value and prorates it for 13th salary, rescission or the
' monthly payroll. It then writes the main item, an optional commission item and maternity items.
' Blocking problems are appended to calculoTextBox, counted in InconsistenciaCalculo and end the
' function with False; otherwise it returns True.
Imports System.Linq.Expressions
Imports FolhaPagamento.Business
Imports FolhaPagamento.Global_Module
Imports FolhaPagamento.FolhaCheckList
Imports System.Data.SqlClient
Imports FolhaPagamento.TB_INS_2016
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Dialogs

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has no return type, so it returns Object; callers get False when the employee must be
    ''' skipped and True when the calculation went ahead.
    ''' </summary>
    Function SALARIO_BASE(funcionarioAtual As Funcionario, itemAtual As Item)
        Dim Salario As Decimal = 0
        Dim Sal As Decimal = 0
        Dim faixaSalarialAtual As FaixaSalarial
        Dim fxSalOld As String

        ' Items with table code 70 are pension items, and EncerrarPensao returns the pensioner
        ' record whose DTDEMISSAO holds the end date of the pension.
        If itemAtual.CodigoTabela = "70" Then
            Dim pensionista As CalculoBusiness.Pensionista = New CalculoBusiness().EncerrarPensao(funcionarioAtual.Codigo)

            If Not IsNothing(pensionista.DTDEMISSAO) Then
                ' The pension ends in the payroll month being calculated, but the employee's
                ' Atividade is not 1, so the calculation is refused instead of paying past the end
                ' date.
                If Month(pensionista.DTDEMISSAO) = [Shared].Mes And Year(pensionista.DTDEMISSAO) = [Shared].Ano And Not funcionarioAtual.Atividade = 1 Then
                    InconsistenciaCalculo += 1
                    calculoTextBox.Text = calculoTextBox.Text & vbNewLine & "O(A) Pensionista " & funcionarioAtual.Codigo & "-" & funcionarioAtual.Nome & " Atingiu a Data de Encerramento da Pensão, o Cálculo não será realizado! Favor alterar a Atividade para 1 - Desligado, na TELA de Cadastro de Funcionário > Dados Contratuais" & vbNewLine
                    Return False
                End If
            End If

        End If

        ' Snapshot of the shared fxSal before ADIC_VALOR and the other helpers can change it;
        ' every progression check below compares against this copy.
        fxSalOld = fxSal

        ' Band progression only runs for companies whose code is not 15, 90, 94, 21 or 1; company
        ' 94 has its own routine further down.
        If Not [Shared].Empresa = 15 And Not [Shared].Empresa = 90 And Not [Shared].Empresa = 94 And Not [Shared].Empresa = 21 And Not [Shared].Empresa = 1 Then
            Dim funcaoAtual As Funcao = New FuncaoBusiness().Get(CodFuncao)

            ADIC_VALOR(funcionarioAtual, itemAtual, funcaoAtual)

            ' ADIC_VALOR left the band unchanged, so ADIC_VALOR_FAIXA gets its turn; a change from
            ' either is saved with the value that the new band carries.
            If fxSal = fxSalOld Then
                ADIC_VALOR_FAIXA(funcionarioAtual, itemAtual, funcaoAtual)

                If fxSalOld <> fxSal Then
                    faixaSalarialAtual = New FaixaSalarialBusiness().GetFaixaSalarial(fxSal, False)

                    If faixaSalarialAtual IsNot Nothing Then
                        funcionarioAtual.FxsAL = fxSal
                        funcionarioAtual.Salario = faixaSalarialAtual.Valor

                        ' Persists the new band and salary on the employee record so that later
                        ' months start from it.
                        result = New FuncionarioBusiness().UpdateFaixaSalarial(funcionarioAtual.Codigo, funcionarioAtual.FxsAL, funcionarioAtual.Salario)
                    End If
                End If

            Else
                ' 002 -> entra como 3001

                If Len(fxSalOld) < 4 Then
                    ' For old codes shorter than four characters only the numeric parts are
                    ' compared, and the move is accepted only upward: old number 5 and new number
                    ' 7 is accepted; old 7 and new 5 puts fxSal back to the old code.
                    Dim FaixaAnterior As String
                    Dim FaixaNovaNum As String

                    If fxSalOld IsNot Nothing Then
                        FaixaAnterior = Utils.ExtrairNumero(fxSalOld)
                    Else
                        ' A missing old band counts as 0, so any numeric new band is treated as a
                        ' progression.
                        FaixaAnterior = 0
                    End If

                    If fxSal IsNot Nothing Then
                        FaixaNovaNum = Utils.ExtrairNumero(fxSal)
                    Else
                        FaixaNovaNum = ""
                    End If

                    If FaixaNovaNum <> "" Then
                        If (CInt(FaixaNovaNum) > CInt(FaixaAnterior)) Then
                            faixaSalarialAtual = New FaixaSalarialBusiness().GetFaixaSalarial(fxSal, False)

                            If faixaSalarialAtual IsNot Nothing Then
                                funcionarioAtual.FxsAL = fxSal
                                funcionarioAtual.Salario = faixaSalarialAtual.Valor

                                result = New FuncionarioBusiness().UpdateFaixaSalarial(funcionarioAtual.Codigo, funcionarioAtual.FxsAL, funcionarioAtual.Salario)
                            End If
                        Else
                            ' Not higher, so the band is restored; in this path a band never moves
                            ' down.
                            fxSal = fxSalOld
                        End If
                    Else
                        fxSal = fxSalOld
                    End If

                Else
                    ' For codes of four or more characters any change is accepted, provided the
                    ' new code is not blank.
                    If fxSalOld <> fxSal Then
                        If Trim(fxSal) <> "" Then
                            faixaSalarialAtual = New FaixaSalarialBusiness().GetFaixaSalarial(fxSal, False)

                            If faixaSalarialAtual IsNot Nothing Then
                                funcionarioAtual.FxsAL = fxSal
                                funcionarioAtual.Salario = faixaSalarialAtual.Valor

                                result = New FuncionarioBusiness().UpdateFaixaSalarial(funcionarioAtual.Codigo, funcionarioAtual.FxsAL, funcionarioAtual.Salario)
                            End If
                        Else
                            ' A blank new band stops the calculation for this employee with a
                            ' message box instead of a log line.
                            MsgBox("Verifique a progressão da faixa salarial do funcionário " & funcionarioAtual.Codigo & "-" & funcionarioAtual.Nome & "!", vbInformation)
                            Return False
                        End If
                    End If
                End If
            End If
        End If

        If [Shared].Empresa = 94 Then
            ' Company 94 takes a new snapshot because the earlier block may already have changed
            ' fxSal before ATS_TORRORIX runs.
            fxSalOld = fxSal
            ATS_TORRORIX(funcionarioAtual)
            Dim FaixaAnterior As String
            Dim FaixaNovaNum As String

            ' The level is one character: the third one for three-character codes, otherwise the
            ' second. For example, old "A12" gives "2" and new "A13" gives "3".
            If Len(fxSalOld) = 3 Then
                FaixaAnterior = Microsoft.VisualBasic.Mid(fxSalOld, 3, 1)
            Else
                FaixaAnterior = Microsoft.VisualBasic.Mid(fxSalOld, 2, 1)
            End If

            If Len(fxSal) = 3 Then
                FaixaNovaNum = Microsoft.VisualBasic.Mid(fxSal, 3, 1)
            Else
                FaixaNovaNum = Microsoft.VisualBasic.Mid(fxSal, 2, 1)
            End If

            If FaixaNovaNum > FaixaAnterior Then
                funcionarioAtual.FxsAL = fxSal
                result = New FuncionarioBusiness().UpdateFaixaSalarial(funcionarioAtual.Codigo, funcionarioAtual.FxsAL, funcionarioAtual.Salario)
            Else
                fxSal = fxSalOld
            End If

        End If
        Dim inicioFaixa As String = Microsoft.VisualBasic.Mid(fxSal, 1, 2)

        If [Shared].Empresa = 43 Then
            ' Company 43 bands whose first two characters are at most 59 get a letter suffix from
            ' the years of service that TEMPO_SERVICO_SALGADO puts in ANO_TRAB.
            If CDbl(inicioFaixa) <= 59 Then
                TEMPO_SERVICO_SALGADO(funcionarioAtual)

                If Len(fxSal) = 3 Then
                    ' For a three-character code such as "12B", the base is "12" and a new letter
                    ' is appended to it.
                    fxSalOld = Microsoft.VisualBasic.Mid(fxSal, 1, 2)
                End If

                ' Suffix ranges by years: under 2 A, 2–3 B, 4–7 C, 8–11 D, 12–16 E, 17–22 F, 23–28
                ' G, 29 and over H. For example, "12B" with 5 years becomes "12C".
                If Me.ANO_TRAB < 2 Then fxSalOld = fxSalOld & "A"
                If Me.ANO_TRAB >= 2 And Me.ANO_TRAB < 4 Then fxSalOld = fxSalOld & "B"
                If Me.ANO_TRAB >= 4 And Me.ANO_TRAB < 8 Then fxSalOld = fxSalOld & "C"
                If Me.ANO_TRAB >= 8 And Me.ANO_TRAB < 12 Then fxSalOld = fxSalOld & "D"
                If Me.ANO_TRAB >= 12 And Me.ANO_TRAB < 17 Then fxSalOld = fxSalOld & "E"
                If Me.ANO_TRAB >= 17 And Me.ANO_TRAB < 23 Then fxSalOld = fxSalOld & "F"
                If Me.ANO_TRAB >= 23 And Me.ANO_TRAB < 29 Then fxSalOld = fxSalOld & "G"
                If Me.ANO_TRAB >= 29 And Me.ANO_TRAB <= 35 Then fxSalOld = fxSalOld & "H"
                If Me.ANO_TRAB > 35 Then fxSalOld = fxSalOld & "H"

                If fxSalOld <> fxSal Then
                    faixaSalarialAtual = New FaixaSalarialBusiness().GetFaixaSalarial(fxSalOld, False)

                    If faixaSalarialAtual IsNot Nothing Then
                        funcionarioAtual.FxsAL = fxSalOld
                        funcionarioAtual.Salario = faixaSalarialAtual.Valor

                        result = New FuncionarioBusiness().UpdateFaixaSalarial(funcionarioAtual.Codigo, funcionarioAtual.FxsAL, funcionarioAtual.Salario)

                    End If
                    fxSal = fxSalOld
                End If
            End If

        End If

        ' Final lookup of the band that is in effect. Missing Anos or Meses become 0 so that the
        ' later code reading FXANOS and FXMESES gets a number.
        faixaSalarialAtual = New FaixaSalarialBusiness().GetFaixaSalarial(fxSal, False)

        If faixaSalarialAtual IsNot Nothing Then
            Valor = faixaSalarialAtual.Valor

            If faixaSalarialAtual.Anos Is Nothing Then
                FXANOS = 0
            Else
                FXANOS = faixaSalarialAtual.Anos
            End If

            If faixaSalarialAtual.Meses IsNot Nothing Then
                FXMESES = faixaSalarialAtual.Meses
            Else
                FXMESES = 0
            End If

            FXPORC = faixaSalarialAtual.Porcentagem
        Else
            ' Second attempt with only the first four characters, for example "3001A" becomes
            ' "3001".
            inicioFaixa = Microsoft.VisualBasic.Mid(fxSal, 1, 4)

            faixaSalarialAtual = New FaixaSalarialBusiness().GetFaixaSalarial(inicioFaixa, False)

            If faixaSalarialAtual IsNot Nothing Then
                Valor = faixaSalarialAtual.Valor
                FXANOS = faixaSalarialAtual.Anos
                FXMESES = faixaSalarialAtual.Meses
                FXPORC = faixaSalarialAtual.Porcentagem
            Else
                ' With no band at all, the salary stored in the employee's BaseEncargo record is
                ' used; without that record the employee is skipped.
                Dim baseEncargoAtual As BaseEncargo = New BaseEncargoBusiness().GetBaseEncargo(funcionarioAtual.Codigo)

                If baseEncargoAtual Is Nothing Then
                    InconsistenciaCalculo += 1
                    calculoTextBox.Text = calculoTextBox.Text & vbNewLine & "Faixa salarial " & fxSal & " não encontrada para o funcionário  " & funcionarioAtual.Codigo & "-" & funcionarioAtual.Nome & "!" & vbNewLine
                    Return False
                Else
                    Valor = CDec(baseEncargoAtual.Salario)

                End If
            End If
        End If

        ' Total is reset so that values left over from the previous item or employee do not carry
        ' into this calculation.
        Me.Total = 0

        Dim decimo_Salgado As Decimal = 0

        ' Type "D" is the 13th-salary calculation; a 13th-salary entry, if present, supplies the
        ' hours and value.
        If Me.TipoCalc = "D" Then
            If Not Me.lancamento13Atual Is Nothing Then
                Me.Horas = lancamento13Atual.Horas
                decimo_Salgado = lancamento13Atual.Valor

                ' Variable items take the entered value as it is and report the proportional
                ' months as the quantity.
                If itemAtual.Variavel = "V" Then
                    Me.Horas = mesesProporcional13
                    Me.Total = decimo_Salgado
                Else

                    If Not funcionarioAtual.TipoSalario Is Nothing AndAlso funcionarioAtual.TipoSalario = "1" Then
                        ' TipoSalario "1" turns the monthly value into a daily rate before it is
                        ' multiplied by the entered hours.
                        Me.Valor = Me.Valor / 30
                    End If

                    Me.Total = Me.Horas * Me.Valor

                End If
            Else
                ' With no entry, pay is months/12 of the value; for example, 3000 over 8 months
                ' gives 250 × 8 = 2000. Twelve months pay the whole value, which avoids a division
                ' remainder.
                If Me.mesesProporcional13 = 12 Then
                    Me.Total = Me.Valor
                    Me.Horas = mesesProporcional13
                Else
                    Me.Total = (Me.Valor / 12) * mesesProporcional13
                    Me.Horas = mesesProporcional13
                End If
            End If
        Else
            Dim hrsTrab As Decimal = 0

            ' Rescission ("REC") takes hours from the rescission entry and every other calculation
            ' type takes them from the monthly entry; without an entry hrsTrab stays 0.
            If Me.TipoCalc = "REC" Then
                If Not Me.lancamentoRescisorioAtual Is Nothing Then
                    hrsTrab = lancamentoRescisorioAtual.Horas
                End If
            Else
                If Not Me.lancamentoMensalAtual Is Nothing Then
                    hrsTrab = lancamentoMensalAtual.Horas
                End If
            End If

            ' Entered hours replace the monthly value with hours × rate; for example, TipoSalario
            ' "1", Valor 3000 and 10 hours give 100 × 10 = 1000. TRABALHOU is forced to 30 so that
            ' the full-month path pays that amount whole.
            If hrsTrab > 0 Then

                Horas = hrsTrab

                If Not funcionarioAtual.TipoSalario Is Nothing AndAlso funcionarioAtual.TipoSalario = "1" Then
                    Me.Valor = Me.Valor / 30
                End If

                Me.Valor = Me.Horas * Me.Valor
                TRABALHOU = 30

            End If

            Me.TRABALHOUCOMISSAO = 0

            ' Commission days are counted only when both the company and the employee use
            ' proportional commissioned pay. A start in this month gives 30 − day + 1 (start on
            ' the 10th gives 21). An end in this month gives the end day. A start in this month
            ' takes precedence.
            If empresa.CalculaComissionadaProporcional = True AndAlso funcionarioAtual.CalculaComissionada = True Then
                If Month(funcionarioAtual.InicioComissao) = [Shared].Mes And Year(funcionarioAtual.InicioComissao) = [Shared].Ano Then
                    Me.TRABALHOUCOMISSAO = 30 - DateAndTime.Day(funcionarioAtual.InicioComissao) + 1
                ElseIf Month(funcionarioAtual.FimComissao) = [Shared].Mes And Year(funcionarioAtual.FimComissao) = [Shared].Ano Then
                    Me.TRABALHOUCOMISSAO = DateAndTime.Day(funcionarioAtual.FimComissao)
                End If
            End If

            If Me.Total <> 0 And Not funcionarioAtual.TipoSalario = "5" Then
                If funcionarioAtual.Atividade = "2" Or funcionarioAtual.Atividade = "1" Then
                    Me.Total = FormatNumber(Me.Valor / 30, 2)
                    Me.Total = FormatNumber(Me.Total * CInt(Me.TRABALHOU), 2)
                    Me.Horas = CInt(Me.TRABALHOU)
                Else
                    Dim vtrab As Decimal = Me.Total

                    Me.Total = FormatNumber(Me.Valor / 30, 2)
                    Me.Total = FormatNumber(Me.Total * vtrab, 2)

                End If
            Else
                ' wkDIA is filled by DIAS_DO_MES only when it is still empty, and it is the
                ' threshold for a partial month.
                If wkDIA = "" Then
                    Call DIAS_DO_MES()
                End If

                If Me.TRABALHOU < CInt(wkDIA) And Not funcionarioAtual.TipoSalario = "5" Then

                    ' Company 16, firm 1, employees admitted this month get a daily rate based on
                    ' the real length of the month; for example, 3100 in a 31-day month gives 100
                    ' per day. Everyone else uses Valor/30.
                    If ([Shared].Empresa = 16 AndAlso [Shared].Firma = 1) AndAlso (Not funcionarioAtual.DataAdmissao Is Nothing AndAlso funcionarioAtual.DataAdmissao.Value.Month = [Shared].Mes AndAlso funcionarioAtual.DataAdmissao.Value.Year = [Shared].Ano) Then


                        wkDIA = System.DateTime.DaysInMonth([Shared].Ano, [Shared].Mes)
                        Me.Total = CDbl(Me.Valor) / CDbl(wkDIA)
                    Else
                        Me.Total = Me.Valor / 30
                    End If
                    ' Commission days are deducted here because they are paid separately through
                    ' Sal and the table-69 item.
                    Me.Total = Me.Total * CInt(Me.TRABALHOU - Me.TRABALHOUCOMISSAO)

                    ' The sick-leave amount is valued only while the leave days do not exceed
                    ' DiasAuxilioDoenca. It leaves out leave days inside the commission period and
                    ' is rounded to two decimals.
                    If Me.DiasAfast <= Me.DiasAuxilioDoenca Then

                        Me.TotalAfast = Me.Valor / 30
                        Me.TotalAfast = CDbl(Me.TotalAfast) * (CInt(Me.DiasAfast) - Me.DiasAfastComissao)
                        Me.TotalAfast = FormatNumber(Me.TotalAfast, 2)
                    End If

                    ' TipoPrevidencia 2 with AuxilioDoencaIntegral "Sim" values every leave day,
                    ' whatever the DiasAuxilioDoenca limit is.
                    If (funcionarioAtual.TipoPrevidencia) = 2 AndAlso empresa.AuxilioDoencaIntegral = "Sim" AndAlso (CDbl(Me.TotalAfast) > 0 Or Me.DiasAfast > 0) Then
                        Me.TotalAfast = Me.Valor / 30
                        Me.TotalAfast = CDbl(Me.TotalAfast) * (CInt(Me.DiasAfast) - Me.DiasAfastComissao)
                        Me.TotalAfast = FormatNumber(Me.TotalAfast, 2)
                    End If

                    ' The maternity amount is the daily rate × DiasMaternidade and is paid through
                    ' its own item in the maternity block below.
                    If VariaveisGlobais.LicencaMaternidade = "S" Then
                        Me.TotalAfastM = Me.Valor / 30
                        Me.TotalAfastM = CDbl(Me.TotalAfastM) * Me.DiasMaternidade
                    End If

                    If ProMaternidade = "S" Then
                        Me.TotalAfastProMat = Me.Valor / 30
                        Me.TotalAfastProMat = CDbl(Me.TotalAfastProMat) * Me.DiasProMaternidade
                        Me.TotalAfastProMat = FormatNumber(Me.TotalAfastProMat, 2)
                    End If

                    If empresa.CalculaComissionadaProporcional = True AndAlso funcionarioAtual.CalculaComissionada = True Then
                        ' Commission pay is proportional: SalarioFuncaoComissao × commission days
                        ' / 30.
                        Sal = (funcionarioAtual.SalarioFuncaoComissao * CInt(Me.TRABALHOUCOMISSAO)) / 30
                    End If
                Else
                    If empresa.CalculaComissionadaProporcional = True AndAlso funcionarioAtual.CalculaComissionada = True Then
                        Sal = (funcionarioAtual.SalarioFuncaoComissao * CInt(Me.TRABALHOUCOMISSAO)) / 30
                        ' In a full month with proportional commission, the base covers only the
                        ' days outside the commission period.
                        Me.Total = ((Me.Valor * CInt(Me.TRABALHOU - Me.TRABALHOUCOMISSAO)) / 30)
                    Else
                        ' Calculation type 40 with vacation days pays only those days at Valor/30
                        ' per day; otherwise the full month's value is paid.
                        If Me.IdTipoCalculo = 40 And Me.rDiasFerias > 0 Then
                            Me.Total = (Me.Valor / 30) * Me.rDiasFerias
                        Else
                            Me.Total = Me.Valor
                        End If
                    End If
                End If

                ' Horas records the number of days paid, so that it matches the Total just
                ' calculated.
                If empresa.CalculaComissionadaProporcional = True Then
                    Me.Horas = CInt(Me.TRABALHOU - Me.TRABALHOUCOMISSAO)
                Else
                    If Me.IdTipoCalculo = 40 And Me.rDiasFerias > 0 Then
                        Me.Horas = Me.rDiasFerias
                    Else
                        Me.Horas = CInt(Me.TRABALHOU)
                    End If
                End If
            End If
        End If

        ' Writes the main item with the current Horas and Total; the blocks below temporarily
        ' overwrite these fields.
        GRAVA12(funcionarioAtual, itemAtual)

        If empresa.CalculaComissionadaProporcional = True AndAlso funcionarioAtual.CalculaComissionada = True AndAlso Me.TRABALHOUCOMISSAO > 0 Then
            Dim itemComissionada As Item = itemList.Where(Function(x) x.CodigoTabela = "69").FirstOrDefault

            If Not itemComissionada Is Nothing Then
                Dim VT As Decimal = Me.Total

                Me.Horas = Me.TRABALHOUCOMISSAO - Me.DiasAfastComissao
                ' Commission pay is reduced by leave days inside the commission period; for
                ' example, Sal 600 over 20 days with 5 leave days gives 600 × 15 / 20 = 450.
                Me.Total = (Sal * (Me.TRABALHOUCOMISSAO - Me.DiasAfastComissao)) / Me.TRABALHOUCOMISSAO

                GRAVA12(funcionarioAtual, itemComissionada)

                ' Horas and Total are restored so that the maternity blocks and the caller see the
                ' base values again.
                Me.Horas = Me.TRABALHOU
                Me.Total = VT
            Else
                InconsistenciaCalculo += 1
                ' A missing table-69 item is only logged; the base salary has already been written
                ' and the function goes on.
                calculoTextBox.Text = calculoTextBox.Text & vbNewLine & "Não foi encontrado item parametrizado como Salário Cargo Comissão. Não será calculado Salário proporcioal a função comissionada do funcionário " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & vbNewLine
            End If
        End If

        ' LICENÇA MATERNIDADE _INICIO_
        If Not Me.TotalAfastM = 0 Then
            ' Maternity pay needs the company AuxilioDoenca flag. AndAlso binds tighter than
            ' OrElse, so the test reads (RPPS with the firm's RPPSCalculaMaternidade flag) or
            ' INSS.
            If empresa.AuxilioDoenca = "Sim" Then
                Dim itemMaternidade As Item = New Item()

                If (funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS) AndAlso firma.RPPSCalculaMaternidade = "Sim" OrElse
                    (funcionarioAtual.TipoPrevidencia = TipoPrevidencia.INSS) Then

                    If funcionarioAtual.TipoPrevidencia = TipoPrevidencia.INSS Then
                        ' Only items with code under 500 are considered: table 24 for INSS and
                        ' table 40 for RPPS.
                        itemMaternidade = itemList.Where(Function(x) x.Codigo < 500 And x.CodigoTabela = "24").FirstOrDefault
                    Else
                        itemMaternidade = itemList.Where(Function(x) x.Codigo < 500 And x.CodigoTabela = "40").FirstOrDefault
                    End If

                    If Not itemMaternidade Is Nothing Then
                        ' Total is replaced by the maternity amount before writing. 13th salary
                        ' and rescission use their own writers.
                        Me.Total = Me.TotalAfastM

                        If Me.TipoCalc = "D" Then
                            Call GRAVA16(funcionarioAtual, itemMaternidade)
                        ElseIf Me.TipoCalc = "REC" Then
                            Call GRAVA20(funcionarioAtual, itemMaternidade)
                        ElseIf Me.TipoCalc = "REC" Then
                            result = New CalculoBusiness().InsertRescisao(funcionarioAtual, itemAtual, Me.Horas, Me.Total, Me.FXIRRF)
                        Else
                            ' For the monthly calculation, the item is inserted only when no
                            ' calculation row exists yet for it, so recalculating does not
                            ' duplicate the entry.
                            Me.contar = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, itemMaternidade.Codigo, True, True, 0, 0, 0, Nothing, Nothing).Count

                            If Me.contar = 0 Then
                                result = New CalculoBusiness().Insert(funcionarioAtual, itemMaternidade, Me.DiasMaternidade, Me.Total, Me.FXIRRF)
                                Call GravaMaternidade(itemAtual, funcionarioAtual)
                            End If
                        End If

                        ' Clears Horas and the tax bands after writing so they do not carry over
                        ' to the next item.
                        Me.Horas = 0
                        Me.FXIRRF = 0
                        Me.FXINSS = 0
                    Else

                        If funcionarioAtual.TipoPrevidencia = TipoPrevidencia.INSS Then
                            InconsistenciaCalculo += 1
                            calculoTextBox.Text = calculoTextBox.Text & vbNewLine & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Não foi encontrado nenhum item definido com código de tabela 24 - Salário Maternidade (INSS), o cálculo não será efetuado automaticamente!" & vbNewLine

                        Else
                            InconsistenciaCalculo += 1
                            calculoTextBox.Text = calculoTextBox.Text & vbNewLine & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Não foi encontrado nenhum item definido com código de tabela 40 - Salário Maternidade (RPPS), o cálculo não será efetuado automaticamente!" & vbNewLine

                        End If
                        ' Clears the global maternity flag when no item is configured for it.
                        VariaveisGlobais.LicencaMaternidade = ""
                    End If
                End If
            End If
        End If

        ' LICENÇA MATERNIDADE _FIM_


        ' PRORROGAÇÃO LICENÇA MATERNIDADE _INICIO_
        If Not Me.TotalAfastProMat = 0 Then
            If empresa.AuxilioDoenca = "Sim" Then
                ' The maternity-extension item is looked up the same way, with code under 500 and
                ' table code 47.
                Dim itemProMaternidade As Item = itemList.Where(Function(x) x.Codigo < 500 And x.CodigoTabela = "47").FirstOrDefault

                If Not itemProMaternidade Is Nothing Then
                    Me.Total = Me.TotalAfastProMat

                    If Me.TipoCalc = "D" Then
                        Call GRAVA16(funcionarioAtual, itemProMaternidade)
                    ElseIf Me.TipoCalc = "REC" Then
                        Call GRAVA20(funcionarioAtual, itemProMaternidade)
                    ElseIf Me.TipoCalc = "REC" Then
                        result = New CalculoBusiness().InsertRescisao(funcionarioAtual, itemAtual, Me.Horas, Me.Total, Me.FXIRRF)
                    Else
                        Me.contar = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, itemProMaternidade.Codigo, True, True, 0, 0, 0, Nothing, Nothing).Count

                        If Me.contar = 0 Then
                            ' Stores DiasProMaternidade as the quantity together with the
                            ' extension amount that has just been placed in Total.
                            result = New CalculoBusiness().Insert(funcionarioAtual, itemProMaternidade, Me.DiasProMaternidade, Me.Total, Me.FXIRRF)
                            Call GravaProMaternidade(funcionarioAtual, itemAtual)
                        End If
                    End If
                    Me.Horas = 0
                    Me.FXIRRF = 0
                    Me.FXINSS = 0
                Else
                    InconsistenciaCalculo += 1
                    calculoTextBox.Text = calculoTextBox.Text & vbNewLine & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Não foi encontrado nenhum item definido com código de tabela 47 - Prorrogação Licença Maternidade, o cálculo não será efetuado automaticamente!" & vbNewLine
                End If


            End If
        End If
        ' PRORROGAÇÃO LICENÇA MATERNIDADE _FIM_
        Return True
    End Function

End Class

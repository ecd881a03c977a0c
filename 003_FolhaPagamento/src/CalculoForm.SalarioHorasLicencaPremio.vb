' Computes hour-based salary items and premium-leave items for one employee and payroll item. The
' routines work on fields shared across the partial CalculoForm class, such as fxSal, Valor,
' Horas, Total, TipoCalc and the current monthly, 13th, rescission and fixed launch records. Each
' routine finds a rate, takes the hours or days from the launch that matches the calculation type,
' computes Total, and then calls Grava12 once Horas and Total hold the result. SALARIO_HORAS may
' first move the employee to a new salary band and save it before pricing. Problems are appended
' to calculoTextBox with InconsistenciaCalculo incremented, or shown in a message box, and the
' functions return False when the item is skipped.
Imports Business
Imports System.Collections.Generic

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True after calling Grava12. Returns False when a blank new band code stops the
    ''' progression or a firm-fixed item has a zero reference value. No return type is declared, so
    ''' the result is an Object.
    ''' </summary>
    Public Function SALARIO_HORAS(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        ' For company 21, salary type 5 takes the trimmed band code from the employee record.
        ' Otherwise fxSal keeps the value it already had.
        If [Shared].Empresa = 21 And (funcionarioAtual.TipoSalario = "5") Then
            fxSal = Trim(funcionarioAtual.FxsAL)
        End If
        Dim wk_ultimaLetraAntiga As String
        Dim wk_ultimaLetraAtual As String
        Dim wk_Valor_Faixa As FaixaSalarial
        ' Snapshot of the band code before ADIC_VALOR and ADIC_VALOR_FAIXA run, so the comparisons
        ' below can tell whether fxSal changed across those calls.
        Dim wk_Codigo_faixasalarial As String = fxSal
        ' Band progression is skipped for companies 15, 90, 94, 21 and 1, whose rate comes
        ' straight from the current fxSal.
        If [Shared].Empresa <> 15 And [Shared].Empresa <> 90 And [Shared].Empresa <> 94 And [Shared].Empresa <> 21 And [Shared].Empresa <> 1 Then
            Dim funcaoObj As Funcao = New FuncaoBusiness().Get(CodFuncao)
            'Chama Função do Módulo para Adicionar Valor 
            ADIC_VALOR(funcionarioAtual, itemAtual, funcaoObj)
            ' When ADIC_VALOR left the band unchanged, ADIC_VALOR_FAIXA is called next, and any
            ' band it sets is written back to the employee.
            If fxSal = wk_Codigo_faixasalarial Then
                ADIC_VALOR_FAIXA(funcionarioAtual, itemAtual, funcaoObj)
                'Se a Faixa Salarial da função for difetente da Faixa salarial do Funcionário, Mude faixa do 
                'Funcionário para a nova Faixa Salarial
                If fxSal <> wk_Codigo_faixasalarial Then
                    ' A new band is applied only if GetFaixaSalarial finds it. The employee's band
                    ' code and salary are then updated in memory and saved through
                    ' UpdateFaixaSalarial.
                    wk_Valor_Faixa = New FaixaSalarialBusiness().GetFaixaSalarial(fxSal, False)
                    If wk_Valor_Faixa IsNot Nothing Then
                        funcionarioAtual.FxsAL = fxSal
                        funcionarioAtual.Salario = wk_Valor_Faixa.Valor
                        result = New FuncionarioBusiness().UpdateFaixaSalarial(funcionarioAtual.Codigo, funcionarioAtual.FxsAL, funcionarioAtual.Salario)
                    End If
                End If
            Else
                ' For codes shorter than four characters, the band is judged by its last letter:
                ' the third character of a three-character code, or the second otherwise. The move
                ' is kept only if the new letter sorts after the old one, so a change from 12B to
                ' 12C is applied while 12C to 12B is undone.
                If Len(wk_Codigo_faixasalarial) < 4 Then
                    If Len(wk_Codigo_faixasalarial) = 3 Then
                        wk_ultimaLetraAntiga = Mid(wk_Codigo_faixasalarial, 3, 1)
                    Else
                        wk_ultimaLetraAntiga = Mid(wk_Codigo_faixasalarial, 2, 1)
                    End If
                    If Len(fxSal) = 3 Then
                        wk_ultimaLetraAtual = Mid(fxSal, 3, 1)
                    Else
                        wk_ultimaLetraAtual = Mid(fxSal, 2, 1)
                    End If
                    If wk_ultimaLetraAtual > wk_ultimaLetraAntiga Then
                        wk_Valor_Faixa = New FaixaSalarialBusiness().GetFaixaSalarial(fxSal, False)
                        If wk_Valor_Faixa IsNot Nothing Then
                            funcionarioAtual.FxsAL = fxSal
                            funcionarioAtual.Salario = wk_Valor_Faixa.Valor
                            result = New FuncionarioBusiness().UpdateFaixaSalarial(funcionarioAtual.Codigo, funcionarioAtual.FxsAL, funcionarioAtual.Salario)
                        End If
                    Else
                        ' A backward or equal move is rejected by restoring the original code, so
                        ' the rate below comes from the old band.
                        fxSal = wk_Codigo_faixasalarial
                    End If
                Else
                    ' Codes of four or more characters are accepted as given. A blank new code
                    ' stops the item with a message and returns False.
                    If wk_Codigo_faixasalarial <> fxSal Then
                        If Trim(fxSal) <> "" Then
                            wk_Valor_Faixa = New FaixaSalarialBusiness().GetFaixaSalarial(fxSal, False)
                            If wk_Valor_Faixa IsNot Nothing Then
                                funcionarioAtual.FxsAL = fxSal
                                funcionarioAtual.Salario = wk_Valor_Faixa.Valor
                                result = New FuncionarioBusiness().UpdateFaixaSalarial(funcionarioAtual.Codigo, funcionarioAtual.FxsAL, funcionarioAtual.Salario)
                            End If
                        Else
                            MsgBox("Verifique a progressão da faixa salarial do funcionário " & funcionarioAtual.Codigo & "-" & funcionarioAtual.Nome & "!", MsgBoxStyle.Information)
                            Return False
                        End If
                    End If
                End If
            End If
        End If

        ' Both sides are trimmed so padded codes still match. The band's value is the hourly rate,
        ' and a missing Anos or Porcentagem becomes 0 in FXANOS or FXPORC.
        wk_Valor_Faixa = faixaSalarialList.Where(Function(x) Trim(x.Codigo) = Trim(fxSal)).FirstOrDefault()
        Valor = CType(wk_Valor_Faixa.Valor, Decimal)
        FXANOS = CType(IIf(wk_Valor_Faixa.Anos IsNot Nothing, wk_Valor_Faixa.Anos, 0), Decimal)
        FXPORC = CType(IIf(wk_Valor_Faixa.Porcentagem IsNot Nothing, wk_Valor_Faixa.Porcentagem, 0), Decimal)
        Total = 0 ' Total do Provento Mensal
        Horas = 0 ' Quantidade de Horas do Provento Mensal
        'Compara Tipo de Calculo - M=Mensal, D=13 Salário
        If TipoCalc = "D" Then
            ' The 13th salary reads the 13th launch, REC reads the rescission launch, and any
            ' other type reads the monthly launch. A missing launch leaves Horas at 0.
            If lancamento13Atual IsNot Nothing Then
                Horas = lancamento13Atual.Horas
            End If
        ElseIf TipoCalc = "REC" Then
            If lancamentoRescisorioAtual IsNot Nothing Then
                Horas = lancamentoRescisorioAtual.Horas
            End If
        Else
            If lancamentoMensalAtual IsNot Nothing Then
                Horas = lancamentoMensalAtual.Horas
            End If
        End If
        ' Total do Valor do Provento
        If Horas > 0 Then
            ' Launched hours take priority: 10 hours at a rate of 15 gives a Total of 150, and the
            ' fixed launch is not consulted.
            Total = Horas * Valor
        Else
            ' Without launched hours, the fixed launch decides. Class H means hours and class V
            ' means a money amount. Type FI takes the figure from the launch and type FF takes it
            ' from the item's reference value.
            If lancamentoFixoAtual IsNot Nothing Then
                Dim wk_ClasseL As String = lancamentoFixoAtual.Classe
                Dim wk_TipoL As String = lancamentoFixoAtual.Tipo
                Dim wk_ValorL As String = lancamentoFixoAtual.Valor
                If wk_ClasseL = "H" Then
                    If wk_TipoL = "FI" Then
                        Horas = wk_ValorL
                        If TipoCalc = "D" Then
                            ' For the 13th salary, fixed hours are prorated by months: 220 hours
                            ' with 6 proportional months gives 110 hours.
                            Horas = (Horas / 12) * mesesProporcional13
                        End If
                        Total = Valor * Horas
                        ' Outside the 13th salary, a month not worked in full (TRABALHOU not 30 or
                        ' 31) may be prorated by days. Horas is rounded to 2 decimals through
                        ' FormatNumber, but Total is not rounded.
                        If TRABALHOU <> 30 And TRABALHOU <> 31 And TipoCalc <> "D" Then
                            ' This branch applies when no maternity leave covers the whole month
                            ' and there are no leave days. It prorates by days worked only when
                            ' the fixed hours equal JORESP, some maternity days exist, or
                            ' IdTipoCalculo is 40.
                            If DiasMaternidade <> 30 And DiasProMaternidade <> 30 And LicencaMaternidade <> "S" And ProMaternidade <> "S" And DiasAfast = 0 Then
                                If (TRABALHOU > 0 And (JORESP = wk_ValorL Or (DiasMaternidade > 0 Or DiasProMaternidade > 0))) Or (TRABALHOU > 0 And IdTipoCalculo = 40) Then
                                    If Month(funcionarioAtual.DataAdmissao) = [Shared].Mes And Year(funcionarioAtual.DataAdmissao) = [Shared].Ano Then
                                        Dim Dia As Integer = Date.DaysInMonth([Shared].Ano, [Shared].Mes)
                                        wkDIA = Dia
                                        ' In the admission month the divisor is the length of that
                                        ' month: 2200 for 15 days of a 31-day month gives about
                                        ' 1064.52, with Horas 106.45.
                                        Total = Total / wkDIA * TRABALHOU
                                        Horas = FormatNumber((Horas / wkDIA * TRABALHOU), 2)
                                    Else
                                        ' Example: a rate of 10, 220 fixed hours and 15 days
                                        ' worked gives a Total of 2200 / 30 * 15 = 1100 and Horas
                                        ' of 110.00.
                                        Total = (Total / 30) * TRABALHOU
                                        Horas = FormatNumber(((Horas / 30) * TRABALHOU), 2)
                                    End If
                                End If
                            Else
                                ' Otherwise, when leave or maternity days exist, they are paid as
                                ' if worked and added to TRABALHOU before prorating. This still
                                ' requires the fixed hours to equal JORESP.
                                If (DiasAfast > 0 Or DiasMaternidade > 0 Or DiasProMaternidade > 0) And TRABALHOU <> 30 And TRABALHOU > 0 And JORESP = wk_ValorL Then
                                    If Month(funcionarioAtual.DataAdmissao) = [Shared].Mes And Year(funcionarioAtual.DataAdmissao) = [Shared].Ano Then
                                        Dim Dia As Integer = Date.DaysInMonth([Shared].Ano, [Shared].Mes)
                                        wkDIA = Dia
                                        Total = Total / wkDIA * (TRABALHOU + DiasAfast + DiasProMaternidade + DiasMaternidade)
                                        Horas = FormatNumber((Horas / wkDIA * (TRABALHOU + DiasAfast + DiasProMaternidade + DiasMaternidade)), 2)
                                    Else
                                        Total = (Total / 30) * (TRABALHOU + DiasAfast + DiasProMaternidade + DiasMaternidade)
                                        Horas = FormatNumber(((Horas / 30) * (TRABALHOU + DiasAfast + DiasProMaternidade + DiasMaternidade)), 2)
                                    End If
                                End If
                            End If
                        End If
                    End If
                    If wk_TipoL = "FF" Then 'Pega horas da firma
                        ' Firm-fixed hours multiply the rate by the item's reference value. A null
                        ' reference gives a Total of 0.
                        If itemAtual.ValorReferencia IsNot Nothing Then
                            Total = Valor * itemAtual.ValorReferencia
                        Else
                            Total = 0
                        End If
                        ' A zero reference value aborts the item: it is counted as an
                        ' inconsistency, explained in calculoTextBox, and Grava12 is not called.
                        If itemAtual.ValorReferencia = 0 Then
                            InconsistenciaCalculo += 1
                            calculoTextBox.Text += vbNewLine & "Confira o fixo de firma do item " & itemAtual.Codigo & " e o lançamento fixo do funcionário " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". O cálculo não será efetuado. " & vbNewLine
                            Return False
                        End If
                        Horas = itemAtual.ValorReferencia
                    End If
                End If
                If wk_ClasseL = "V" Then
                    If wk_TipoL = "FI" Then
                        ' Class V launches set Total to a money amount directly, so Horas stays 0
                        ' and Valor plays no part.
                        Total = wk_ValorL
                    ElseIf wk_TipoL = "FF" Then
                        Total = itemAtual.ValorReferencia
                    End If
                End If
            End If
        End If

        ' Grava12 runs with whatever Horas and Total were reached, including 0 when no launch
        ' applied.
        Grava12(funcionarioAtual, itemAtual)
        Return True
    End Function
    ''' <summary>
    ''' Prices launched hours at the band value divided by the employee's monthly hours: a band of
    ''' 2200 over 220 hours with 10 hours launched gives 100.00. When the monthly hours are 0, only
    ''' a message is shown and nothing is recorded.
    ''' </summary>
    Public Sub SALARIO_HORASMes(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        'Compara Tipo de Calculo - M=Mensal, D=13 Salário
        If TipoCalc = "D" Then
            ' For the 13th salary, the monthly hours come from busca_horas_mensais. When a 13th
            ' launch exists the routine returns here whatever the outcome; otherwise it falls
            ' through to the monthly launch below.
            If lancamento13Atual IsNot Nothing Then
                Horas = lancamento13Atual.Horas
                fxSal = Trim(funcionarioAtual.FxsAL)
                JORESP = busca_horas_mensais(funcionarioAtual)
                ' The list code must match the trimmed employee band code exactly.
                Dim wk_Valor_Faixa As FaixaSalarial = faixaSalarialList.Where(Function(x) x.Codigo = fxSal).FirstOrDefault()
                Valor = CType(wk_Valor_Faixa.Valor, Decimal)
                Total = 0 ' Total do Provento Mensal
                If JORESP > 0 Then
                    Total = FormatNumber((Valor / JORESP) * Horas, 2)
                    Grava12(funcionarioAtual, itemAtual)
                Else
                    MsgBox("Para calcular o item " & itemAtual.Codigo & ", informe a jornada especial no cadastro do funcionário " & funcionarioAtual.Codigo & "", MsgBoxStyle.Information)
                End If
                Return
            End If
        End If
        If lancamentoMensalAtual IsNot Nothing Then
            Horas = lancamentoMensalAtual.Horas
            fxSal = Trim(funcionarioAtual.FxsAL)
            ' The monthly calculation takes its divisor from CargaHoraria instead of
            ' busca_horas_mensais.
            JORESP = funcionarioAtual.CargaHoraria
            Dim wk_Valor_Faixa As FaixaSalarial = faixaSalarialList.Where(Function(x) x.Codigo = fxSal).FirstOrDefault()
            Valor = CType(wk_Valor_Faixa.Valor, Decimal)
            Total = 0 ' Total do Provento Mensal
            If JORESP > 0 Then
                Total = FormatNumber((Valor / JORESP) * Horas, 2)
                Grava12(funcionarioAtual, itemAtual)
            Else
                MsgBox("Para calcular o item " & itemAtual.Codigo & ", informe a jornada especial no cadastro do funcionário " & funcionarioAtual.Codigo & "", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Computes premium-leave pay in two exclusive cases. An empty TipoCalc is driven by the
    ''' monthly launch, and a rescission is driven by the remaining leave balance. Any exception is
    ''' counted, logged with its message, and gives a False result.
    ''' </summary>
    Public Function LicencaPremio(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Try
            Horas = 0
            Total = 0
            Dim wk_saldo As Integer
            Dim wk_diaLicenca As Integer = 0
            ' Only an empty TipoCalc takes the launch path. A launch with a positive Valor is
            ' handed entirely to OUTRAS_CLASSI.
            If TipoCalc = "" Then
                If lancamentoMensalAtual IsNot Nothing Then
                    If lancamentoMensalAtual.Valor > 0 Then
                        OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0)
                    Else
                        ' The averages are skipped when CalculouMediaLP is already S. Their value
                        ' is added to the base that BASE_DE_CALCULO leaves in Base.
                        If CalculouMediaLP <> "S" Then
                            ValoresMediosLP(funcionarioAtual)
                        End If
                        BASE_DE_CALCULO(funcionarioAtual, itemAtual)
                        Base = Base + ValorMediaLicencaPremio
                        ' A zero base is reported but does not stop the item, which is still
                        ' recorded with a Total of 0.
                        If Base = 0 Then
                            InconsistenciaCalculo += 1
                            calculoTextBox.Text += vbNewLine & "O item " & itemAtual.Codigo & " - " & itemAtual.DescricaoDetalhada & " está sem base de cálculo, o item não será calculado para o funcionário " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & "!" & vbNewLine
                        End If
                        wk_diaLicenca = lancamentoMensalAtual.Horas
                        ' The launch's Horas field holds days of leave: a base of 3000 with 10
                        ' days gives 3000 / 30 * 10 = 1000.
                        Total = (Base / 30) * wk_diaLicenca
                        Horas = wk_diaLicenca
                        Grava12(funcionarioAtual, itemAtual)
                    End If
                End If
            End If

            ' In a rescission with the leave option set to 1, the balance is read for the
            ' dismissal date. A zero or negative balance pays nothing.
            If CalculoRescisaoForm.LicencaPremio = 1 AndAlso TipoCalc = "REC" Then
                wk_saldo = (New TbLicencaPremioBusiness().VerificaSaldoLicencaPremio(funcionarioAtual.Codigo, CType(funcionarioAtual.DataDemissao, DateTime)))

                If wk_saldo > 0 Then
                    wk_diaLicenca = wk_saldo
                Else
                    wk_diaLicenca = 0
                End If

                If wk_diaLicenca > 0 Then
                    Horas = wk_diaLicenca
                    ' A null rescission base counts as 0, and the item is recorded only when Total
                    ' is nonzero: 5 days on a base of 3000 gives 500.
                    Total = ((CalculoRescisaoForm.BaseCalculoLicPre.GetValueOrDefault / 30) * wk_diaLicenca)

                    If Total <> 0 Then
                        Grava12(funcionarioAtual, itemAtual)
                    End If
                End If
            End If

            Return True
        Catch ex As Exception
            ' Any failure above is counted as an inconsistency and appended to calculoTextBox
            ' instead of being raised to the caller.
            InconsistenciaCalculo += 1
            calculoTextBox.Text += vbNewLine & "Erro ao calcular o item " & itemAtual.Codigo & " para o funcionário " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ": " & ex.Message & vbNewLine
            Return False
        End Try
    End Function

End Class

' Works out how many months of 13th-salary entitlement an employee has in the current payroll
' year. It stores the result in the form's mesesProporcional13 field and keeps a worked-days count
' in TRABALHOU_13. The employee's Atividade code picks the rule: spans between admission and
' termination dates, absence months reported by CALCULA_MES_AFASTADO_13 when TipoCalc is "D", or
' absence days summed from afastamentoList and turned into months. Values typed in the percentage
' and month text boxes are applied last. The Boolean result tells the caller whether any months
' remain.
Imports Business.EnumTipoOperacao
Imports Business.TableAdapters.queriesTableAdapter

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

#Region "FUNCOES 13 SALARIO"

    ''' <summary>
    ''' Returns False only when the final month count is zero. An admission date that IsDate rejects
    ''' shows a message and returns True.
    ''' </summary>
    Public Function BUSCA_13(ByVal funcionarioAtual As Business.Funcionario, Optional ByVal itemAtual As Business.Item = Nothing)

        Dim Cont1 As Integer = 0
        Dim TOT_FALT_13 As Integer = 0

        Dim L_DTINI As Date
        Dim L_DTFIN As Date

        MotAfast = 0

        ' Starts from a full year of days, which the Atividade "1" and "2" paths replace or
        ' reduce.
        TRABALHOU_13 = 365

        ' For an admission earlier in the payroll year, counts the months left after the admission
        ' month, plus one when at least 14 days of that month remain. Admitted 10 March: 12 - 3 =
        ' 9, and 31 - 10 = 21 ≥ 14 gives 10. Any other case defaults to 12.
        If Month(funcionarioAtual.DataAdmissao) <= Business.Shared.Mes And Year(funcionarioAtual.DataAdmissao) = Business.Shared.Ano Then

            mesesProporcional13 = 12 - Month(funcionarioAtual.DataAdmissao)
            ' Day 0 of the following month makes DateSerial return the last day of the admission
            ' month.
            Dim dia_diff = Microsoft.VisualBasic.Day(DateSerial(Year(funcionarioAtual.DataAdmissao), Month(funcionarioAtual.DataAdmissao) + 1, 0)) - Microsoft.VisualBasic.Day(funcionarioAtual.DataAdmissao)
            If dia_diff >= 14 Then
                mesesProporcional13 += 1
            End If
        Else
            mesesProporcional13 = 12
        End If


        If Not IsDate(funcionarioAtual.DataAdmissao) Then
            MsgBox("Data de admissão do funcionario " & funcionarioAtual.Codigo & "-" & funcionarioAtual.Nome & " inválida!",
                   MsgBoxStyle.Information)
            Return True

        End If

        If funcionarioAtual.Atividade = "0" Then


            If Year(funcionarioAtual.DataAdmissao) = Business.Shared.Ano Then

                ' Month 13, day 0 rolls over to 31 December of the payroll year.
                Dim ultimoDiaMes As Date = DateSerial(Business.Shared.Ano, 13, 0)
                ' DateDiff "M" counts month boundaries crossed. Admitted 20 May gives 7, and the
                ' day check adds nothing because 31 - 20 = 11 is below 14.
                mesesProporcional13 = DateDiff("M", funcionarioAtual.DataAdmissao, ultimoDiaMes)

                Dim dia_diff = Microsoft.VisualBasic.Day(DateSerial(Year(funcionarioAtual.DataAdmissao), Month(funcionarioAtual.DataAdmissao) + 1, 0)) - Microsoft.VisualBasic.Day(funcionarioAtual.DataAdmissao)
                If dia_diff >= 14 Then
                    mesesProporcional13 += 1
                End If
                ' Under TipoCalc "D", the months that CALCULA_MES_AFASTADO_13 reports through
                ' WAFAST/WMESAFAST are deducted.
                If TipoCalc = "D" Then
                    CALCULA_MES_AFASTADO_13(WAFAST, WMESAFAST, funcionarioAtual, itemAtual)
                    If WAFAST = "S" Then
                        mesesProporcional13 -= CDec(WMESAFAST)
                    End If
                End If
            Else
                mesesProporcional13 = 12

                If TipoCalc = "D" Then
                    CALCULA_MES_AFASTADO_13(WAFAST, WMESAFAST, funcionarioAtual, itemAtual)
                    If WAFAST = "S" Then
                        mesesProporcional13 -= CDec(WMESAFAST)
                    End If
                End If
            End If
        End If

        If funcionarioAtual.Atividade = "1" Then

            If funcionarioAtual.DataDemissao IsNot Nothing Then

                ' Mid reads characters 7 to 10 of the date's text, which are the year in a
                ' dd/MM/yyyy layout.
                If Mid(funcionarioAtual.DataAdmissao, 7, 4) = Business.Shared.Ano Then

                    mesesProporcional13 = DateDiff("M", funcionarioAtual.DataAdmissao, funcionarioAtual.DataDemissao)
                    TRABALHOU_13 = DateDiff("d", funcionarioAtual.DataAdmissao, funcionarioAtual.DataDemissao)

                Else

                    ' Hired before this year: months run from 1 January to termination. Days run
                    ' from 1 January.
                    mesesProporcional13 = DateDiff("M", "01/" & "1" & "/" & Business.Shared.Ano, funcionarioAtual.DataDemissao)
                    TRABALHOU_13 = DateDiff("D", "01" & "/" & "1" & "/" & Business.Shared.Ano, funcionarioAtual.DataDemissao)


                End If

                ' For company 72, terminated employees get zero months, so the function returns
                ' False unless the month text box supplies a value.
                If Business.Shared.Empresa = 72 Then
                    mesesProporcional13 = 0
                End If

            End If

        End If

        '2=fim contrato temporário
        If funcionarioAtual.Atividade = "2" Then

            If TipoCalc = "D" Then

                CALCULA_MES_AFASTADO_13(WAFAST, WMESAFAST, funcionarioAtual, itemAtual)

                ' Both branches deduct the absence months in the same way.
                If Year(funcionarioAtual.DataAdmissao) < Business.Shared.Ano And Not Month(funcionarioAtual.DataAdmissao) = 1 Then
                    If WAFAST = "S" Then
                        mesesProporcional13 -= CDec(WMESAFAST)
                    End If
                Else

                    If WAFAST = "S" Then

                        mesesProporcional13 -= CDec(WMESAFAST)

                    End If

                End If

            Else
                MES_TRAB = 12
                ' Absence records whose SAL13 equals 3 are left out of the day count.
                Dim afastamentosFiltrados = (From cat In afastamentoList
                                             Where cat.SAL13 <> 3).ToList
                TOT_FALT_13 = 0
                Cont1 = 0
                For Each cat In afastamentosFiltrados


                    If cat.SAL13 <> 3 Then

                        Cont1 = 0
                        If cat.Retorno.HasValue Then

                            ' Each closed absence is clipped to 1 January through 31 December of
                            ' the payroll year before its days are counted.
                            If Year(cat.Inicio) < Business.Shared.Ano Then
                                L_DTINI = "01" & "/" & "01" & "/" & Business.Shared.Ano
                            Else
                                L_DTINI = cat.Inicio
                            End If

                            If Year(cat.Retorno) > Business.Shared.Ano Then
                                L_DTFIN = "31" & "/" & "12" & "/" & Business.Shared.Ano
                            Else
                                L_DTFIN = cat.Retorno
                            End If

                            ' Days are counted only when both clipped bounds lie in or after the
                            ' payroll year. Otherwise the record adds zero.
                            If Mid(L_DTINI, 7, 4) >= Business.Shared.Ano And Mid(L_DTFIN, 7, 4) >= Business.Shared.Ano Then
                                Cont1 = DateDiff("D", L_DTINI, L_DTFIN)

                            End If
                        Else
                            ' An open absence runs to the last day of the current payroll month.
                            ' Trying 31, 30, 29 and then 28 keeps the first one IsDate accepts, so
                            ' month 2 in a non-leap year ends on the 28th.
                            Dim dataFim As String = "31" & "/" & Business.Shared.Mes & "/" & Business.Shared.Ano
                            If Not IsDate(dataFim) Then
                                dataFim = "30" & "/" & Business.Shared.Mes & "/" & Business.Shared.Ano
                            End If
                            If Not IsDate(dataFim) Then
                                dataFim = "29" & "/" & Business.Shared.Mes & "/" & Business.Shared.Ano
                            End If

                            If Not IsDate(dataFim) Then
                                dataFim = "28" & "/" & Business.Shared.Mes & "/" & Business.Shared.Ano
                            End If
                            L_DTFIN = dataFim

                            If Year(cat.Inicio) < Business.Shared.Ano Then
                                L_DTINI = "01" & "/" & "01" & "/" & Business.Shared.Ano
                            Else
                                L_DTINI = cat.Inicio
                            End If

                            Cont1 = DateDiff("D", L_DTINI, L_DTFIN)
                        End If
                        TOT_FALT_13 = Cont1 + TOT_FALT_13

                    End If

                Next


                If TOT_FALT_13 > 0 Then

                    ' For example, 40 absent days leave 325 worked days.
                    TRABALHOU_13 -= TOT_FALT_13

                End If

                MES_TRAB = 0
            End If


        End If

        If funcionarioAtual.Atividade = "3" Then
            mesesProporcional13 = 0
            CALCULA_MES_AFASTADO_13(WAFAST, WMESAFAST, funcionarioAtual, itemAtual)

            If WAFAST = "S" Then
                ' For Atividade "3", the entitlement is the absence month count alone, or zero
                ' when no absence is reported.
                mesesProporcional13 = WMESAFAST
            End If

        End If

        If funcionarioAtual.Atividade <> "0" And funcionarioAtual.Atividade <> "3" Then

            If funcionarioAtual.Atividade = "2" Then

                If TipoCalc <> "D" Then

                    If TRABALHOU_13 > 0 Then

                        Cont1 = TRABALHOU_13
                        mesesProporcional13 = 0

                        ' Converts days into 30-day months. 325 days gives 10 months with 25 days
                        ' left over, and the 25 ≥ 15 check below adds an eleventh month.
                        While Cont1 >= 30
                            Cont1 = Cont1 - 30
                            mesesProporcional13 += 1
                        End While

                        DIAS_TRAB = Cont1
                    End If

                    If DIAS_TRAB >= 15 Then
                        mesesProporcional13 += 1
                    End If

                    ' DIAS_TRAB is cleared so the leftover days do not carry into the next call.
                    DIAS_TRAB = 0
                End If
            End If

        End If


        If Me.porcentagemTextBox.Text <> "" Then

            Dim porcent As Decimal

            porcent = CDec(Me.porcentagemTextBox.Text)

            ' Cuts the text two characters past the comma, truncating to two decimals under a
            ' comma decimal separator, so 33,3333 becomes 33,33.
            Dim virgulaPorcent = InStr(CStr(porcent), ",")

            If virgulaPorcent > 0 Then
                virgulaPorcent += 2
                porcent = CStr(Microsoft.VisualBasic.Left(porcent, virgulaPorcent))
            End If
            ' For example, 12 months at 50 gives 6.
            Me.mesesProporcional13 = mesesProporcional13 * porcent / 100

        End If

        ' This runs after the percentage step, so a typed month count replaces the scaled value.
        If mesTextBox.Text <> "" Then
            mesesProporcional13 = CDec(mesTextBox.Text)
        End If

        If mesesProporcional13 = 0 Then
            Return False
        End If

        Return True

    End Function
#End Region

End Class

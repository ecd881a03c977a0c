' Computes a calculation base for one payroll item by adding or subtracting the values of the base
' items configured for it, reading each value from the current or previous month's stored
' calculations according to the calculation type in TipoCalc. The total is built in the form-level
' Base field, which is zeroed at the start and also returned, so Base still holds the result after
' the call. A base item counts only when its INSS or RPPS flag is "S" for the employee's own
' pension scheme. A parameter expression on the item can then replace the total, and a final step
' scales monthly integral-value items to 30 days.
Imports Business

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When anterior is True, every source is read for the month before Shared.Mes/Ano and the
    ''' parameter expression is skipped; otherwise current-month records are used.
    ''' </summary>
    Public Function RecalcularBase_De_Calculo(ByVal empresa As Empresa, ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Business.Item, ByVal anterior As Boolean, ByVal itemRecalcularBP As Item) As Decimal
        ' Base is shared form state, so it must be zeroed here or the previous item's total would
        ' carry into this one.
        Base = 0

        Dim anoAnterior As Integer
        Dim mesAnterior As Integer
        Dim Valor As Decimal = 0

        Dim calculo = New Calculo
        ' The previous month wraps at January: month 1 gives month 12 of Ano - 1; any other month
        ' just steps back one within the same year.
        If Business.[Shared].Mes = 1 Then
            anoAnterior = Business.[Shared].Ano - 1
            mesAnterior = 12
        Else
            anoAnterior = Business.[Shared].Ano
            mesAnterior = Business.[Shared].Mes - 1
        End If

        ' Only base-calculation entries whose Item equals this item's code are visited. Since each
        ' entry only adds or subtracts, the order by ItemBase does not change the sum.
        For Each bc In (From x In baseCalculoList Where x.Item = itemAtual.Codigo Order By x.ItemBase).ToList
            Dim itemBase As New Item
            itemBase = (From i In itemList Where i.Codigo = bc.ItemBase).FirstOrDefault

            ' Entries whose base item does not bear on the employee's scheme are skipped entirely
            ' and contribute nothing.
            If ((itemBase.IncideINSS = "S" And funcionarioAtual.TipoPrevidencia = TipoPrevidencia.INSS) Or (itemBase.IncideRPPS = "S" And funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS)) Then
                ' TipoCalc is compared with distinct literals ("D", "REC", ""), so at most one of
                ' the four blocks below runs for each entry.
                If TipoCalc = "D" Then

                    If anterior = False Then
                        calculo = New Business.CalculoBusiness().GetCalculo13(funcionarioAtual.Codigo, bc.ItemBase).FirstOrDefault
                    Else
                        calculo = New Business.CalculoBusiness().GetCalculo13Anterior(anoAnterior, mesAnterior, funcionarioAtual.Codigo, bc.ItemBase).FirstOrDefault
                    End If
                    ' When no stored record exists for this base item, the entry adds nothing.
                    If Not calculo Is Nothing Then

                        ' The annualising rule applies only when a month count other than 12 is
                        ' set and the current item's table code is "42".
                        If mesesProporcional13 IsNot Nothing AndAlso mesesProporcional13 <> 12 AndAlso itemAtual.CodigoTabela = "42" Then
                            ' The base item's own table code decides, as in BASE_DE_CALCULO_calcular.
                            Dim CodItemBase = itemBase.CodigoTabela
                            ' Proporcional = 2 scales the value to 30 units of Horas, e.g. 600
                            ' over 20 Horas gives 600 * 30 / 20 = 900.
                            If bc.Proporcional = 2 Then
                                Valor = ((calculo.Valor * 30) / calculo.Horas)
                            Else
                                ' Base items with these table codes are annualised from the
                                ' proportional months, e.g. 500 over 6 months gives 500 / 6 * 12 =
                                ' 1000. Other codes keep their value.
                                If CodItemBase = "01" Or CodItemBase = "26" Or CodItemBase = "06" Or CodItemBase = "02" Then
                                    Valor = ((calculo.Valor) / mesesProporcional13) * 12
                                Else
                                    Valor = calculo.Valor
                                End If
                            End If
                            ' Base item codes below 500 add to the total; codes of 500 and above
                            ' are subtracted from it.
                            If bc.ItemBase < 500 Then
                                Base = Valor + Base
                            Else
                                Base = Base - Valor
                            End If
                        Else
                            If bc.Proporcional = 2 Then
                                Valor = ((calculo.Valor * 30) / calculo.Horas)
                            Else
                                Valor = calculo.Valor
                            End If
                            If bc.ItemBase < 500 Then
                                Base = Valor + Base
                            Else
                                Base = Base - Valor
                            End If
                        End If

                    End If
                End If

                If TipoCalc = "REC" Then

                    If anterior = False Then

                        calculo = New Business.CalculoBusiness().GetCalculoRescisorio(funcionarioAtual.Codigo, bc.ItemBase).FirstOrDefault
                    Else
                        calculo = New Business.CalculoBusiness().GetCalculoRescisorioAnterior(anoAnterior, mesAnterior, funcionarioAtual.Codigo, bc.ItemBase).FirstOrDefault
                    End If


                    If Not calculo Is Nothing Then
                        If bc.Proporcional = 2 Then
                            ' A Horas value of zero or less yields 0 here instead of dividing by
                            ' it.
                            If calculo.Horas > 0 Then Valor = ((calculo.Valor * 30) / calculo.Horas) Else Valor = 0
                        Else
                            ' For termination pay, table codes 27/55 with under 30 hours, or
                            ' integral-value items, are scaled up from days worked. For example,
                            ' 400 / 10 days * 30 gives 1200. Either case scales only when TRABALHOU
                            ' is above zero.
                            If (((itemAtual.CodigoTabela = "27" Or itemAtual.CodigoTabela = "55") And (calculo.Horas < 30 And TRABALHOU > 0)) Or (itemAtual.ValorIntegral And TRABALHOU > 0)) Then
                                Valor = ((calculo.Valor / TRABALHOU) * 30)
                            Else
                                Valor = calculo.Valor
                            End If
                        End If
                        If bc.ItemBase < 500 Then
                            Base = Valor + Base
                        Else
                            Base = Base - Valor
                        End If
                    End If
                End If


                ' This monthly path runs only when neither the maternity flag nor the sickness-aid
                ' flag is "S"; when either is set, the block below handles the entry.
                If TipoCalc = "" And VariaveisGlobais.LicencaMaternidade <> "S" And VariaveisGlobais.AuxilioDoenca <> "S" Then
                    If anterior = False Then
                        calculo = New Business.CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, bc.ItemBase, True, True, 0, 0, 0, New Nullable(Of Integer)(), New Nullable(Of Integer)()).FirstOrDefault
                    Else
                        calculo = New Business.CalculoBusiness().GetCalculoMensalAnterior(anoAnterior, mesAnterior, funcionarioAtual.Codigo, bc.ItemBase).FirstOrDefault
                    End If


                    If Not calculo Is Nothing Then
                        If bc.Proporcional = 2 Then
                            Valor = ((calculo.Valor * 30) / calculo.Horas)
                        Else
                            Valor = calculo.Valor
                        End If
                        If bc.ItemBase < 500 Then
                            Base = Valor + Base
                        Else
                            Base = Base - Valor
                        End If
                    End If
                End If

                If TipoCalc = "" And (VariaveisGlobais.LicencaMaternidade = "S" Or VariaveisGlobais.AuxilioDoenca = "S") Then
                    ' The sickness-aid, maternity and monthly records for the base item are
                    ' gathered, then summed in a combination that depends on which of them were
                    ' found.
                    Dim ad As Business.AuxilioDoenca
                    Dim sm As SalarioMaternidade
                    Dim cm As Calculo

                    If anterior = False Then
                        ad = New Business.AuxilioDoencaBusiness().Get(funcionarioAtual.Codigo, bc.ItemBase, True, True).FirstOrDefault
                        sm = New Business.SalarioMaternidadeBusiness().Get(funcionarioAtual.Codigo, bc.ItemBase, True, True).FirstOrDefault
                        ' Monthly records with table code "41" are excluded before the first one
                        ' is taken.
                        cm = New Business.CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, bc.ItemBase, True, True, 0, 0, 0, New Nullable(Of Integer)(), New Nullable(Of Integer)()).Where(Function(x) x.CodigoTabela <> "41").FirstOrDefault
                    Else
                        ad = New Business.AuxilioDoencaBusiness().GetAnterior(anoAnterior, mesAnterior, funcionarioAtual.Codigo, bc.ItemBase)
                        sm = New Business.SalarioMaternidadeBusiness().GetAnterior(anoAnterior, mesAnterior, funcionarioAtual.Codigo, bc.ItemBase)
                        cm = New Business.CalculoBusiness().GetCalculoMensalAnterior(anoAnterior, mesAnterior, funcionarioAtual.Codigo, bc.ItemBase).Where(Function(x) x.CodigoTabela <> "41").FirstOrDefault
                    End If
                    Dim vlNovo As Decimal = 0
                    Dim Horax As Decimal = 0

                    ' The entry contributes only when at least one of the three sources was found.
                    If Not ad Is Nothing Or Not sm Is Nothing Or Not cm Is Nothing Then

                        ' With the sickness-aid flag set and no days worked, the maternity record
                        ' is ignored. Otherwise all three are summed when both leave records
                        ' exist, maternity plus monthly when only maternity exists, and sickness
                        ' aid plus monthly in the remaining case.
                        If VariaveisGlobais.AuxilioDoenca = "S" And TRABALHOU = 0 Then
                            If Not ad Is Nothing Then
                                vlNovo = vlNovo + ad.Valor
                                Horax = Horax + ad.Horas
                            End If
                            If Not cm Is Nothing Then
                                vlNovo = vlNovo + cm.Valor
                                Horax = Horax + cm.Horas
                            End If
                        ElseIf ad IsNot Nothing And sm IsNot Nothing Then
                            If Not ad Is Nothing Then
                                vlNovo = vlNovo + ad.Valor
                                Horax = Horax + ad.Horas
                            End If
                            If Not sm Is Nothing Then
                                vlNovo = vlNovo + sm.Valor
                                Horax = Horax + sm.Horas
                            End If
                            If Not cm Is Nothing Then
                                vlNovo = vlNovo + cm.Valor
                                Horax = Horax + cm.Horas
                            End If
                        ElseIf sm IsNot Nothing Then
                            If Not sm Is Nothing Then
                                vlNovo = vlNovo + sm.Valor
                                Horax = Horax + sm.Horas
                            End If
                            If Not cm Is Nothing Then
                                vlNovo = vlNovo + cm.Valor
                                Horax = Horax + cm.Horas
                            End If
                        Else
                            If Not ad Is Nothing Then
                                vlNovo = vlNovo + ad.Valor
                                Horax = Horax + ad.Horas
                            End If
                            If Not cm Is Nothing Then
                                vlNovo = vlNovo + cm.Valor
                                Horax = Horax + cm.Horas
                            End If
                        End If

                        ' The proportional conversion uses the summed Horas of whichever sources
                        ' were combined, not the hours of a single record.
                        If bc.Proporcional = 2 Then
                            Valor = ((vlNovo * 30) / Horax)
                        Else
                            Valor = vlNovo
                        End If
                        If bc.ItemBase < 500 Then
                            Base = Valor + Base
                        Else
                            Base = Base - Valor
                        End If
                    End If
                End If

            End If

        Next

        '**TRATAMENTO RECALCULAR**
        If itemRecalcularBP.Parametro IsNot Nothing And anterior = False Then
            ' A parameter expression discards the total built by the loop above. The condition
            ' tests itemRecalcularBP.Parametro, but the tokens are read from itemAtual.Parametro.
            Base = 0

            ' The expression is evaluated strictly left to right with no precedence. For example
            ' "|10|+|5|*|2" splits into "", "10", "+", "5", "*", "2" and gives (0 + 10 + 5) * 2 =
            ' 30.
            Dim Tokens() As String = Split(itemAtual.Parametro, "|")

            ' The loop starts at 1, so token 0 is never an operand; it serves only as the operator
            ' of token 1.
            For i = 1 To UBound(Tokens) Step 1
                Dim Operador As String = ""
                Dim deParam As Decimal = 0

                Dim tk As String = LCase(Tokens(i))

                ' Operator tokens are skipped here; each operand picks up its operator by looking
                ' back one token.
                If Trim(tk) = "+" Or Trim(tk) = "-" Or Trim(tk) = "*" Or Trim(tk) = "/" Then Continue For

                Operador = Tokens(i - 1)

                If tk = "fxsalfuncaocomissao" Or tk = "fxsal" Or tk = "fxsalfuncaoini" Or tk = "fxsalreaj" Then
                    ' Multiplicar conforme o item selecionado
                    deParam = BuscaTabela(tk, funcionarioAtual, itemAtual)


                    ' For termination pay on non-integral items whose Lancamento is not "F" and
                    ' Geral is not "V", the table value is pro-rated to days worked.
                    If TipoCalc = "REC" And Not itemAtual.ValorIntegral And itemAtual.Lancamento <> "F" And itemAtual.Geral <> "V" Then
                        ' The pro-rated value is rounded to two decimals.
                        ' For example, 3000 / 30 * 10 days gives 1000.
                        deParam = FormatNumber(deParam / 30 * TRABALHOU, 2)
                    End If

                ElseIf Strings.Left(tk, 5) = "valor" Then

                    ' Mid drops the first six characters and the last one, e.g. "valor(123)" (10
                    ' characters) gives Mid from position 7 for 3 characters, which is "123". The
                    ' same parsing applies to "horas" tokens below.
                    deParam = ValorItem(funcionarioAtual.Codigo, Mid(tk, 7, Len(tk) - 7))

                ElseIf Strings.Left(tk, 5) = "horas" Then

                    deParam = HorasItem(funcionarioAtual.Codigo, Mid(tk, 7, Len(tk) - 7))

                ElseIf IsNumeric(tk) Then
                    ' Numeric tokens are converted implicitly from the string to Decimal.
                    deParam = tk
                End If

                ' A zero operand is skipped with its operator, so unrecognised tokens or zero
                ' lookups leave Base unchanged, even before "*" or "/".
                If deParam = 0 Then Continue For


                ' A blank operator, as for the first operand, is treated as addition.
                If Trim(Operador) = "+" Or Trim(Operador) = "" Then
                    Base = Base + deParam
                ElseIf Trim(Operador) = "-" Then
                    Base = Base - deParam
                ElseIf Trim(Operador) = "*" Then
                    Base = Base * deParam
                ElseIf Trim(Operador) = "/" Then
                    Base = Base / deParam
                End If

            Next
        End If

        'Pagamento proporcional apenas com os dias trabalhados quando tem item com valor integral e funcionário com menos de 30 dias uteis

        If TipoCalc = "" And TRABALHOU <> 30 And TRABALHOU <> 0 And Base > 0 And itemAtual.ValorIntegral And (DiasMaternidade + TRABALHOU) <> 30 And (DiasAfast + TRABALHOU) <> 30 And Business.[Shared].Empresa <> 39 Then
            ' Monthly integral-value items are scaled from days worked to 30 days and rounded to
            ' two decimals, e.g. 500 over 15 days gives 1000. This is skipped at 0 or 30 days,
            ' when maternity or leave days make up the month, for company code 39, and when Base
            ' is not positive.
            Base = FormatNumber(((Base / TRABALHOU) * 30), 2)
        End If

        ' The returned value equals the Base field left on the form.
        Return Base
    End Function

End Class

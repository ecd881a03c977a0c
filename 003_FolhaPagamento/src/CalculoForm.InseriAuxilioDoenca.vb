' Posts sick-leave benefit values into the payroll calculation for one employee. It splits the
' benefit total by absence days into three parts: health-leave days (table 66), non-taxable
' first-15-days (table 98), and remaining sick-leave days (table 41). InseriAuxilioDoenca is the
' entry point: on the non-"calcular" screen it first runs InseriLicencaSaude and
' InseriPrim15DiaNaoTrib, then its own share. All three read and overwrite the shared form fields
' Trab, contar and result. They also add to InconsistenciaCalculo and calculoTextBox when a
' required item is missing.
Imports Business
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

#Region "Métodos da classe"

    Public Sub InseriAuxilioDoenca(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        ' On the "calcular" screen the whole job goes to InseriAuxilioDoenca_calcular, and none of
        ' the proration below runs.
        If gbtela = "calcular" Then
            InseriAuxilioDoenca_calcular(funcionarioAtual)
        Else
            ' These two parts run before the table-41 part, and the same DiasSaude and
            ' DiasAfast15NaoTrib are subtracted from DiasAfast further down, so the three amounts
            ' share the total without overlap.
            If LicencaSaude = "S" Then
                InseriLicencaSaude(funcionarioAtual)
            End If
            If empresa.Prim15DiaNaoTrib = True Then
                InseriPrim15DiaNaoTrib(funcionarioAtual)
            End If
            ' A manual entry ("V") in the monthly list, or a rescisão entry, for the current item
            ' means the value was typed in by hand, so it goes through OUTRAS_CLASSI instead of
            ' being computed.
            Dim lancamentoMensal = lancamentoMensalList.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo And x.TipoLancamento = "V" And x.Item = itemAtual.Codigo).FirstOrDefault
            Dim lancamentoRescisorio = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).FirstOrDefault
            If Not lancamentoMensal Is Nothing Or Not lancamentoRescisorio Is Nothing Then
                OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0)
            Else
                ' Only items with code below 500 and table code 41 count as sick-leave benefit
                ' items; the first of them receives the computed value.
                Dim itemAuxDoenca = itemList.Where(Function(x) x.Codigo < 500 And x.CodigoTabela = "41").ToList
                For Each itemDoenca In itemAuxDoenca
                    lancamentoMensal = lancamentoMensalList.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo And x.TipoLancamento = "V" And x.Item = itemDoenca.Codigo).FirstOrDefault
                    lancamentoRescisorio = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemDoenca.Codigo).FirstOrDefault
                    ' If any table-41 item already has a manual or rescisão entry, the method
                    ' leaves at once. It skips both the calculation and the reset of Trab and
                    ' SalAuxilioDoenca at the end.
                    If Not lancamentoMensal Is Nothing Or Not lancamentoRescisorio Is Nothing Then
                        Exit Sub
                    End If
                Next
                ' The company setting must hold something other than Nothing, "Não" or an empty
                ' string for the automatic calculation to run.
                If Not (empresa.AuxilioDoenca Is Nothing Or empresa.AuxilioDoenca = "Não" Or empresa.AuxilioDoenca = "") Then
                    If itemAuxDoenca.Count > 0 Then
                        ' An employee with any row in bloqueioList is skipped without a message.
                        Dim contBlo = bloqueioList.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo).Count
                        If contBlo = 0 Then
                            If empresa.Prim15DiaNaoTrib = True Then
                            End If
                            ' For the 13th-salary run ("D"), the quantity is the proportional
                            ' month count from the form control. Otherwise it is the days left
                            ' after the health-leave and first-15-day parts.
                            If TipoCalc = "D" Then
                                Trab = Convert.ToInt64(mesesProporcional13.Value)
                            Else
                                Trab = DiasAfast - DiasSaude - DiasAfast15NaoTrib
                            End If
                            Dim lista = New AuxilioDoencaBusiness().Get(funcionarioAtual.Codigo, Nothing, True, True)
                            ' Only benefit records for items below 500 are summed. This matches
                            ' the item filter used for the target items.
                            Dim sumValorAuxilios As Nullable(Of Decimal) = lista.Where(Function(x) x.Item < 500).Sum(Function(x) x.Valor)
                            ' Nothing on a numeric value compares as zero, so a period with no
                            ' absence days yields no amount and avoids the division below.
                            If DiasAfast = Nothing Then
                                sumValorAuxilios = 0
                            Else
                                ' The total is prorated per day and applied to the remaining days.
                                ' Example: 3000 over 30 days is 100 per day; with DiasSaude 10 and
                                ' DiasAfast15NaoTrib 15, the result is 100 × 5 = 500.
                                sumValorAuxilios = (sumValorAuxilios / DiasAfast) * (DiasAfast - DiasSaude - DiasAfast15NaoTrib)
                            End If
                            ' A positive amount is written as an insert or update, depending on
                            ' the calculation type. A zero or negative amount deletes the row, so
                            ' no stale value from an earlier run remains.
                            If sumValorAuxilios > 0 Then
                                If TipoCalc = "D" Then
                                    ' The 13th-salary path always inserts, without checking for an
                                    ' existing row as the other two paths do.
                                    result = New CalculoBusiness().Insert13(funcionarioAtual, itemAuxDoenca.FirstOrDefault, Trab, sumValorAuxilios, Nothing)
                                ElseIf TipoCalc = "REC" Then
                                    contar = New CalculoBusiness().GetCalculoRescisorio(funcionarioAtual.Codigo, itemAuxDoenca.FirstOrDefault.Codigo).Count
                                    If contar > 0 Then
                                        result = New CalculoBusiness().UpdateRescisao(funcionarioAtual, itemAuxDoenca.FirstOrDefault, Trab, sumValorAuxilios, Nothing)
                                    Else
                                        result = New CalculoBusiness().InsertRescisao(funcionarioAtual, itemAuxDoenca.FirstOrDefault, Trab, sumValorAuxilios, Nothing)
                                    End If
                                Else
                                    ' An existing monthly calculation row for this employee and
                                    ' item is updated; otherwise a new row is inserted.
                                    contar = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, itemAuxDoenca.FirstOrDefault.Codigo, True, True, 0, 0, 0, Nothing, Nothing).Count
                                    If contar > 0 Then
                                        result = New CalculoBusiness().Update(funcionarioAtual, itemAuxDoenca.FirstOrDefault, Trab, sumValorAuxilios, Nothing)
                                    Else
                                        result = New CalculoBusiness().Insert(funcionarioAtual, itemAuxDoenca.FirstOrDefault, Trab, sumValorAuxilios, Nothing)
                                    End If
                                End If
                                ' The log entry uses code 10 and records the calculation type,
                                ' item, quantity, value and current screen.
                                result = New LogBusiness().GravaTbLog(10, funcionarioAtual.Codigo, funcionarioAtual.Digito, funcionarioAtual.Nome, TipoCalc, itemAuxDoenca.FirstOrDefault.Codigo, Trab, sumValorAuxilios, 0, gbtela)
                            Else
                                If TipoCalc = "D" Then
                                    result = New CalculoBusiness().Delete13(funcionarioAtual, itemAuxDoenca.FirstOrDefault, "")
                                ElseIf TipoCalc = "REC" Then
                                    result = New CalculoBusiness().DeleteRescisao(funcionarioAtual, itemAuxDoenca.FirstOrDefault, "")
                                Else
                                    result = New CalculoBusiness().Delete(funcionarioAtual, itemAuxDoenca.FirstOrDefault, "")
                                End If
                            End If
                        End If
                    Else
                        ' Without a table-41 item, nothing is calculated. The problem is counted
                        ' and reported in the calculation text box for the user.
                        InconsistenciaCalculo += 1
                        calculoTextBox.Text += vbNewLine & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Não foi encontrado nenhum item com código de tabela 41 - Auxílio Doença. O cálculo não será efetuado automaticamente." & vbNewLine
                    End If
                End If
                ' Trab is a shared field, so it is cleared for the next employee or item.
                Trab = 0
                SalAuxilioDoenca = Nothing
            End If
        End If


    End Sub

    ''' <summary>
    ''' Reports whether a manual entry exists for the item. The 13th-salary and rescisão types query
    ''' their own entry tables; other types search the loaded monthly list for a type containing
    ''' "V".
    ''' </summary>
    Private Function ExisteLancamentoAuxilio(ByVal funcionarioAtual As Funcionario, ByVal codigoItem As Integer) As Boolean
        If TipoCalc = "D" Then
            Return New Lancamento13Business().List(funcionarioAtual.Codigo, codigoItem).Any
        ElseIf TipoCalc = "REC" Then
            Return New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, codigoItem).Any
        Else
            Return lancamentoMensalList.Any(Function(x) x.Funcionario = funcionarioAtual.Codigo And x.Item = codigoItem And x.TipoLancamento.Contains("V"))
        End If
    End Function

    ''' <summary>
    ''' Posts the health-leave share (table 66). It runs only when there are health-leave days.
    ''' </summary>
    Public Sub InseriLicencaSaude(ByVal funcionarioAtual As Funcionario)
        If Not DiasSaude = 0 Then
            ' The flag is cleared so the caller's check for "S" does not run this part again
            ' unless the flag is set anew.
            LicencaSaude = ""
            Dim itemLicSaude = itemList.Where(Function(x) x.CodigoTabela = "66" And x.Codigo < 500).FirstOrDefault
            If itemLicSaude Is Nothing Then
                InconsistenciaCalculo += 1
                calculoTextBox.Text += vbNewLine & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Não foi encontrado nenhum item com o código de tabela 66 - Licença Saúde. O cálculo não será efetuado automaticamente." & vbNewLine
            Else
                contar = bloqueioList.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo).Count
                If contar = 0 Then
                    If TipoCalc = "D" Then
                        Trab = Convert.ToInt64(mesesProporcional13.Value)
                    Else
                        ' Outside the 13th-salary run, the quantity is the number of health-leave
                        ' days.
                        Trab = DiasSaude
                    End If
                    Dim lista = New AuxilioDoencaBusiness().Get(funcionarioAtual.Codigo, Nothing, True, True)
                    Dim sumValorAuxilios As Nullable(Of Decimal) = lista.Where(Function(x) x.Item < 500).Sum(Function(x) x.Valor)
                    ' This uses the same per-day rate as the main method, times the health-leave
                    ' days. With 3000 over 30 days and DiasSaude 10, that gives 1000.
                    sumValorAuxilios = (sumValorAuxilios / DiasAfast) * (DiasSaude)
                    ' Unlike the table-41 part, a non-positive amount leaves any existing row
                    ' untouched. Every type other than "D", including "REC", uses the monthly
                    ' insert or update.
                    If sumValorAuxilios > 0 Then
                        If TipoCalc = "D" Then
                            result = New CalculoBusiness().Insert13(funcionarioAtual, itemLicSaude, Trab, sumValorAuxilios, Nothing)
                        Else
                            contar = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, itemLicSaude.Codigo, True, True, 0, 0, 0, Nothing, Nothing).Count
                            If contar > 0 Then
                                result = New CalculoBusiness().Update(funcionarioAtual, itemLicSaude, Trab, sumValorAuxilios, Nothing)
                            Else
                                result = New CalculoBusiness().Insert(funcionarioAtual, itemLicSaude, Trab, sumValorAuxilios, Nothing)
                            End If
                        End If
                        result = New LogBusiness().GravaTbLog(10, funcionarioAtual.Codigo, funcionarioAtual.Digito, funcionarioAtual.Nome, TipoCalc, itemLicSaude.Codigo, Trab, sumValorAuxilios, 0, gbtela)
                    End If
                End If

                LicencaSaude = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Posts the non-taxable first-15-days share (table 98). It runs only when DiasAfast is
    ''' nonzero, which keeps the division below from being reached with zero days.
    ''' </summary>
    Public Sub InseriPrim15DiaNaoTrib(ByVal funcionarioAtual As Funcionario)
        If Not DiasAfast = 0 Then
            Dim itemAfast15NaoTrib = itemList.Where(Function(x) x.CodigoTabela = "98" And x.Codigo < 500).FirstOrDefault
            If itemAfast15NaoTrib Is Nothing Then
                InconsistenciaCalculo += 1
                calculoTextBox.Text += vbNewLine & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Não foi encontrado nenhum item com o código de tabela 98 - Auxílio-Doença Não Tributavel. O cálculo não será efetuado automaticamente." & vbNewLine
            Else
                contar = bloqueioList.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo).Count
                If contar = 0 Then
                    If TipoCalc = "D" Then
                        Trab = Convert.ToInt64(mesesProporcional13.Value)
                    Else
                        ' Outside the 13th-salary run, the quantity is the number of first-15-days
                        ' of absence that are not taxed.
                        Trab = DiasAfast15NaoTrib
                    End If
                    Dim lista = New AuxilioDoencaBusiness().Get(funcionarioAtual.Codigo, Nothing, True, True)
                    Dim sumValorAuxilios As Nullable(Of Decimal) = lista.Where(Function(x) x.Item < 500).Sum(Function(x) x.Valor)
                    ' Example: 3000 over 30 days with 15 such days gives 1500. Together with the
                    ' health-leave 1000 and the table-41 500, this makes up the full 3000.
                    sumValorAuxilios = (sumValorAuxilios / DiasAfast) * (DiasAfast15NaoTrib)
                    ' The prorated value is kept in a class field even when it is not positive and
                    ' nothing is written.
                    ValorAfast15NaoTrib = sumValorAuxilios.Value
                    If sumValorAuxilios > 0 Then
                        If TipoCalc = "D" Then
                            result = New CalculoBusiness().Insert13(funcionarioAtual, itemAfast15NaoTrib, Trab, sumValorAuxilios, Nothing)
                        Else
                            contar = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, itemAfast15NaoTrib.Codigo, True, True, 0, 0, 0, Nothing, Nothing).Count
                            If contar > 0 Then
                                result = New CalculoBusiness().Update(funcionarioAtual, itemAfast15NaoTrib, Trab, sumValorAuxilios, Nothing)
                            Else
                                result = New CalculoBusiness().Insert(funcionarioAtual, itemAfast15NaoTrib, Trab, sumValorAuxilios, Nothing)
                            End If
                        End If
                        result = New LogBusiness().GravaTbLog(10, funcionarioAtual.Codigo, funcionarioAtual.Digito, funcionarioAtual.Nome, TipoCalc, itemAfast15NaoTrib.Codigo, Trab, sumValorAuxilios, 0, gbtela)
                    End If
                End If
            End If
        End If
    End Sub

#End Region

End Class

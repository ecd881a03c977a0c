Imports DevExpress.XtraEditors.Controls
Imports Business
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calcular item tipo BASE DE CALCULO
    ''' </summary>
    Public Function BASE_DE_CALCULO_calcular(ByVal funcionarioAtual As Business.Funcionario, ByVal itemAtual As Business.Item)

        Try
            Dim linha As Integer

            Do
                linha = 999
                Dim Valor As Decimal
                Valor = 0
                ' Base is a form field, not a local, so it is reset here and its final value stays
                ' on the form after the call.
                Base = 0
                Dim ValorFerias As Decimal
                ValorFerias = 0
                Dim baseCalculoGrid As List(Of Business.BaseCalculo)
                ' Only rows configured for this item are summed; with none, Base stays 0 unless
                ' the Parametro formula below sets it.
                baseCalculoGrid = Me.baseCalculoList.Where(Function(y) y.Item = itemAtual.Codigo).ToList
                For Each linhaBC As BaseCalculo In baseCalculoGrid
                    ' FirstOrDefault gives Nothing when the code is absent from itemList, and the
                    ' member reads below then raise, so every ItemBase is expected to exist in
                    ' itemList.
                    Dim itemAtualBC As Item = itemList.Where(Function(x) x.Codigo = linhaBC.ItemBase).FirstOrDefault
                    If Me.TipoCalc = "D" Then 'Calculo de 13o
                        ' The 13th record is looked up by the calculated item's code, not the
                        ' row's base item, so every row reads the same record and rows differ only
                        ' in proportion and sign.
                        Dim CalculoMensal13 As Calculo = New Business.CalculoBusiness().GetCalculo13(funcionarioAtual.Codigo, itemAtual.Codigo).FirstOrDefault
                        Dim CodTab As String = itemAtualBC.CodigoTabela
                        If Not CalculoMensal13 Is Nothing Then
                            ' Proportional 13th (fewer than 12 months) for an item of table 42;
                            ' any other case takes the plain branch below.
                            If Me.mesesProporcional13 <> 12 And itemAtual.CodigoTabela = "42" Then ' 13° Salario
                                If linhaBC.Proporcional = 2 Then ' Sim Dia
                                    ' Scales to 30 days. For example, 1500 over 45 hours gives
                                    ' 1000. A Horas of zero raises, and the error goes to the
                                    ' caller.
                                    Valor = (CalculoMensal13.Valor * 30) / CalculoMensal13.Horas
                                Else
                                    Valor = CalculoMensal13.Valor
                                    If CodTab = "01" Or CodTab = "26" Or CodTab = "06" Or CodTab = "02" Or CodTab = "09" Then 'codigos da tabela de contrato
                                        ' Annualizes the proportional value for the contract table
                                        ' codes. For example, 500 over 6 months gives 500 / 6 * 12
                                        ' = 1000.
                                        Valor = CalculoMensal13.Valor / Me.mesesProporcional13 * 12
                                    End If
                                End If
                                ' Codes below 500 add to the base and codes from 500 up subtract;
                                ' for example, ItemBase 120 adds its value and 620 subtracts it.
                                ' Every branch uses this rule.
                                If linhaBC.ItemBase < 500 Then
                                    Base += Valor
                                Else
                                    Base -= Valor
                                End If
                            Else ' 13° Salarios 1 e 2
                                If linhaBC.Proporcional = 2 Then ' Sim Dia
                                    Valor = (CalculoMensal13.Valor * 30) / CalculoMensal13.Horas
                                Else
                                    Valor = CalculoMensal13.Valor
                                End If
                                If linhaBC.ItemBase < 500 Then
                                    Base += Valor
                                Else
                                    Base -= Valor
                                End If
                            End If
                        End If
                    End If

                    ' A TipoCalc of "REC" reads the monthly record of the row's own base item;
                    ' with no record the row adds nothing.
                    If Me.TipoCalc = "REC" Then    'Calcula verba somente na Rescisao
                        Dim calculoMensal As Calculo = New Business.CalculoBusiness().GetCalculoMensalCalcular(funcionarioAtual.Codigo, itemAtualBC.Codigo).FirstOrDefault
                        If Not calculoMensal Is Nothing Then
                            If linhaBC.Proporcional = 2 Then 'sim dia
                                ' Zero hours give 0 instead of dividing; otherwise 900 over 15
                                ' hours scales to 1800.
                                If calculoMensal.Horas > 0 Then
                                    Valor = (calculoMensal.Valor * 30) / calculoMensal.Horas
                                Else
                                    Valor = 0
                                End If
                            Else
                                Valor = calculoMensal.Valor
                            End If
                            If linhaBC.ItemBase < 500 Then
                                Base += Valor
                            Else
                                Base -= Valor
                            End If

                        End If
                    End If

                    ' A plain monthly run with no leave flag; this condition and the leave branch
                    ' below never both hold.
                    If Me.TipoCalc = "" And VariaveisGlobais.LicencaMaternidade <> "S" And VariaveisGlobais.AuxilioDoenca <> "S" And Me.ProMaternidade <> "S" Then ' Verbas do Calculo mensal

                        Dim calculoMensal As Calculo = New Business.CalculoBusiness().GetCalculoMensalCalcular(funcionarioAtual.Codigo, itemAtualBC.Codigo).FirstOrDefault
                        If Not calculoMensal Is Nothing Then
                            ' Items of table 29 treat base items by their VariavelFerias mark: "M"
                            ' uses a 180-day average, "H" is dropped, and any other mark falls
                            ' through to the usual proportion step.
                            If itemAtual.CodigoTabela = "29" Then
                                If itemAtualBC.VariavelFerias = "M" Then
                                    'Rescisao
                                    Dim Media As Nullable(Of Decimal)
                                    ' The average is requested for the calculated item, not the
                                    ' row's base item.
                                    Media = New CalculoBusiness().GetCalculoMensalCalcularMedia(funcionarioAtual.Codigo, itemAtual.Codigo)

                                    ' Turns the 180-day total into 30 days, rounded to two places;
                                    ' for example, 3600 gives 600.00.
                                    Valor = FormatNumber((Media / 180) * 30, 2)

                                    If linhaBC.ItemBase < 500 Then
                                        Base += Valor
                                    Else
                                        Base -= Valor
                                    End If

                                    ' Continue For skips the generic proportion and sign step
                                    ' below, which would otherwise add the row a second time.
                                    Continue For
                                Else
                                    'Salario
                                    If itemAtualBC.VariavelFerias = "H" Then
                                        Valor = 0
                                        ' A row marked "H" contributes nothing to Base.
                                        Continue For
                                    End If
                                End If

                            End If

                            If linhaBC.Proporcional = 2 Then  'sim dia  
                                ' As in the REC path, zero hours give 0; otherwise 2000 over 40
                                ' hours gives 1500.
                                If calculoMensal.Horas > 0 Then
                                    Valor = calculoMensal.Valor * 30 / calculoMensal.Horas
                                Else
                                    Valor = 0
                                End If

                            Else
                                Valor = calculoMensal.Valor
                            End If
                            If linhaBC.ItemBase < 500 Then
                                Base += Valor
                            Else
                                Base -= Valor
                            End If
                        End If

                    End If 'Verbas do Calculo mensal

                    ' Runs when any leave flag is set. Here the records are fetched for the
                    ' calculated item, so the row only chooses proportion and sign.
                    If Me.TipoCalc = "" And (VariaveisGlobais.LicencaMaternidade = "S" Or VariaveisGlobais.AuxilioDoenca = "S" Or Me.ProMaternidade = "S") Then ' Verba do Auxilio Doença ou Licenca Maternidade

                        Dim auxDoenca As AuxilioDoenca = New AuxilioDoencaBusiness().GetCalcular(funcionarioAtual.Codigo, itemAtual.Codigo).FirstOrDefault
                        If auxDoenca Is Nothing Then
                            ' A missing record becomes a new empty object, so the Item, Valor and
                            ' Horas reads below don't hit Nothing.
                            auxDoenca = New AuxilioDoenca
                        End If
                        Dim SalMaternidade As SalarioMaternidade = New SalarioMaternidadeBusiness().GetCalcular(funcionarioAtual.Codigo, itemAtual.Codigo).FirstOrDefault
                        If SalMaternidade Is Nothing Then
                            SalMaternidade = New SalarioMaternidade
                        End If
                        Dim ProMaternidade As SalarioProMaternidade = New SalarioProMaternidadeBusiness().GetCalcular(funcionarioAtual.Codigo, itemAtual.Codigo).FirstOrDefault
                        If ProMaternidade Is Nothing Then
                            ProMaternidade = New SalarioProMaternidade
                        End If
                        ' Monthly records of table 41 are left out of this total.
                        Dim calculoMensal As Calculo = New Business.CalculoBusiness().GetCalculoMensalCalcular(funcionarioAtual.Codigo, itemAtual.Codigo).Where(Function(x) x.CodigoTabela <> "41").FirstOrDefault
                        If calculoMensal Is Nothing Then
                            calculoMensal = New Calculo
                        End If

                        ' The row counts only when at least one of the four records has a nonzero
                        ' Item.
                        If auxDoenca.Item <> 0 Or SalMaternidade.Item <> 0 Or ProMaternidade.Item <> 0 Or calculoMensal.Item <> 0 Then

                            Dim TotalAD As Decimal = 0
                            Dim Horas30 As Decimal = 0

                            ' Sick leave in a month with no days worked, so adding TRABALHOU to
                            ' the hours changes nothing.
                            If VariaveisGlobais.AuxilioDoenca = "S" And TRABALHOU = 0 Then
                                If auxDoenca.Item <> 0 Then
                                    If auxDoenca.Horas > 0 Then
                                        ' Scales the leave value to 30 days and adds the monthly
                                        ' value; for example, 1200 over 12 hours plus 400 gives
                                        ' 3400. With zero hours TotalAD stays 0.
                                        TotalAD = (auxDoenca.Valor / auxDoenca.Horas * 30) + calculoMensal.Valor
                                        Horas30 = auxDoenca.Horas + TRABALHOU
                                    End If
                                Else
                                    TotalAD = calculoMensal.Valor 'Base10
                                    Horas30 = auxDoenca.Horas + TRABALHOU
                                End If

                            Else 'Licenca Maternidade or Pre Maternidade

                                ' Maternity, pro-maternity, or sick leave with days worked: every
                                ' record found is summed, and the hours combine sick and maternity
                                ' hours with the days worked.
                                If auxDoenca.Item <> 0 Or SalMaternidade.Item <> 0 Or ProMaternidade.Item <> 0 Then
                                    TotalAD = auxDoenca.Valor + SalMaternidade.Valor + calculoMensal.Valor + ProMaternidade.Valor
                                    Horas30 = auxDoenca.Horas + SalMaternidade.Horas + TRABALHOU
                                Else

                                    If SalMaternidade.Item <> 0 Then

                                        TotalAD = SalMaternidade.Valor + calculoMensal.Valor  'Base1
                                        Horas30 = SalMaternidade.Horas + TRABALHOU

                                    Else
                                        TotalAD = auxDoenca.Valor + calculoMensal.Valor
                                        Horas30 = auxDoenca.Horas + TRABALHOU

                                    End If

                                End If
                            End If

                            ' Here Proporcional is nullable, and 1 or Nothing keeps the total
                            ' whole; any other value scales it.
                            If linhaBC.Proporcional = 1 Or linhaBC.Proporcional Is Nothing Then  'sim dia
                                Valor = TotalAD
                            Else
                                ' Scales the total to 30 days. For example, 2000 over 20 hours
                                ' gives 3000. A Horas30 of zero raises, and the error goes to
                                ' the caller.
                                Valor = TotalAD / Horas30 * 30
                            End If

                            If linhaBC.ItemBase < 500 Then
                                Base += Valor
                            Else
                                Base -= Valor
                            End If

                        End If
                    End If ' Verba do Auxilio Doença


                Next
                Dim base1 As String = itemAtual.Parametro
                ' A positive count means the item has a formula in Parametro, which then replaces
                ' everything summed from the rows.
                Dim existebase As Integer = New Business.ItemBaseCalculoBusiness().VerificaItemBaseCalculo(itemAtual.Codigo)
                If existebase > 0 Then
                    Base = 0
                    Dim str() As String = Split(base1, "|")
                    ' Tokens alternate operator and operand, and index 0 is read only as the
                    ' operator of index 1. For example, "|+|fxsal|*|2" adds the salary and then
                    ' doubles it.
                    For i = 1 To UBound(str)
                        Dim operador As String = ""
                        ' valor_aux is a Decimal, so operands keep their cents.
                        Dim valor_aux As Decimal = 0


                        ' Operands are lowercased so the keyword matches below ignore case;
                        ' operators come from the raw neighbouring token and are trimmed.
                        Dim x As String = LCase(str(i))
                        If Trim(x) = "+" Or Trim(x) = "-" Or Trim(x) = "*" Or Trim(x) = "/" Then

                        Else
                            ' The token just before an operand is its operator. An operand that
                            ' follows another operand gets that operand as its operator, which
                            ' matches none of the signs, so it is ignored.
                            operador = str(i - 1)
                            If x = "fxsalfuncaocomissao" Or x = "fxsal" Or x = "fxsalfuncaoini" Or x = "fxsalreaj" Then
                                valor_aux = BuscaTabela(x, funcionarioAtual, itemAtual)

                                If TipoCalc = "REC" And itemAtual.ValorIntegral = False And _
                                    itemAtual.Lancamento <> "F" And itemAtual.Geral <> "V" Then
                                    ' In a termination, a non-integral item prorates the salary to
                                    ' the days worked, rounded to cents; for example, 3000 with
                                    ' TRABALHOU 10 gives 1000.00.
                                    valor_aux = FormatNumber(valor_aux / 30 * TRABALHOU, 2)
                                End If

                            ElseIf x.StartsWith("valor", StringComparison.Ordinal) Then
                                ' Strips "valor(" and the last character. For example, "valor(12)"
                                ' reads item 12. A non-numeric code raises, and the error goes to
                                ' the caller.
                                valor_aux = ValorItem(funcionarioAtual.Codigo, CInt(Mid(x, 7, Len(x) - 7)))
                            ElseIf x.StartsWith("horas", StringComparison.Ordinal) Then
                                ' Same slicing as for valor: "horas(5)" reads the hours of item 5.
                                valor_aux = HorasItem(funcionarioAtual.Codigo, CInt(Mid(x, 7, Len(x) - 7)))
                            ElseIf IsNumeric(x) Then
                                valor_aux = CDec(x)
                            End If

                            ' Operands that come to zero are skipped, so "*|0" leaves Base
                            ' unchanged and "/" never divides by zero.
                            If valor_aux <> 0 Then
                                linha = 11
                                ' A blank operator, as from an empty token, adds the operand.
                                If Trim(operador) = "+" Or Trim(operador) = "" Then
                                    Base += valor_aux
                                ElseIf Trim(operador) = "-" Then
                                    Base = Base - valor_aux
                                ElseIf Trim(operador) = "*" Then
                                    Base = Base * valor_aux
                                ElseIf Trim(operador) = "/" Then
                                    Base = Base / valor_aux
                                End If
                            End If

                        End If
                        linha = 12

                    Next

                End If

                ' With the box checked, a pass that gives 0 while Movimento isn't 99 and gbglobal
                ' is empty sets both shared values and repeats the calculation. Once Movimento is
                ' 99, the Else branch clears gbglobal and leaves the loop; nothing here sets
                ' Movimento back.
                If Me.todosCheckBox.Checked Then
                    If Not [Shared].Movimento = 99 And Base = 0 And [Shared].gbglobal = "" Then

                        [Shared].Movimento = 99
                        [Shared].gbglobal = "todos"

                    Else
                        [Shared].gbglobal = ""
                        Exit Do
                    End If
                Else
                    Exit Do
                End If

            Loop

            ' The function has no declared return type, so the caller receives the Decimal field
            ' Base as an Object.
            Return Base
        Catch ex As Exception
            ' An error goes to the caller, as in RecalcularBase_De_Calculo, so the item's failure
            ' is reported instead of a wrong base being used.
            Throw
        End Try


    End Function

End Class

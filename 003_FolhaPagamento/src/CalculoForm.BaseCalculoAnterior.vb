' Builds a base amount for the current item from the employee's results in the month before the
' period held in [Shared], and copies the last monthly result for termination items. Both routines
' read and write form-level state declared elsewhere in the partial class: Base, TipoCalc,
' LicencaMaternidade, AuxilioDoenca, TRABALHOU, Horas and Total. BASE_DE_CALCULO_anterior walks
' the base rows linked to the item and picks a query for each row from TipoCalc and the two leave
' flags. ItensRescisao fills Horas and Total before it calls Grava12.
Imports Business
Imports FolhaPagamento.GridCheckMarksSelection

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

#Region "Procedimentos"

    Public Sub BASE_DE_CALCULO_anterior(funcionarioAtual As Funcionario, itemAtual As Item)

        Dim Ano, Mes, BHT As Integer
        ' BHT holds the current item code and selects which rows of baseCalculoList feed this
        ' base.
        BHT = itemAtual.Codigo 'Base Horas Trabalhadas
        ' Month 1 of year Y rolls back to month 12 of year Y-1; any other month just drops by one.
        If [Shared].Mes = 1 Then
            Ano = [Shared].Ano - 1
            Mes = 12
        Else
            Ano = [Shared].Ano
            Mes = [Shared].Mes - 1
        End If

        Dim Aux As Decimal

        ' Base is a shared field, so it is reset before the loop adds or subtracts one amount per
        ' matching base row.
        Base = 0
        For Each baseCalc In baseCalculoList.Where(Function(x) x.Item = BHT).ToList
            ' Each TipoCalc branch reads earlier results through a different CalculoBusiness query
            ' and uses only the first row returned.
            If TipoCalc = "D" Then
                Dim calc = New CalculoBusiness().GetCalculo13Anterior(Ano, Mes, funcionarioAtual.Codigo, baseCalc.ItemBase).FirstOrDefault
                If Not calc Is Nothing Then
                    ' Proporcional 2 scales the value to 30 hours: a value of 300 over 150 hours
                    ' gives 60.
                    If baseCalc.Proporcional = 2 Then
                        Aux = (calc.Valor * 30) / calc.Horas
                    Else
                        Aux = calc.Valor
                    End If
                    ' Base items coded below 500 add to Base, and those coded 500 or higher
                    ' subtract from it.
                    If baseCalc.ItemBase < 500 Then
                        Base += Aux
                    Else
                        Base -= Aux
                    End If
                End If
            End If

            'Rescisório
            If TipoCalc = "REC" Then
                Dim calc = New CalculoBusiness().GetCalculoRescisorioAnterior(Ano, Mes, funcionarioAtual.Codigo, baseCalc.ItemBase).FirstOrDefault
                If Not calc Is Nothing Then
                    If baseCalc.Proporcional = 2 Then
                        Aux = (calc.Valor * 30) / calc.Horas
                    Else
                        Aux = calc.Valor
                    End If
                    If baseCalc.ItemBase < 500 Then
                        Base += Aux
                    Else
                        Base -= Aux
                    End If
                End If

            End If

            ' The plain monthly query is used only when neither the maternity flag nor the
            ' sickness flag is "S".
            If TipoCalc = "" And LicencaMaternidade <> "S" And AuxilioDoenca <> "S" Then
                Dim calc = New CalculoBusiness().GetCalculoMensalAnterior(Ano, Mes, funcionarioAtual.Codigo, baseCalc.ItemBase).FirstOrDefault
                If Not calc Is Nothing Then
                    If baseCalc.Proporcional = 2 Then
                        Aux = (calc.Valor * 30) / calc.Horas
                    Else
                        Aux = calc.Valor
                    End If
                    If baseCalc.ItemBase < 500 Then
                        Base += Aux
                    Else
                        Base -= Aux
                    End If
                End If
            End If
            ' When either leave flag is "S", earlier sickness, maternity and pro-maternity records
            ' are combined with the current monthly result.
            If TipoCalc = "" And (LicencaMaternidade = "S" Or AuxilioDoenca = "S") Then
                Dim basea As Decimal = 0
                Dim horaba As Decimal = 0
                Dim auxilio = New AuxilioDoencaBusiness().GetAnterior(Ano, Mes, funcionarioAtual.Codigo, baseCalc.ItemBase)
                ' A missing record is replaced by a new instance, so the property reads below
                ' never run on Nothing.
                If auxilio Is Nothing Then
                    auxilio = New Business.AuxilioDoenca
                End If
                Dim maternidade = New SalarioMaternidadeBusiness().GetAnterior(Ano, Mes, funcionarioAtual.Codigo, baseCalc.ItemBase)
                If maternidade Is Nothing Then
                    maternidade = New SalarioMaternidade
                End If
                Dim propro = New SalarioProMaternidadeBusiness().GetAnterior(Ano, Mes, funcionarioAtual.Codigo, baseCalc.ItemBase)
                If propro Is Nothing Then
                    propro = New SalarioProMaternidade
                End If

                ' The current monthly result is used, skipping rows with table code "41" or "66".
                Dim pro = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, baseCalc.ItemBase, True, True, 0, 0, 0, Nothing, Nothing).Where(Function(x) x.CodigoTabela <> "41" And x.CodigoTabela <> "66").FirstOrDefault
                If pro Is Nothing Then
                    pro = New Calculo
                End If

                ' Nothing is added when the maternity record, the sickness record and the monthly
                ' result all have Item 0.
                If maternidade.Item <> 0 Or auxilio.Item <> 0 Or pro.Item <> 0 Then
                    ' With sickness and zero days worked, only sickness and current values count.
                    ' When both maternity and sickness exist, the sickness value is added but its
                    ' hours are not.
                    If AuxilioDoenca = "S" And TRABALHOU = 0 Then
                        basea = auxilio.Valor + pro.Valor
                        horaba = auxilio.Horas + pro.Horas
                    Else
                        If maternidade.Item <> 0 And auxilio.Item <> 0 Then
                            basea = auxilio.Valor + maternidade.Valor + pro.Valor
                            horaba = maternidade.Horas + pro.Horas
                        Else
                            If maternidade.Item <> 0 Then
                                basea = maternidade.Valor + pro.Valor
                                horaba = maternidade.Horas + pro.Horas
                            Else
                                basea = auxilio.Valor + pro.Valor
                                horaba = auxilio.Horas + pro.Horas
                            End If
                        End If
                    End If
                    If baseCalc.Proporcional = 2 Then
                        Aux = (basea * 30) / horaba
                    Else
                        Aux = basea
                    End If
                    If baseCalc.ItemBase < 500 Then
                        Base += Aux
                    Else
                        Base -= Aux
                    End If
                End If
            End If
        Next
        ' A partial month is scaled to 30 days, rounded to two places: Base 1000 with TRABALHOU 20
        ' becomes 1500.
        If TipoCalc = "" And Not TRABALHOU = 30 And TRABALHOU <> 0 And 0 < Base And itemAtual.ValorIntegral Then
            Base = FormatNumber(((Base / TRABALHOU) * 30), 2)
        End If
    End Sub

    Public Sub ItensRescisao(funcionarioAtual As Funcionario, itemAtual As Item)
        ' Only items whose Rescisao text is exactly "Último Salário" are handled.
        If itemAtual.Rescisao = "Último Salário" Then
            ' Builds the year followed by a two-digit month, so month 3 ends in "03".
            Dim ano_mes = [Shared].Ano & [Shared].Mes.ToString.PadLeft(2, "0"c)
            Dim ultimoMensal = New CalculoBusiness() _
           .GetCalculoMensal(funcionarioAtual.Codigo, itemAtual.Codigo, False, True, 0, 0, 0, Nothing, Nothing).Where(Function(x) x.Ano & x.Mes = ano_mes).OrderByDescending(Function(x) x.Ano And x.Mes).FirstOrDefault

            ' With no match, Horas and Total keep their previous values and Grava12 is not called.
            If Not ultimoMensal Is Nothing Then
                Horas = ultimoMensal.Horas
                Total = ultimoMensal.Valor

                ' Horas and Total are set first, then Grava12 runs with the same employee and
                ' item.
                Grava12(funcionarioAtual, itemAtual)
            End If
        End If

    End Sub

#End Region

End Class

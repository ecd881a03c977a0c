' Posts an employee's maternity pay as a calculation entry, and derives six-month averages for
' variable maternity items. InseriMaternidade reads form state (screen mode, calculation type,
' checkboxes, day counts), picks the maternity item for the employee's pension regime, and sums
' the stored maternity amounts. It then writes a 13th-salary, termination or monthly entry, plus a
' log row. InseriMaternidadeVariavel averages past monthly entries over the six months before the
' latest maternity leave and saves them through the same SalarioMaternidadeBusiness class whose
' list InseriMaternidade sums. Both read the form's itemList, and the second also reads
' afastamentoList.
Imports Business

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

#Region "Variaveis"

#End Region

    Public Sub InseriMaternidade(funcionarioAtual As Funcionario)

        ' In "calcular" mode all work goes to InseriMaternidade_calcular, and none of the logic
        ' below runs.
        If gbtela = "calcular" Then

            InseriMaternidade_calcular(funcionarioAtual)

        Else

            ' For calculation type 40 with both boxes ticked, nothing is posted and the cleanup at
            ' the end is skipped as well.
            If (IdTipoCalculo = 40) And baseCheckBox.Checked And lancamentosVariaveisCheckBox.Checked Then

            Else

                ' With zero maternity days nothing is posted and the per-employee fields are left
                ' untouched.
                If (DiasMaternidade = 0) Then

                Else

                    ' An RPPS employee is skipped only when the firm's setting is exactly "Não".
                    ' The cleanup below still runs.
                    If Not (firma.RPPSCalculaMaternidade = "Não" AndAlso funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS) Then

                        Dim sMat As New Item

                        ' INSS employees use table code 24 and any other regime uses 40. Only
                        ' items with code below 500 qualify, and the first match wins.
                        If funcionarioAtual.TipoPrevidencia = TipoPrevidencia.INSS Then
                            sMat = itemList.Where(Function(x) x.Codigo < 500 And x.CodigoTabela = "24").FirstOrDefault
                        Else
                            sMat = itemList.Where(Function(x) x.Codigo < 500 And x.CodigoTabela = "40").FirstOrDefault
                        End If

                        If sMat IsNot Nothing Then

                            ' Trab is the quantity stored with the entry: proportional months for
                            ' 13th salary ("D"), maternity days otherwise.
                            If TipoCalc = "D" Then
                                Trab = CType(mesesProporcional13.Value, Long)
                            Else
                                Trab = DiasMaternidade
                            End If

                            Dim ValorMaternidade As Decimal = 0.0
                            Dim SalMat As List(Of SalarioMaternidade) = New SalarioMaternidadeBusiness().List(funcionarioAtual.Codigo)
                            ' Sums every stored maternity amount whose item is below 500, not only
                            ' amounts for sMat.
                            Dim ValorSalMat As Decimal = SalMat.Where(Function(x) x.Item < 500).Sum(Function(x) x.Valor)

                            If TipoCalc = "D" Then
                                ValorMaternidade = ValorSalMat

                            Else
                                ' For a partial month (TRABALHOU neither 0 nor 30) the string
                                ' "0,01" is added through implicit conversion, so the result
                                ' depends on how the current culture parses it. Under a
                                ' comma-decimal culture, 1500 becomes 1500.01.
                                If TRABALHOU <> 30 And TRABALHOU <> 0 Then
                                    ValorMaternidade = ValorSalMat + "0,01"
                                Else
                                    ValorMaternidade = ValorSalMat
                                End If
                                '### Verifica se funcionario está afastado por maternidade
                                If movativa = True Then
                                    ' While a maternity leave is active, days and the plain sum
                                    ' override both the 13th-month count and the partial-month
                                    ' increment.
                                    Trab = DiasMaternidade
                                    ValorMaternidade = ValorSalMat
                                End If

                            End If

                            ' A zero or negative total posts no entry and writes no log.
                            If ValorMaternidade > 0 Then

                                If TipoCalc = "D" Then
                                    ' Checks for an existing 13th-salary row for this item so a
                                    ' rerun updates it instead of adding a second row.
                                    contar = New CalculoBusiness().GetCalculo13(funcionarioAtual.Codigo, sMat.Codigo).Count

                                    If contar > 0 Then
                                        result = New CalculoBusiness().Update13(funcionarioAtual, sMat, Trab, ValorMaternidade, 0)
                                    Else
                                        result = New CalculoBusiness().Insert13(funcionarioAtual, sMat, Trab, ValorMaternidade, 0)
                                    End If

                                ElseIf TipoCalc = "REC" Then
                                    ' Termination entries are always inserted, with no existence
                                    ' check.
                                    result = New CalculoBusiness().InsertRescisao(funcionarioAtual, sMat, Trab, ValorMaternidade, Nothing)
                                Else
                                    contar = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, sMat.Codigo, True, True, 0, 0, 0, Nothing, Nothing).Count

                                    If contar > 0 Then
                                        ' The monthly update passes Nothing where the insert
                                        ' passes Trab.
                                        result = New CalculoBusiness().Update(funcionarioAtual, sMat, Nothing, ValorMaternidade, Nothing)
                                    Else
                                        result = New CalculoBusiness().Insert(funcionarioAtual, sMat, Trab, ValorMaternidade, 0)
                                    End If
                                End If

                                '### GRAVA LOG ###
                                result = New LogBusiness().GravaTbLog(10, funcionarioAtual.Codigo, CLng(funcionarioAtual.Digito), funcionarioAtual.Nome, TipoCalc, sMat.Codigo, Trab, ValorMaternidade, 0, Me.gbtela)

                            End If

                        Else
                            ' A missing item counts as an inconsistency and is reported in the
                            ' text box instead of being calculated.
                            If DiasMaternidade <> 0 Then
                                If funcionarioAtual.TipoPrevidencia = TipoPrevidencia.INSS Then
                                    Me.InconsistenciaCalculo += 1
                                    calculoTextBox.Text += vbNewLine & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Não foi encontrado nenhum item definido com código de tabela 29 - Salário Maternidade (INSS), o cálculo não será efetuado automaticamente!" + vbNewLine
                                Else
                                    Me.InconsistenciaCalculo += 1
                                    calculoTextBox.Text += vbNewLine & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Não foi encontrado nenhum item definido com código de tabela 40 - Salário Maternidade (RPPS), o cálculo não será efetuado automaticamente!" + vbNewLine
                                    LicencaMaternidade = ""
                                End If

                            End If
                        End If
                    End If

                    ' Runs whenever maternity days are nonzero past the first gate: after posting,
                    ' after the RPPS skip, or after a missing item. This clears per-employee
                    ' fields before the next call.
                    LicencaMaternidade = ""
                    Trab = Nothing
                    SalMaternidade = Nothing

                End If

            End If


        End If
    End Sub

    ''' <summary>
    ''' Computes six-month averages for each item present in the employee's monthly entries and
    ''' stores them as maternity amounts.
    ''' </summary>
    Public Sub InseriMaternidadeVariavel(funcionarioAtual As Funcionario)
        Dim calculoMensalList As List(Of Calculo) = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, Nothing, False, True, 0, 0, 0, Nothing, Nothing).ToList
        Dim calculoItens = calculoMensalList.Select(Function(x) x.Item)
        ' Takes every item that appears in the employee's monthly entries. The SalarioMaternidade
        ' mode checked below decides which ones produce a value.
        Dim itensSalarioMaternidade As List(Of Item) = itemList.Where(Function(x) calculoItens.Contains(x.Codigo)).ToList

        Dim licencas As IEnumerable(Of Afastamento) = afastamentoList.Where(Function(x) x.MotivoTipo = TpAfastamento.MATERNIDADE)
        ' Sorting descending picks the most recent maternity leave.
        Dim primeiraLicenca As Afastamento = licencas.OrderByDescending(Function(x) x.Inicio).FirstOrDefault
        Dim inicioLicenca As New Date
        If primeiraLicenca IsNot Nothing Then
            inicioLicenca = New Date(primeiraLicenca.Inicio.Year, primeiraLicenca.Inicio.Month, 1)
        Else
            ' Without a leave, the window is anchored on the current competence month from Shared.
            inicioLicenca = New Date([Shared].Ano, [Shared].Mes, 1)
        End If
        ' The window covers the six whole months before the anchor month. A leave starting
        ' mid-month M covers months M-6 through M-1, ending on the last day of M-1.
        Dim dataInicio As Date = inicioLicenca.AddMonths(-6)
        Dim dataFim As Date = inicioLicenca.AddDays(-1)

        For Each itemMaternidade As Item In itensSalarioMaternidade

            Dim horasMedia As Decimal = 0
            Dim valorMedio As Decimal = 0

            ' The mode must match this exact text. Items with any other mode keep both averages at
            ' zero and are not saved.
            If itemMaternidade.SalarioMaternidade = "Valores Médios (Últimos 06 meses)" Then

                Dim calculosSalMat As List(Of Calculo) = (From o As Calculo In calculoMensalList
                                                          Where o.Item = itemMaternidade.Codigo _
                                                          And o.MesAno.PrimeiraDataCompetencia >= dataInicio _
                                                          And o.MesAno.PrimeiraDataCompetencia <= dataFim).ToList

                ' Stored maternity entries dated within the window are added to the totals as
                ' well.
                Dim salarioMaternidadeList As List(Of SalarioMaternidade) = (From o As SalarioMaternidade In New SalarioMaternidadeBusiness().Get(funcionarioAtual.Codigo, Nothing, False, True)
                                                                             Where o.Item = itemMaternidade.Codigo _
                                                                             And o.MesAno.PrimeiraDataCompetencia >= dataInicio _
                                                                             And o.MesAno.PrimeiraDataCompetencia <= dataFim).ToList

                ' Combines calculated entries with maternity amounts already stored for the same
                ' window.
                Dim horasTotal As Decimal = calculosSalMat.Sum(Function(x) x.Horas) + salarioMaternidadeList.Sum(Function(x) x.Horas)
                Dim valorTotal As Decimal = calculosSalMat.Sum(Function(x) x.Valor) + salarioMaternidadeList.Sum(Function(x) x.Valor)

                '06 MESES
                If horasTotal > 0 Then
                    ' Always divides by 6, even when fewer months have entries. For example,
                    ' 3000.05 over the window gives 500.008, which rounds to 500.01.
                    horasMedia = Math.Round(horasTotal / 6, 2, MidpointRounding.AwayFromZero)
                End If
                If valorTotal > 0 Then
                    valorMedio = Math.Round(valorTotal / 6, 2, MidpointRounding.AwayFromZero)
                End If

            ElseIf itemMaternidade.SalarioMaternidade = "Horas Média (Últimos 06 meses)" Then

                Base = BASE_DE_CALCULO(funcionarioAtual, itemMaternidade)

                Dim calculosSalMat As List(Of Calculo) = (From o As Calculo In calculoMensalList
                                                          Where o.Item = itemMaternidade.Codigo _
                                                          And o.MesAno.PrimeiraDataCompetencia >= dataInicio _
                                                          And o.MesAno.PrimeiraDataCompetencia <= dataFim).ToList

                ' Only calculated entries are used here, unlike the value mode, which also adds
                ' stored maternity amounts.
                Dim valorHoras = calculosSalMat.Sum(Function(x) x.Horas)
                '06 MESES
                If valorHoras > 0 Then
                    horasMedia = Math.Round(valorHoras / 6, 2, MidpointRounding.AwayFromZero)
                End If
                FUN_HORAS(itemMaternidade, funcionarioAtual, Nothing)

                Dim Aliquota As Decimal = 0
                ' The rate stays 0 when Base or HRAS is zero, which avoids division by zero and
                ' yields no saved value. Example: Base 3000, HRAS 220 and 50% give a rate of
                ' 6.8181…, so 10 average hours become 68.18.
                If Base <> 0 AndAlso HRAS <> 0 Then
                    Aliquota = (Base / HRAS) * itemMaternidade.Porcentagem / 100
                End If
                valorMedio = Math.Round(Aliquota * horasMedia, 2, MidpointRounding.AwayFromZero)

            End If

            ' Only a positive average is saved.
            If valorMedio > 0 Then
                ' Keeps one stored amount per employee and item by updating an existing record, or
                ' inserting one if none is found.
                Dim inserir As SalarioMaternidade = New SalarioMaternidadeBusiness().Get(funcionarioAtual.Codigo, itemMaternidade.Codigo, True, True).FirstOrDefault
                If inserir Is Nothing Then
                    result = New SalarioMaternidadeBusiness().Insert(funcionarioAtual, itemMaternidade, horasMedia, valorMedio)
                Else
                    result = New SalarioMaternidadeBusiness().Update(funcionarioAtual, itemMaternidade, horasMedia, valorMedio)
                End If
            End If

        Next

    End Sub

End Class

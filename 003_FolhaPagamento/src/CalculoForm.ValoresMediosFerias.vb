' Computes the employee's vacation average, kept in the form field ValorMediaFerias, from the
' items flagged with a vacation variable, after first deleting that employee's stored averages. In
' "calcular" mode the work goes to ValoresMediosFerias_calcular. Otherwise each flagged item is
' paired with every movement code of type 03, 04 or 99, and the acquisition period of the
' employee's vacation entry limits the monthly history read for each pair. By flag, an item adds a
' twelfth of its values, a monthly share of a reference value, an hours-based amount priced
' through BASE_DE_CALCULO and FUN_HORAS, or a six-month average that is added or subtracted. The
' V, value and hours paths also record their share through BasesItem.
Imports FolhaPagamento.Utils
Imports Business
Imports System.Collections.Generic
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors
Imports Business.[Shared]
Imports System.Net.Mail


Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    Public Sub ValoresMediosFerias(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Business.Item)

        ' Stored averages for the employee are removed before either mode runs, so a rerun does
        ' not leave rows from an earlier calculation.
        result = New MediaFeriasBusiness().Delete(funcionarioAtual.Codigo)


        ' gbtela picks the mode; any value other than "calcular" takes the inline calculation
        ' below.
        If gbtela = "calcular" Then
            ValoresMediosFerias_calcular(funcionarioAtual)
        Else
            'limpar
            ValorMediaFerias = 0
            ' These locals live outside both loops. UltimoItem and SalBase carry from one movement
            ' pass to the next so that repeated passes over the same item can be capped.
            ' UltimoItem starts at 0, so the first pass of any nonzero item code takes the reset
            ' branch.
            Dim HorasBase As Decimal = 0
            Dim AuxDo As Decimal = 0
            Dim SalMate As Decimal = 0
            Dim SalProMat As Decimal = 0
            Dim Qte_Linhas As Integer
            Dim UltimoItem As Integer
            Dim SalBase As Decimal = 0
            'Fim limpar


            Dim itensMed = (From x In itemList
                            Where x.VariavelFerias = "V" Or x.VariavelFerias = "H" Or x.VariavelFerias = "1" Or x.VariavelFerias = "M" Or x.VariavelFerias = "P").ToList

            ' Every item runs its calculation once for each movement row, so an item can add to
            ' ValorMediaFerias several times in one call.
            For Each item As Business.Item In itensMed
                ' The movement catalogue is reread for every item. Tipo must not be Nothing,
                ' because StartsWith is called on it.
                Dim movimentoList = (From x In New MovimentoCadastroBusiness().List()
                              Where x.Tipo.StartsWith("03") Or x.Tipo.StartsWith("04") Or x.Movimento = 99).ToList

                For Each itemMovimento As Business.MovimentoCadastro In movimentoList


                    ' The lookup uses only the employee code, so every movement pass gets the
                    ' vacation entry for the same employee.
                    Dim feriasMovimento As FeriasLancamento = New FeriasLancamentoBusiness().GetByPagamento(funcionarioAtual.Codigo)
                    If feriasMovimento Is Nothing Then
                        ' With no vacation entry the whole method stops. Remaining items are
                        ' skipped, an inconsistency is counted, and ValorMediaFerias keeps
                        ' whatever was already added.
                        calculoTextBox.Text += vbCrLf + "Há lançamento de férias na digitação de movimento e não foram encontrados lançamentos no controle de férias com data de pagamento para competência atual. As férias Do funcionário " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & " não serão calculadas corretamente." & vbCrLf
                        InconsistenciaCalculo += 1
                        Exit Sub
                    End If
                    Dim MesInicialAqu As Integer = Month(feriasMovimento.AquisitivoInicial)
                    Dim AnoInicialAqu As Integer = Year(feriasMovimento.AquisitivoInicial)
                    ' The period end is the month before the day after AquisitivoFinal. For
                    ' example, 2023-03-31 becomes 2023-04-01, which gives March 2023, while
                    ' 2023-03-14 becomes 2023-03-15, which gives February 2023.
                    Dim MesFinalAqu As Integer = Month(DateAdd("d", 1, feriasMovimento.AquisitivoFinal))
                    Dim AnoFinalAqu As Integer = Year(DateAdd("d", 1, feriasMovimento.AquisitivoFinal))

                    ' January is the one case that wraps: 2023-12-31 plus one day is 2024-01-01,
                    ' which yields December 2023.
                    If MesFinalAqu = 1 Then
                        MesFinalAqu = 12
                        AnoFinalAqu = AnoFinalAqu - 1
                    Else
                        MesFinalAqu = MesFinalAqu - 1
                    End If

                    Dim calculoLista As List(Of Calculo)

                    'verifica se o item é de variável de férias = v, pega-se o valor do item no mês correspondente
                    If item.VariavelFerias = "V" Then

                        calculoLista = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, item.Codigo, False, False, 0, 0, 0, Nothing, Nothing)
                        ' Months are compared as text keys such as "202303" built from year and
                        ' zero-padded month. These keys sort in date order while years have four
                        ' digits.
                        Dim SalBaseVariavel = (From x In New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, item.Codigo, False, False, 0, 0, 0, Nothing, Nothing)
                                    Where x.Ano & Format(x.Mes, "00") >= AnoInicialAqu & Format(MesInicialAqu, "00") _
                                    And x.Ano & Format(x.Mes, "00") <= AnoFinalAqu & Format(MesFinalAqu, "00")).Sum(Function(x) x.Valor)

                        ' Items with no positive total in the period add nothing and record no
                        ' base.
                        If SalBaseVariavel > 0 Then

                            ' FormatNumber rounds to two places, for example 3600 / 12 = 300.00.
                            Dim valorMedia As Decimal = FormatNumber(SalBaseVariavel / 12, 2)

                            'Adicionar movimento 29 e 31 - excluir faltas até 5 dias Para cálculo baseado em horas trabalhadas  devido ao ajuste para o movimento
                            Dim NumeroFaltas = (From x In New LancamentoMensalBusiness().List(funcionarioAtual.Codigo, CInt(itemMovimento.Movimento))
                                                Where x.CodigoTabela = "29" Or x.CodigoTabela = "31").Sum(Function(x) x.Horas)
                            If NumeroFaltas <> 30 Then 'somente executa este processo se for diferente de 30 dias (férias).
                                ' Only calculation type 40 prorates the twelfth by the hours of
                                ' lancamentos 29 and 31. For example, 300 / 30 * 10 = 100. A sum
                                ' of exactly 30 keeps the full twelfth.
                                If IdTipoCalculo = 40 Then
                                    valorMedia = ((valorMedia / 30) * (NumeroFaltas))
                                End If
                            End If

                            If Not IsNumeric(valorMedia) Then 'Se não for numerico, recebe zero
                                valorMedia = 0
                            End If
                            ValorMediaFerias += valorMedia
                            ' The twelfth is recorded with 12 as the divisor.
                            BasesItem(item.Codigo, 12, valorMedia, GravaIRRFBase, funcionarioAtual, itemAtual)
                        End If

                    ElseIf item.VariavelFerias = "H" Or item.VariavelFerias = "1" Or item.VariavelFerias = "P" Then

                        If item.VariavelFerias = "1" Then
                            ' DateSerial with day 0 gives the last day of the month before, so Mes
                            ' - 11 lands twelve months before the competence. For Ano 2024 and Mes
                            ' 3 the key is "202303", and hours are summed from the period start up
                            ' to that key instead of the period end.
                            Dim AV As String = DateSerial(Ano, Mes - 11, 0).ToString
                            AV = CStr(Year(AV) & Format(Month(AV), "00")).ToString


                            calculoLista = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, item.Codigo, False, False, 0, 0, 0, Nothing, Nothing)
                            HorasBase = (From x In calculoLista
                                        Where x.Ano & Format(x.Mes, "00") >= AnoInicialAqu & Format(MesInicialAqu, "00") _
                                        And x.Ano & Format(x.Mes, "00") <= AV).Sum(Function(x) x.Horas)


                            ' Sick-leave and maternity hours are counted when the leave starts
                            ' inside the acquisition period. Pro-maternity hours are counted by
                            ' their return date.
                            AuxDo = (From x In New AuxilioDoencaBusiness().Get(funcionarioAtual.Codigo, item.Codigo, False, False)
                                        Where Year(x.DataInicialAfastamento) & Format(Month(x.DataInicialAfastamento), "00") >= AnoInicialAqu & Format(MesInicialAqu, "00") _
                                        And Year(x.DataInicialAfastamento) & Format(Month(x.DataInicialAfastamento), "00") <= AnoFinalAqu & Format(MesFinalAqu, "00")).Sum(Function(x) x.Horas)
                            SalMate = (From x In New SalarioMaternidadeBusiness().Get(funcionarioAtual.Codigo, item.Codigo, False, False)
                                            Where Year(x.DataInicialAfastamento) & Format(Month(x.DataInicialAfastamento), "00") >= AnoInicialAqu & Format(MesInicialAqu, "00") _
                                            And Year(x.DataInicialAfastamento) & Format(Month(x.DataInicialAfastamento), "00") <= AnoFinalAqu & Format(MesFinalAqu, "00")).Sum(Function(x) x.Horas)
                            SalProMat = (From x In New SalarioProMaternidadeBusiness().Get(funcionarioAtual.Codigo, item.Codigo, False, False)
                                       Where Year(x.DataRetorno) & Format(Month(x.DataRetorno), "00") >= AnoInicialAqu & Format(MesInicialAqu, "00") _
                                       And Year(x.DataRetorno) & Format(Month(x.DataRetorno), "00") <= AnoFinalAqu & Format(MesFinalAqu, "00")).Sum(Function(x) x.Horas)

                        Else

                            Dim itemValorBase As Decimal = 0
                            ' A reference value is used only for H items. P items take their base
                            ' from the latest calculation row instead.
                            If item.VariavelFerias <> "P" And item.ValorReferencia.HasValue Then
                                itemValorBase = item.ValorReferencia.Value
                            End If

                            If itemValorBase > 0 Or item.VariavelFerias = "P" Then
                                ' These rows are those whose Ano equals the movement's Movimento
                                ' code.
                                calculoLista = (From x In New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, item.Codigo, False, False, 0, 0, 0, Nothing, Nothing)
                                                            Where x.Ano = itemMovimento.Movimento).ToList

                                If item.VariavelFerias = "P" Then
                                    If calculoLista.Count > 0 Then
                                        itemValorBase = calculoLista.OrderByDescending(Function(x) x.Ano).ThenByDescending(Function(x) x.Mes).ToList.FirstOrDefault.Valor
                                    Else
                                        itemValorBase = 0
                                    End If
                                    ' A P item with no rows, or with a latest value of 0, skips to
                                    ' the next movement and adds nothing.
                                    If itemValorBase = 0 Then Continue For
                                End If

                                'pega-se o valor do item no mês correspondente
                                Dim CalCalculoLista = (From x In New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, item.Codigo, False, False, 0, 0, 0, Nothing, Nothing)
                                                Where x.Ano & Format(x.Mes, "00") >= AnoInicialAqu & Format(MesInicialAqu, "00") _
                                                And x.Ano & Format(x.Mes, "00") <= AnoFinalAqu & Format(MesFinalAqu, "00")).ToList


                                ' Each calculation row in the period is worth a twelfth of the
                                ' base. For example, a base of 1200 with 8 rows adds 800.
                                Qte_Linhas = CalCalculoLista.Count

                                Dim ValorMediaAnterior As Decimal = ValorMediaFerias
                                ValorMediaFerias += Qte_Linhas * (itemValorBase / 12)
                                ' On a later movement pass for the same item, SalBase accumulates
                                ' and any amount above the base is taken back. For example, with a
                                ' base of 1200, passes of 800 and 800 give SalBase 1600, so 400 is
                                ' removed and the item totals 1200.
                                If UltimoItem = item.Codigo Then
                                    SalBase = SalBase + Qte_Linhas * (itemValorBase / 12)
                                    If SalBase > itemValorBase Then
                                        ValorMediaFerias = ValorMediaFerias - (SalBase - itemValorBase)
                                    End If
                                Else
                                    UltimoItem = item.Codigo
                                    SalBase = Qte_Linhas * (itemValorBase / 12)
                                End If

                                'Inserir na tabela para imprimir as bases
                                If ValorMediaFerias - ValorMediaAnterior > 0 Then
                                    ' This records only this item's share of ValorMediaFerias.
                                    BasesItem(item.Codigo, 12, ValorMediaFerias - ValorMediaAnterior, GravaIRRFBase, funcionarioAtual, itemAtual)
                                End If
                                ' Continue For moves on to the next movement, so the hours
                                ' calculation below is skipped for this pass.
                                Continue For 'Após a geração, vai para o próximo item
                            End If

                            ' Table code 48 is reached only by H items without a positive
                            ' reference value. Its months are counted from all rows up to the
                            ' period end, with no lower bound.
                            If item.CodigoTabela = "48" Then
                                'pega-se o valor do item no mês correspondente
                                calculoLista = (From x In New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, item.Codigo, False, False, 0, 0, 0, Nothing, Nothing)
                                            Where x.Ano = itemMovimento.Movimento).ToList

                                'Retornar a ultima competencia com valor
                                Dim feriasAteData = (From x In New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, item.Codigo, False, False, 0, 0, 0, Nothing, Nothing)
                                         Where x.Ano & Format(x.Mes, "00") <= AnoFinalAqu & Format(MesFinalAqu, "00") _
                                         ).ToList


                                Qte_Linhas = feriasAteData.Count


                                If calculoLista.Count > 0 Then
                                    itemValorBase = calculoLista.OrderByDescending(Function(x) x.Ano).ThenByDescending(Function(x) x.Mes).FirstOrDefault.Valor
                                Else
                                    ' Without a row matching the movement there is no base, and
                                    ' this pass adds nothing.
                                    Continue For
                                End If


                                ' Here the same twelfth-per-row share and cap apply as for
                                ' reference values, but no base is written through BasesItem.
                                ValorMediaFerias += Qte_Linhas * (itemValorBase / 12)
                                If UltimoItem = item.Codigo Then
                                    SalBase = SalBase + Qte_Linhas * (itemValorBase / 12)
                                    If SalBase > itemValorBase Then
                                        ValorMediaFerias = ValorMediaFerias - (SalBase - itemValorBase)
                                    End If
                                Else
                                    UltimoItem = item.Codigo
                                    SalBase = Qte_Linhas * (itemValorBase / 12)
                                End If

                                ' Continue For skips the hours calculation for this pass.
                                Continue For 'Após a geração, vai para o próximo item

                            Else

                                'Pega as horas das bases de calculo das férias
                                calculoLista = (From x In New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, item.Codigo, False, False, 0, 0, 0, Nothing, Nothing)
                                                Where x.Ano & Format(x.Mes, "00") >= AnoInicialAqu & Format(MesInicialAqu, "00") _
                                                And x.Ano & Format(x.Mes, "00") <= AnoFinalAqu & Format(MesFinalAqu, "00")).ToList

                                ' Summing hours over the acquisition period gives the worked hours
                                ' that feed the average below.
                                HorasBase = calculoLista.Sum(Function(x) x.Horas)

                                AuxDo = (From x In New AuxilioDoencaBusiness().Get(funcionarioAtual.Codigo, item.Codigo, False, False)
                                                        Where Year(x.DataInicialAfastamento) & Format(Month(x.DataInicialAfastamento), "00") >= AnoInicialAqu & Format(MesInicialAqu, "00") _
                                                        And Year(x.DataInicialAfastamento) & Format(Month(x.DataInicialAfastamento), "00") <= AnoFinalAqu & Format(MesFinalAqu, "00")).ToList.Sum(Function(x) x.Horas)


                                SalMate = (From x In New SalarioMaternidadeBusiness().Get(funcionarioAtual.Codigo, item.Codigo, False, False)
                                                        Where Year(x.DataInicialAfastamento) & Format(Month(x.DataInicialAfastamento), "00") >= AnoInicialAqu & Format(MesInicialAqu, "00") _
                                                        And Year(x.DataInicialAfastamento) & Format(Month(x.DataInicialAfastamento), "00") <= AnoFinalAqu & Format(MesFinalAqu, "00")).ToList.Sum(Function(x) x.Horas)

                                SalProMat = (From x In New SalarioProMaternidadeBusiness().Get(funcionarioAtual.Codigo, item.Codigo, False, False)
                                                        Where Year(x.DataRetorno) & Format(Month(x.DataRetorno), "00") >= AnoInicialAqu & Format(MesInicialAqu, "00") _
                                                        And Year(x.DataRetorno) & Format(Month(x.DataRetorno), "00") <= AnoFinalAqu & Format(MesFinalAqu, "00")).ToList.Sum(Function(x) x.Horas)
                            End If

                        End If



                        'Verificar se existe horas a calcular

                        If HorasBase > 0 Or AuxDo > 0 Or SalMate > 0 Or SalProMat > 0 Then
                            ' Average hours per month, dividing by 12. For example, 1800 hours
                            ' over 12 gives 150.
                            Dim ValorBaseHora = (HorasBase + AuxDo + SalMate + SalProMat) / 12
                            ' BASE_DE_CALCULO and FUN_HORAS run only when some hours were found.
                            ' Their results are read through the Base and HRAS fields.
                            BASE_DE_CALCULO(funcionarioAtual, item)

                            'Irá calcular as horas (Linha de Férias calculando)
                            FUN_HORAS(item, funcionarioAtual, Nothing)


                            ' This is the hourly rate Base / HRAS, using the fields as they stand
                            ' after the two calls above, times the average hours. For example,
                            ' 2200 / 220 = 10 per hour, and 10 × 150 = 1500. When HRAS is 0, Total
                            ' is 0 and the item adds nothing.
                            Total = 0
                            If HRAS <> 0 Then
                                Total = (Base / HRAS) * ValorBaseHora
                            End If

                            ValorMediaFerias += Total
                            ' The running total and this item's Total are each passed through
                            ' TiraCasasDecimais, so the stored base matches what was added.
                            ValorMediaFerias = TiraCasasDecimais(ValorMediaFerias)

                            Total = TiraCasasDecimais(Total)


                            'Inserir na tabela para imprimir as bases
                            BasesItem(item.Codigo, HRAS, Total, GravaIRRFBase, funcionarioAtual, itemAtual)

                        End If

                    ElseIf item.VariavelFerias = "M" Then

                        'Pegar valores de horas extras
                        Dim MesParaCompararItem062 As Integer = Mes - 6


                        calculoLista = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, item.Codigo, False, False, 0, 0, 0, Nothing, Nothing)

                        'somar horas extras dos 6 meses anteriores a competência.
                        Dim HorasExt_6_Meses As Decimal = 0

                        ' A start month of 0 or less means the six months reach into the year
                        ' before. The sum then starts from that month of the year before.
                        If MesParaCompararItem062 > 0 Then
                            'Soma os meses até dezembro
                            HorasExt_6_Meses = (From x In calculoLista
                                    Where x.Ano & Format(x.Mes, "00") >= (Ano & Format(MesParaCompararItem062, "00")).ToString _
                                    And x.Ano & Format(x.Mes, "00") < Ano & Format(Mes, "00")).Sum(Function(x) x.Valor)
                        Else
                            'Inverter o ano.
                            MesParaCompararItem062 = 12 + MesParaCompararItem062
                            'Soma os meses a partir do ano anterior
                            HorasExt_6_Meses = (From x In calculoLista
                        Where x.Ano & Format(x.Mes, "00") >= ((Ano - 1) & Format(MesParaCompararItem062, "00")).ToString _
                        And x.Ano & Format(x.Mes, "00") < Ano & Format(Mes, "00")).Sum(Function(x) x.Valor)
                        End If

                        Dim Media_Ultimos6Meses As Decimal = 0
                        If HorasExt_6_Meses > 0 Then
                            ' Dividing by 180 treats the six months as 30 days each, giving a
                            ' daily average. For example, 1800 gives 10 a day and 300 for 30 days.
                            Media_Ultimos6Meses = HorasExt_6_Meses / 180
                        End If
                        Dim Media_Ultimos6Meses_30Dias As Decimal = FormatNumber(Media_Ultimos6Meses * 30, 2)
                        ' Item codes below 500 add the six-month average and codes of 500 and
                        ' above subtract it.
                        If item.Codigo < 500 Then
                            ValorMediaFerias += Media_Ultimos6Meses_30Dias
                        Else
                            ValorMediaFerias -= Media_Ultimos6Meses_30Dias
                        End If

                    End If
                Next
            Next
        End If

    End Sub

End Class

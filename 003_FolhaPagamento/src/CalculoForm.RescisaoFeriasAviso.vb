' Computes termination-pay entries for vacation pay, thirds of vacation, notice-period indemnity
' and the 13th salary owed over the notice period. Each method sets the form's shared Horas and
' Total fields and then calls Grava12 with the employee and a target item. The inputs come from
' CalculoBusiness, ControleFeriasBusiness and FeriasLancamentoBusiness queries, from the bases
' exposed by CalculoRescisaoForm, and from the item catalog in itemList. The third-of-vacation
' methods look for calculated values under table codes 32, 36, 76 or 88, so they produce nothing
' while those values are absent. Apart from Terco_Integral and avisoprevioindenizado_trabalhador,
' every method catches errors and shows them in a message box instead of passing them on.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports Business

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

#Region " CORREÇÃO FERIAS PROPORCIONAIS PROFISSIONAL EVENTUAL"

    ''' <summary>
    ''' Declared without a return type and never assigns a result, so callers get Nothing. The work
    ''' lies in the Horas and Total values it leaves set and in the Grava12 call.
    ''' </summary>
    Public Function RescisaoFeriasProporcionaisProfEventual(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Try
            ' Horas and Total are reset first so that values left by an earlier method in this
            ' class never leak into this entry.
            Horas = 0
            Total = 0
            Dim Media As Decimal
            Dim Valor_Ultimo12 As Calculo = New CalculoBusiness().VerificaResFerPropProfEventual(funcionarioAtual.Codigo)
            If Not Valor_Ultimo12 Is Nothing Then
                ' Media is the value per hour of the last month found, for example 500 over 10
                ' hours gives 50.
                Media = (Valor_Ultimo12.Valor / Valor_Ultimo12.Horas)
                Dim Result As List(Of Calculo) = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, Valor_Ultimo12.Item, True, True, 0, 0, 0, Nothing, Nothing)
                ' Sums the hours of every row returned for the same item as the last-month
                ' calculation.
                Dim Horas_Ultimos12 As Decimal = (From x In Result Select x.Horas).Sum
                ' Worked example: 110 hours over the earlier months plus 10 in the last month
                ' gives 120 / 12 = 10 hours, and with Media 50 the Total becomes 500.
                Horas = ((Horas_Ultimos12 + Valor_Ultimo12.Horas) / 12) ' Media Horas dos Ultimos 12 + Ultimo Mes
                Total = Horas * Media
            Else
                ' When no last-month calculation exists, the amount falls back to proportional
                ' vacation days. With a base of 3000 and 15 days this gives 3000 / 30 * 15 = 1500,
                ' rounded to cents.
                Dim Fir_Prop As Decimal = RescisaoHorasFeriasProporcionais(funcionarioAtual, itemAtual)
                Total = Math.Round((CalculoRescisaoForm.BaseCalculoFeriasProp / 30) * Fir_Prop, 2)
            End If
            ' A zero result records nothing, although Horas and Total still hold their reset
            ' values.
            If Total <> 0 Then
                Grava12(funcionarioAtual, itemAtual)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

#End Region

#Region " ABONO DE FÉRIAS PROPORCIONAIS (TABELA 35)"

    ''' <summary>
    ''' baseCalculoFeriasProp arrives as a String and is converted implicitly in the division. The
    ''' result therefore goes through Double arithmetic and is not rounded.
    ''' </summary>
    Public Function RescisaoTercoProporcional(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item, ByVal baseCalculoFeriasProp As String)
        Try
            Dim Rescisao_Tabela32 As Integer = New CalculoBusiness().VerificaCalculoRescisaoCodtab32(funcionarioAtual.Codigo)

            ' A calculation already found under table 32 takes priority: its value is used whole
            ' and the days-based formula is skipped.
            If Rescisao_Tabela32 > 0 Then
                Dim tbCalculo As Calculo = New CalculoBusiness().VerificaCodTab32(funcionarioAtual.Codigo)
                Total = tbCalculo.Valor
            Else
                Dim Fir_Prop As Decimal = RescisaoHorasFeriasProporcionais(funcionarioAtual, itemAtual)
                ' Example: a base of "3000" and 6 proportional days gives 600, which becomes 200
                ' after the division by 3 further down.
                Total = ((baseCalculoFeriasProp / 30) * CDbl(Fir_Prop))
            End If

            If Total > 0 Then
                ' This replaces the itemAtual argument with the first catalog item of class 35
                ' that has a code under 500 and CalculaAfastado other than "N". The entry is
                ' therefore never recorded under the item the caller passed.
                itemAtual = itemList.FirstOrDefault(Function(x)
                                                        Return x.Codigo < 500 And
                                                            x.CalculaAfastado <> "N" And
                                                            x.CodigoTabela = "35"
                                                    End Function)
                ' When no class-35 item exists, the user is told and the method stops without
                ' recording, even though an amount was computed.
                If itemAtual Is Nothing Then
                    MsgBox("Não foi encontrado nenhum item para pagamento de 1/3 de Férias na rescisão " &
                           "com a classificação 35 - 1/3 sobre Férias Proporcionais (Rescisão)).",
                           MsgBoxStyle.Information)
                    Exit Function
                End If

                Total = Total / 3
                ' Horas is fixed at 1 so the entry counts as one unit, with the whole third held
                ' in Total.
                Me.Horas = 1
                Grava12(funcionarioAtual, itemAtual)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

#End Region

#Region " ABONO AVISO PRÉVIO "

    ''' <summary>
    ''' Acts only when a table-88 calculation exists and otherwise leaves Horas and Total untouched.
    ''' The recorded third is that value divided by 3 under the item the caller passed.
    ''' </summary>
    Public Function RescisaoTercoProporcionalAviso(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Try
            Dim Rescisao_Tabela88 As Integer
            Rescisao_Tabela88 = New CalculoBusiness().VerificaCalculoRescisaoCodtab88(funcionarioAtual.Codigo)

            If Rescisao_Tabela88 > 0 Then
                Dim tbCalculo As Calculo = New CalculoBusiness().VerificaCodTab88(funcionarioAtual.Codigo)
                Total = tbCalculo.Valor
                Total = Total / 3
                Me.Horas = 1
                Grava12(funcionarioAtual, itemAtual)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

#End Region

#Region "Rescisao Férias Vencidas - Abono 1/3 (T37) e 1/3 (T4)"

#Region " FÉRIAS VENCIDAS (TABELA 3 - HORAS FÉRIAS VENCIDAS TABELA 4)"

    Public Function RescisaoFeriasVencidas(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)

        Try
            Dim Total_Ferias As Decimal
            Total_Ferias = 0.0
            Horas = 0
            Total = 0

            ' Counts the acquisition periods that still carry a balance up to the dismissal date.
            ' This count later becomes both Horas and the divisor of the total.
            Dim qtdPeriodoAquisitivo As Integer = New ControleFeriasBusiness().ContarPeriodoAquisitivoPrescritoSaldo(funcionarioAtual.Codigo, funcionarioAtual.DataDemissao.Value)

            ' With no periods the user gets two messages and nothing is recorded. This exit also
            ' keeps the division by Total_Periodo from running with zero.
            If qtdPeriodoAquisitivo = 0 Then

                MsgBox("Para cálculo das férias vencidas é necessário a geração do(s) periodo(s) aquisitivo(s) no controle de férias, gere e recalcule a rescisão!" _
                       , MsgBoxStyle.Information)
                MsgBox("As férias vencidas não serão calculadas!" _
                       , MsgBoxStyle.Information)
                Exit Function
            End If
            Dim dia As String
            Dim Ano_Mes_Ini, Ano_Mes_Fim As Object
            Dim Total_Periodo As Integer = qtdPeriodoAquisitivo
            Dim tb_controle_ferias As List(Of ControleFerias) =
                New ControleFeriasBusiness().VerificaPeriodoAquisitivoPrescritoSaldo(funcionarioAtual.Codigo, funcionarioAtual.DataDemissao.Value)

            For Each periodo In tb_controle_ferias
                Dim Saldo_Ferias As Integer = periodo.Saldo
                ' DateSerial with day 0 gives the last day of the start month, so Num_Dias counts
                ' the days left in that month. For example, a start of 20 March gives 31 March and
                ' 11 days, which falls below 15 and moves Ano_Mes_Ini to the following month.
                Dim Prox_Mes As DateTime = DateSerial(Year(periodo.AquisitivoInicial.Value), Month(periodo.AquisitivoInicial.Value) + 1, 0)
                ' The start month counts only when at least 15 days of it fall inside the period.
                ' Otherwise the window begins with the next month.
                Dim Num_Dias As Long = DateDiff("d", periodo.AquisitivoInicial, Prox_Mes)
                If Num_Dias >= 15 Then
                    Ano_Mes_Ini = Format(periodo.AquisitivoInicial, "yyyyMM")
                Else
                    Ano_Mes_Ini = DateSerial(Year(periodo.AquisitivoInicial.Value), Month(periodo.AquisitivoInicial.Value) + 1, 1)
                    Ano_Mes_Ini = Format(Ano_Mes_Ini, "yyyyMM")
                End If
                dia = Format(periodo.Aquisitivofinal, "dd")
                ' dia is a String, and the comparison converts it to a number, so "09" counts as
                ' 9. An end day of 15 or later keeps the end month. An earlier day moves the
                ' window back one month, so 10 June 2023 becomes "202305".
                If dia >= 15 Then
                    Ano_Mes_Fim = Format(periodo.Aquisitivofinal, "yyyyMM")
                Else
                    Ano_Mes_Fim = DateSerial(Year(periodo.Aquisitivofinal.Value), Month(periodo.Aquisitivofinal.Value) - 1, Day(periodo.Aquisitivofinal.Value))
                    Ano_Mes_Fim = Format(Ano_Mes_Fim, "yyyyMM")
                End If

                ' This local itemList hides the class field of the same name. It holds the items
                ' calculated between Ano_Mes_Ini and Ano_Mes_Fim, while Me.itemList below is the
                ' full item catalog.
                Dim itemList As List(Of Item) = New CalculoBusiness().VerificaItemFeriasVencidas(funcionarioAtual.Codigo,
                                                                                                 Ano_Mes_Ini,
                                                                                                 Ano_Mes_Fim).ToList
                If Not itemList Is Nothing Then

                    For Each itItem In itemList

                        Dim titem As Item = Me.itemList.FirstOrDefault(Function(x)
                                                                           Return x.Codigo = itItem.Codigo
                                                                       End Function)

                        ' Ferias "U" takes the last salary from the month before Ano_Mes_Fim. For
                        ' example, "202401" gives DateSerial(2024, 0, 1), which is December 2023,
                        ' so ano becomes 2023 and mes becomes 12. These are shared form fields and
                        ' keep those values after the method returns.
                        If titem.Ferias = "U" Then
                            Dim ano_mes As String
                            ano_mes = Ano_Mes_Fim
                            Dim ano_ja As String = Mid(ano_mes, 1, 4)
                            Dim mes_ja As String = Mid(ano_mes, 5, 2)
                            Dim dataJaneiro As Date = DateSerial(ano_ja, mes_ja - 1, 1)
                            Me.ano = CInt(Format(dataJaneiro, "yyyy"))
                            Me.mes = CInt(Format(dataJaneiro, "MM"))

                            Dim Calculo_UltimoMes As Integer =
                            New CalculoBusiness().VerificaCalculoFeriasVencidas(funcionarioAtual.Codigo,
                                                                                itItem.Codigo,
                                                                                Me.ano,
                                                                                Me.mes)
                            ' If that item was not calculated in that month, the method stops for
                            ' all periods and records nothing, including amounts already gathered
                            ' from earlier periods.
                            If Calculo_UltimoMes = 0 Then
                                MsgBox("O item " & itItem.Codigo & " - " & titem.DESDET & " está definido como último salário para base de cálculo rescisória, " _
                                       & "mas o mesmo não foi calculado na competência " & Me.mes & "/" & Me.ano & "!", MsgBoxStyle.Information)
                                MsgBox("As férias vencidas não serão calculadas!" _
                                       , MsgBoxStyle.Information)
                                Exit Function
                            Else
                                Dim tbCalculo As Calculo = New CalculoBusiness().VerificaUltCompet12(funcionarioAtual.Codigo,
                                                                                                     Me.ano, Me.mes, itItem.Codigo)
                                Total_Ferias += tbCalculo.Valor
                            End If
                        End If

                        ' Ferias "V" adds the value returned for the item across the window
                        ' divided by 12. A returned 3600 adds 300.
                        If titem.Ferias = "V" Then
                            Dim tbCalculo As Calculo = New CalculoBusiness().VerificaRescisaoFeriasVencidas12(funcionarioAtual.Codigo,
                                                                                                              itItem.Codigo,
                                                                                                              Ano_Mes_Ini,
                                                                                                              Ano_Mes_Fim)
                            Total_Ferias += (tbCalculo.Valor / 12)
                        End If

                        ' Ferias "M" adds the highest value the query finds for the item in the
                        ' window. An item whose Ferias letter is none of U, V or M adds nothing.
                        If titem.Ferias = "M" Then
                            Dim tbCalculo As Calculo = New CalculoBusiness().VerificaMaiorValor12(funcionarioAtual.Codigo,
                                                                                                  itItem.Codigo,
                                                                                                  Ano_Mes_Ini,
                                                                                                  Ano_Mes_Fim)
                            Total_Ferias += tbCalculo.Valor
                        End If
                        ' Lets the form process pending events between queries so it stays
                        ' responsive during long loops.
                        Application.DoEvents()
                    Next
                End If
                Application.DoEvents()
            Next

            ' Horas holds the number of periods and Total the average per period. Two periods
            ' summing 6000 give Horas 2 and Total 3000. The divisor comes from the earlier count,
            ' not from the number of rows the loop visited.
            Me.Horas = Total_Periodo
            Total = Total_Ferias / Total_Periodo
            Grava12(funcionarioAtual, itemAtual)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Function

    ''' <summary>
    ''' Pays the remaining balance days of the prescribed-balance record at the daily vacation base.
    ''' For example, 30 days on a base of 3000 gives 3000.
    ''' </summary>
    Public Function RescisaoHorasFeriasVencidas(ByVal funcionarioAtual As Funcionario,
                                                ByVal itemAtual As Item)
        Try
            Dim Fir_Venc As Decimal

            Horas = 0
            Total = 0

            Dim tbControleFerias As ControleFerias =
                New ControleFeriasBusiness().VerificaPrescritoSaldo(funcionarioAtual.Codigo, funcionarioAtual.DataDemissao.Value)

            ' A missing record is treated as zero balance, so no entry is recorded and Horas and
            ' Total stay at zero.
            If Not tbControleFerias Is Nothing Then
                Fir_Venc = tbControleFerias.Saldo
            Else
                Fir_Venc = 0
            End If

            If Fir_Venc > 0 Then
                Horas = Fir_Venc
                Total = Math.Round((CalculoRescisaoForm.BaseCalculoFeriasProp / 30) * Fir_Venc, 2)

                If Total <> 0 Then
                    Grava12(funcionarioAtual, itemAtual)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' Uses the table-36 value, adjusts it through Terco_Integral, and records a third of the
    ''' result under the first catalog item of class 37 with a code under 500 whose Rescisao is not
    ''' "Não".
    ''' </summary>
    Public Function RescisaoTercoVencidas(ByVal funcionarioAtual As Funcionario)

        Try
            Dim itemRescisao As New Item

            '   VERIFICA CALCULO TABELA 36
            Dim tbCalculo As Calculo = New CalculoBusiness().VerificaCodTab36(funcionarioAtual.Codigo)

            If Not tbCalculo Is Nothing Then
                Total = tbCalculo.Valor

                ' The New Item made above is discarded here whenever the lookup runs.
                ' FirstOrDefault returns Nothing if no catalog item matches.
                itemRescisao = itemList.FirstOrDefault(Function(x)
                                                           Return x.CodigoTabela = "37" And
                                            x.Codigo < 500 And
                                            x.Rescisao <> "Não"
                                                       End Function)

                Total = Terco_Integral(Total, funcionarioAtual)
                ' The third is not rounded. For example, 2000 becomes 666.666… in Total.
                Total = Total / 3
                Me.Horas = 1
                Grava12(funcionarioAtual, itemRescisao)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Function

    ''' <summary>
    ''' The Total parameter hides the class field of the same name, so this function only reads its
    ''' argument and returns the adjusted amount. It leaves the shared Total unchanged.
    ''' </summary>
    Public Function Terco_Integral(ByVal Total As Decimal, ByVal funcionarioAtual As Funcionario) As Decimal
        Dim Saldo_Ferias As Decimal = 0.0
        Try
            Dim tb_controle_ferias As List(Of ControleFerias) = New ControleFeriasBusiness().VerificaPeriodoAquisitivoPrescritoSaldo(funcionarioAtual.Codigo, funcionarioAtual.DataDemissao.Value)

            If Not tb_controle_ferias Is Nothing Then
                For Each periodo In tb_controle_ferias
                    Dim tb_ferias_lancamento As Integer = New FeriasLancamentoBusiness().VerificaTbControleFeriasLancamento(funcionarioAtual.Codigo, periodo.AquisitivoInicial.Value)
                    ' Only periods that already have a vacation entry count toward the balance
                    ' being deducted. Periods without an entry add nothing.
                    If tb_ferias_lancamento > 0 Then
                        Saldo_Ferias += periodo.Saldo
                    End If
                    Application.DoEvents()
                Next
            End If

            ' Clamps a negative summed balance to zero so that it can never increase the days paid
            ' below.
            If Saldo_Ferias < 0 Then
                Saldo_Ferias = 0.0
            End If

            Dim Total_Dia_Ferias As Calculo = New CalculoBusiness().VerificaQtdDiaFeriasVencidas(funcionarioAtual.Codigo)
            ' Qtd_Dia_Ferias is the value per day. With Total 3000 over 30 days it is 100, and a
            ' deducted balance of 10 leaves 20 days, so the function returns 2000.
            Dim Qtd_Dia_Ferias As Decimal = Total / Total_Dia_Ferias.Horas
            Dim Qtd_Dia_Calculo As Decimal = Total_Dia_Ferias.Horas - Saldo_Ferias
            Dim Terco_Ferias As Decimal = Qtd_Dia_Ferias * Qtd_Dia_Calculo
            Return Terco_Ferias
        Catch ex As Exception
            ' Any failure returns 0 without a message. This includes a missing days record or zero
            ' days, and the caller then records a third of zero.
            Return 0.0
        End Try
    End Function

#End Region

#Region "RESCISÃO FÉRIAS VENCIDAS E PRESCRITAS DOBRO"

    ''' <summary>
    ''' Acts only when the table-36 hours reach 60. The days beyond 30 are then paid under the first
    ''' class-76 item with a code under 500 whose Rescisao is not "Não".
    ''' </summary>
    Public Function RescisaoFeriasVencidasDobro(ByVal funcionarioAtual As Funcionario)
        Try
            Dim itemRescisao As New Item
            Dim Total_Ferias As Decimal = 0.0
            Dim Fir_Venc As Calculo = New CalculoBusiness().VerificaHorasCodTab36(funcionarioAtual.Codigo)
            If Not Fir_Venc Is Nothing Then
                Total_Ferias = Fir_Venc.Horas
                If Total_Ferias >= 60 Then
                    itemRescisao = itemList.FirstOrDefault(Function(x)
                                                               Return x.CodigoTabela = "76" And
                                                x.Codigo < 500 And
                                                x.Rescisao <> "Não"
                                                           End Function)

                    ' Example: 60 days gives Horas 30, and with a base of 3000 Total becomes 3000
                    ' / 30 * 30 = 3000, rounded to cents.
                    Me.Horas = Total_Ferias - 30
                    Total = Math.Round((CalculoRescisaoForm.BaseCalculoFeriasProp / 30) * Me.Horas, 2)
                    Grava12(funcionarioAtual, itemRescisao)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' Takes the table-76 value and records a third of it, unrounded, with Horas 1 under the first
    ''' class-77 item that meets the same code and Rescisao conditions. Nothing is recorded when the
    ''' value is missing or not positive.
    ''' </summary>
    Public Function RescisaoTercoVencidasDobro(ByVal funcionarioAtual As Funcionario)
        Try
            Dim itemRescisao As New Item
            Dim Total_Ferias As Decimal = 0.0
            Dim Fir_Venc As Calculo = New CalculoBusiness().VerificaCodTab76(funcionarioAtual.Codigo)
            If Not Fir_Venc Is Nothing Then
                Total_Ferias = Fir_Venc.Valor
                If Total_Ferias > 0 Then
                    itemRescisao = itemList.FirstOrDefault(Function(x)
                                                               Return x.CodigoTabela = "77" And
                                                x.Codigo < 500 And
                                                x.Rescisao <> "Não"
                                                           End Function)
                    Me.Horas = 1
                    Total = Total_Ferias / 3
                    Grava12(funcionarioAtual, itemRescisao)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

#End Region ' RESCISÃO FÉRIAS VENCIDAS E PRESCRITAS DOBRO

#End Region ' Rescisao Férias Vencidas - Abono 1/3 (T37) e 1/3 (T4)

#Region "AVISO PRÉVIO INDENIZADO (TABELA 4) ENCARGO DO EMPREGADOR"

    ''' <summary>
    ''' HorasAvisoPrevio and TotalAvisoPrevio are cleared first and filled only when a nonzero
    ''' amount is recorded, so other code reading them sees zeros after a zero result.
    ''' </summary>
    Public Function AvisoPrevioIndenizado_Empregador(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)

        Try
            HorasAvisoPrevio = 0
            TotalAvisoPrevio = 0
            Horas = 30
            ' Daily salary is the termination base divided by 30. A base of 3000 gives 100 per
            ' day.
            Dim Salario_Diario As Decimal = CalculoRescisaoForm.BaseCalculoFinsResc / 30

            ' The ladder gives 30 days below 2 years and adds 3 days for each later year up to 90
            ' from 21 years. For whole years it matches the formula used by the two methods at the
            ' end of this class. Example: ANO_TRAB 10 gives 57 days, which at 100 per day makes
            ' Total 5700.
            If ANO_TRAB < 1 Then
                Horas = 30
            ElseIf ANO_TRAB >= 1 And ANO_TRAB < 2 Then
                Horas = 30
            ElseIf ANO_TRAB >= 2 And ANO_TRAB < 3 Then
                Horas = 33
            ElseIf ANO_TRAB >= 3 And ANO_TRAB < 4 Then
                Horas = 36
            ElseIf ANO_TRAB >= 4 And ANO_TRAB < 5 Then
                Horas = 39
            ElseIf ANO_TRAB >= 5 And ANO_TRAB < 6 Then
                Horas = 42
            ElseIf ANO_TRAB >= 6 And ANO_TRAB < 7 Then
                Horas = 45
            ElseIf ANO_TRAB >= 7 And ANO_TRAB < 8 Then
                Horas = 48
            ElseIf ANO_TRAB >= 8 And ANO_TRAB < 9 Then
                Horas = 51
            ElseIf ANO_TRAB >= 9 And ANO_TRAB < 10 Then
                Horas = 54
            ElseIf ANO_TRAB >= 10 And ANO_TRAB < 11 Then
                Horas = 57
            ElseIf ANO_TRAB >= 11 And ANO_TRAB < 12 Then
                Horas = 60
            ElseIf ANO_TRAB >= 12 And ANO_TRAB < 13 Then
                Horas = 63
            ElseIf ANO_TRAB >= 13 And ANO_TRAB < 14 Then
                Horas = 66
            ElseIf ANO_TRAB >= 14 And ANO_TRAB < 15 Then
                Horas = 69
            ElseIf ANO_TRAB >= 15 And ANO_TRAB < 16 Then
                Horas = 72
            ElseIf ANO_TRAB >= 16 And ANO_TRAB < 17 Then
                Horas = 75
            ElseIf ANO_TRAB >= 17 And ANO_TRAB < 18 Then
                Horas = 78
            ElseIf ANO_TRAB >= 18 And ANO_TRAB < 19 Then
                Horas = 81
            ElseIf ANO_TRAB >= 19 And ANO_TRAB < 20 Then
                Horas = 84
            ElseIf ANO_TRAB >= 20 And ANO_TRAB < 21 Then
                Horas = 87
            ElseIf ANO_TRAB >= 21 Then
                Horas = 90
            End If

            Total = Horas * Salario_Diario
            If Total <> 0 Then
                HorasAvisoPrevio = Horas
                TotalAvisoPrevio = Total
                Grava12(funcionarioAtual, itemAtual)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Function

#End Region

#Region "AVISO PRÉVIO INDENIZADO (TABELA 5 / 6) ENCARGO DO TRABALHADOR"

    ''' <summary>
    ''' Charges the employee one full month: Horas 30 and Total set to the whole termination base.
    ''' There is no error handling here, so exceptions reach the caller.
    ''' </summary>
    Public Sub avisoprevioindenizado_trabalhador(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Horas = 30
        Total = CalculoRescisaoForm.BaseCalculoFinsResc
        If Total <> 0 Then
            Grava12(funcionarioAtual, itemAtual)
        End If
    End Sub

#End Region

#Region " RESCISÃO 13 IDENTIZADO - ENCARGO DO EMPREGADOR"
    Public Function DecimoTerceiroIndenizadoEmpregador(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Try
            Dim Horas_Trab As Integer = Me.ANO_TRAB
            ' Notice days are 30 plus 3 per year from 2 on, capped at 90, so ANO_TRAB 4 gives 39.
            ' This overwrites HorasAvisoPrevio.
            Me.HorasAvisoPrevio = Math.Min(90, 30 + (Math.Max(Horas_Trab - 1, 0) * 3))
            ' The notice end date is the dismissal date plus the notice days computed above.
            Dim Dt_Final As DateTime = DateAdd("D", CDbl(HorasAvisoPrevio), funcionarioAtual.DataDemissao)
            ' DateDiff with "M" counts calendar-month boundaries crossed, not full months. For
            ' example, 20 January plus 39 days lands on 28 February and gives 1, while 31 January
            ' plus 30 days lands on 2 March and gives 2.
            Dim Meses_Trabalhados As Long = DateDiff("M", funcionarioAtual.DataDemissao, Dt_Final)
            ' The 13th-salary base is paid in twelfths per counted month and is not rounded.
            ' Grava12 is called even when the result is zero.
            Me.Total = CalculoRescisaoForm.BaseCalculo13 / 12 * Meses_Trabalhados
            Me.Horas = Meses_Trabalhados
            Grava12(funcionarioAtual, itemAtual)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

#End Region

#Region " FÉRIAS PROPORCIONAIS S/ AVISO PRÉVIO INDENIZADO - ENCARGO DO EMPREGADOR "
    Public Function FeriasAvisoPrevioIndenizado(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Try
            Dim Horas_Trab As Integer = Me.ANO_TRAB
            ' Same notice-day formula and month count as the 13th-salary method above, so ANO_TRAB
            ' 4 gives 39 days and HorasAvisoPrevio is overwritten again.
            Me.HorasAvisoPrevio = Math.Min(90, 30 + (Math.Max(Horas_Trab - 1, 0) * 3))
            Dim Dt_Final As Date = DateAdd("D", CDbl(HorasAvisoPrevio), funcionarioAtual.DataDemissao)
            Dim Meses_Trabalhados As Long = DateDiff("M", funcionarioAtual.DataDemissao, Dt_Final)
            ' The proportional vacation base is paid in twelfths per counted month and rounded to
            ' cents. For example, a base of 3000 over 2 months gives 500.
            Me.Total = Math.Round((CalculoRescisaoForm.BaseCalculoFeriasProp / 12) * Meses_Trabalhados, 2)
            Me.Horas = Meses_Trabalhados
            Grava12(funcionarioAtual, itemAtual)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

#End Region

End Class

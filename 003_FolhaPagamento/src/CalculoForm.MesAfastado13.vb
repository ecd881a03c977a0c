' Counts how many months of the payroll year an employee spent on leave for the 13º calculation,
' and publishes the total and an S/N flag through WMESAFAST and WAFAST. The leave records in
' afastamentoList are filtered to the employee and each one is clipped to the year. Initial days
' covered by INSS or RPPS sickness rules are then trimmed, and the return can be capped at the
' current payroll month. Each remaining period becomes whole months by a 15-day rule. The code
' reads empresa, pode and VariaveisGlobais.DtDemissaoGlobal, and sets movimentacaoativaGlobal when
' a leave is flagged as Movimentacao.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Linq.Expressions
Imports Business.Data
Imports System.Math
Imports Stimulsoft.Report.Engine.StiParser
Imports DevExpress.XtraPrinting
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WAFASTADO and WMESAFASTADO are passed by value and reset on entry, so the caller's values
    ''' are ignored and results leave only through WMESAFAST and WAFAST.
    ''' </summary>
    Public Sub CALCULA_MES_AFASTADO_13(WAFASTADO As String, WMESAFASTADO As Integer, funcionarioAtual As Business.Funcionario, Optional ByVal itemAtual As Business.Item = Nothing)
        Dim temDiasTrabalhados As Boolean

        Dim dataFinal As DateTime

        ' A null DiasTrabalhados setting counts as False.
        temDiasTrabalhados = If(empresa.DiasTrabalhados, False)
        ' For one specific year the count ends at a fixed cutoff instead of year end. Date strings
        ' are built day/month/year and converted implicitly, so they depend on the current culture
        ' reading that order.
        If Business.Shared.Ano = 2019 Then
            'FIM 13º
            dataFinal = "12/11/2019"
        Else
            dataFinal = "31/12/" & Business.Shared.Ano
        End If
        WAFASTADO = "N"
        WMESAFASTADO = 0
        '13 AFASTAMENTO
        Dim afastamentosAjustados As New List(Of Business.Afastamento)

        ' When the company works by days worked, Tipo 2 leaves with motive 40, 10, 20 or 30 are
        ' dropped; otherwise every leave of the employee is kept.
        Dim afastamentosLista As List(Of Business.Afastamento) = afastamentoList.Where(Function(p)
                                                                                            If temDiasTrabalhados Then
                                                                                                'Se trabalha com dias trabalhados, afastamentos de 13º não contam!
                                                                                                Return p.Funcionario = funcionarioAtual.Codigo And p.Tipo <> 2 AndAlso p.CodigoMotivo <> "40" AndAlso p.CodigoMotivo <> "10" AndAlso p.CodigoMotivo <> "20" AndAlso p.CodigoMotivo <> "30"
                                                                                            Else
                                                                                                Return p.Funcionario = funcionarioAtual.Codigo
                                                                                            End If
                                                                                        End Function).ToList()

        ' Same filter limited to Movimentacao leaves; it only feeds movimentacaoativaGlobal, which
        ' is set here but never cleared.
        Dim movimentacaoList As List(Of Business.Afastamento) = afastamentoList.Where(Function(p)
                                                                                          If temDiasTrabalhados Then
                                                                                              'Se trabalha com dias trabalhados, afastamentos de 13º não contam!
                                                                                              Return p.Funcionario = funcionarioAtual.Codigo And p.Movimentacao = True And p.Tipo <> 2 AndAlso p.CodigoMotivo <> "40" AndAlso p.CodigoMotivo <> "10" AndAlso p.CodigoMotivo <> "20" AndAlso p.CodigoMotivo <> "30"
                                                                                          Else
                                                                                              Return p.Funcionario = funcionarioAtual.Codigo And p.Movimentacao = True
                                                                                          End If
                                                                                      End Function).ToList()

        If movimentacaoList.Count > 0 Then
            movimentacaoativaGlobal = True
        End If

        ' movimentacaoList is a subset of afastamentosLista, so afastamentosAjustados is
        ' afastamentosLista when it has entries and otherwise stays empty.
        If afastamentosLista.Count > 0 Then
            afastamentosAjustados = afastamentosLista
        Else
            If movimentacaoList.Count > 0 Then
                afastamentosAjustados = afastamentosLista
            End If
        End If
        'Fim tratamento afastamento 13º


        Dim mesAfast As Integer = 0
        ' Holds the return date of the first leave processed; a later leave starting exactly on it
        ' skips the 16-day trim below.
        Dim ultimoDiaMesAfastadoTotal As DateTime? = Nothing

        For Each afastamento In afastamentosAjustados
            ' Only leaves overlapping the payroll year count, and each is clipped to that year's
            ' first and last day.
            If Year(afastamento.Inicio) <= Business.Shared.Ano And Year(afastamento.Retorno) >= Business.Shared.Ano Then
                Dim flagUpdate As Boolean = False
                Dim dataInicio As DateTime
                Dim dataRetorno As DateTime

                If Year(afastamento.Inicio) < Business.Shared.Ano Then
                    dataInicio = "01/01/" & Business.Shared.Ano
                Else
                    dataInicio = afastamento.Inicio
                End If
                If Year(afastamento.Retorno) > Business.Shared.Ano Then
                    dataRetorno = "31/12/" & Business.Shared.Ano
                Else
                    dataRetorno = afastamento.Retorno
                End If

                ' RPPS leaves of these motives in that special year are cut to the day after
                ' dataFinal.
                If afastamento.Tipo = 2 And (afastamento.CodigoMotivo = "40" Or afastamento.CodigoMotivo = "10" Or afastamento.CodigoMotivo = "20" Or afastamento.CodigoMotivo = "30") And funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS And Business.Shared.Ano = 2019 Then
                    If dataRetorno > dataFinal Then
                        dataRetorno = "13/11/2019"
                    End If
                End If
                ' A Retorno that is not a date is counted as open until year end.
                If Not IsDate(afastamento.Retorno) Then
                    dataRetorno = "31/12/" & Business.Shared.Ano
                End If

                If IsNothing(ultimoDiaMesAfastadoTotal) Then
                    ultimoDiaMesAfastadoTotal = dataRetorno
                Else
                    flagUpdate = True
                End If

                ' Comparing with "00:00:00" detects an unset dismissal date; otherwise the period
                ' stops at dismissal.
                If funcionarioAtual.DataDemissao <> "00:00:00" AndAlso funcionarioAtual.DataDemissao < dataRetorno Then
                    dataRetorno = funcionarioAtual.DataDemissao
                End If

                ' And binds tighter than Or, so this reads (INSS, or RPPS at Empresa 100 or 110)
                ' and motive not 70.
                If (funcionarioAtual.TipoPrevidencia = TipoPrevidencia.INSS Or funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS And Business.Shared.Empresa = 100 Or funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS And Business.Shared.Empresa = 110) And afastamento.CodigoMotivo <> 70 Then
                    If afastamento.Inicio <> ultimoDiaMesAfastadoTotal And empresa.AuxilioDoenca <> "Não" Then
                        ' Removes the first 16 days. A shorter leave collapses to its return date
                        ' and later yields zero months. A leave carried in from the previous year,
                        ' or with motive 50, keeps its start.
                        If dataInicio.AddDays(16) > dataRetorno Then 'Se os dias somados forem maior que o ultimo dia do mês (Ex: 02/11 + 16 dias para mudar o mês)
                            dataInicio = dataRetorno
                        Else
                            If Year(afastamento.Inicio) = Business.Shared.Ano And afastamento.CodigoMotivo <> "50" Then
                                dataInicio = dataInicio.AddDays(16)
                            End If
                        End If
                    End If
                    ' From the second leave on, the reference date moves to this leave's return.
                    If flagUpdate Then
                        ultimoDiaMesAfastadoTotal = dataRetorno
                    End If
                Else
                    ' Other RPPS cases remove DiasAuxDoencaRPPS + 1 days instead, e.g. 15 gives a
                    ' 16-day shift.
                    If funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS And afastamento.CodigoMotivo <> 70 Then
                        If Not (afastamento.Inicio = dataRetorno) Then
                            If dataInicio.AddDays(empresa.DiasAuxDoencaRPPS + 1) > dataRetorno Then 'Se os dias somados forem maior que o ultimo dia do mês (Ex: 02/11 + 16 dias para mudar o mês)
                                dataInicio = dataRetorno
                            Else
                                dataInicio = dataInicio.AddDays(empresa.DiasAuxDoencaRPPS + 1)
                            End If
                        End If
                    End If
                End If
                If itemAtual IsNot Nothing Then
                    If itemAtual.Codigo <> 0 Then
                        If itemAtual.Horas_Mes13 And pode = "S" Then
                            If Month(dataRetorno) > Business.Shared.Mes Then
                                ' Day 0 of month Mes + 1 is the last day of month Mes, e.g. Mes 6
                                ' caps the return at 30/06.
                                dataRetorno = DateSerial(Year(dataRetorno), Business.Shared.Mes + 1, 0)
                            End If
                        End If
                    End If
                End If

                If itemAtual IsNot Nothing Then
                    If itemAtual.UnificaAuxilioDoenca = True And afastamento.CodigoMotivo = 40 Then
                        ' Adds 15 days on top of any trim already applied.
                        dataInicio = dataInicio.AddDays(15)
                    End If
                End If

                Dim meses As Integer
                Dim dias As Integer

                ' Counts calendar months touched, inclusive, by month number only.
                meses = Month(dataRetorno) - Month(dataInicio) + 1
                dias = 0


                ' TIRAR 1 DIA POR MES 
                If meses > 1 Then
                    ' A partial edge month is dropped when 15 or more of its days, on a 30-day
                    ' basis, lie outside the leave. For example, 20/03 to 10/06 gives 4 months;
                    ' dropping March (19 days before) and June (21 after) leaves 2.
                    dias = Day(dataInicio) - 1
                    If dias < 15 Then 'falta 15 dias para o mes subsequente
                    Else
                        meses = meses - 1
                    End If

                    ' If the global dismissal falls in the return month, the days after the return
                    ' run only to dismissal.
                    If VariaveisGlobais.DtDemissaoGlobal <> "00:00:00" And Year(VariaveisGlobais.DtDemissaoGlobal) = Year(dataRetorno) And Month(VariaveisGlobais.DtDemissaoGlobal) = Month(dataRetorno) Then
                        dias = Day(VariaveisGlobais.DtDemissaoGlobal) - Day(dataRetorno) + 1
                    Else
                        dias = 30 - Day(dataRetorno) + 1
                    End If
                    If dias < 15 Then 'falta 15 dias para o mes subsequente
                    Else
                        meses = meses - 1
                    End If

                Else
                    ' Within one month the month counts only when dias is 14 or less. For example,
                    ' 05 to 25 gives 9 and counts, while 10 to 20 gives 19 and does not.
                    dias = 30 - (Day(dataRetorno) - Day(dataInicio)) - 1
                    If dias > 14 Then
                        meses = meses - 1
                    End If
                End If


                ' A start pushed past the return month gives a negative count, floored to zero.
                If meses < 0 Then
                    meses = 0
                End If

                ' Months from every leave are summed, and any positive total marks the employee as
                ' afastado.
                WMESAFASTADO = WMESAFASTADO + meses
                If WMESAFASTADO > 0 Then WAFASTADO = "S"
            End If
        Next
        ' Publishes the totals for callers that read WMESAFAST and WAFAST.
        WMESAFAST = WMESAFASTADO
        WAFAST = WAFASTADO
    End Sub

End Class

' Computes seniority bonuses for one employee and one payroll item: a yearly bonus (anuênio) and a
' five-year bonus (quinquênio). The routines read and write form-level state shared with the rest
' of the calculation, such as Base, Total, Horas, QTD and ANO_TRAB. A recording routine usually
' fills Base through BASE_DE_CALCULO, derives a count of years or blocks, sets Total and Horas,
' and then calls Grava12 to store the item. Codes in [Shared].Empresa select special variants.
' Quinquenio dispatches to QuinquenioGeral or QuinquenioSobrepoe only after a tenure routine has
' run.
Imports Business

Partial Public Class CalculoForm
    Inherits Form


    ''' <summary>
    ''' Computes the yearly bonus. Base and Total are zeroed first so that an early return leaves no
    ''' value from a previous item behind.
    ''' </summary>
    Sub AnuenioGeral(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Base = 0
        Total = 0
        ' With OP13 = "1", the bonus is a fixed amount paid in the employee's birthday month. This
        ' branch sets Total but does not call Grava12.
        If itemAtual.OP13 = "1" Then
            If Month(funcionarioAtual.DataNascimento) = [Shared].Mes Then
                If itemAtual.ValorReferencia > 0 Then
                    Total = itemAtual.ValorReferencia
                End If
            End If
        Else
            BASE_DE_CALCULO(funcionarioAtual, itemAtual)
            ' Adds up the Dias of all absences listed for the employee.
            Dim TotalFaltas As Integer? = Aggregate f As Faltas In New FaltasBusiness().List(funcionarioAtual.Codigo) Into Sum(f.Dias)
            ' A nonzero AnuenioFaltas is an absence limit. Reaching it returns before Grava12, so
            ' no bonus is recorded.
            If empresa.AnuenioFaltas <> False And TotalFaltas >= empresa.AnuenioFaltas Then
                Return
            End If

            If itemAtual.Operador <> "" Then
                ' Operador 1 counts whole VariavelFormula-year periods in ANO_TRAB. For example,
                ' ANO_TRAB 7 with VariavelFormula 3 runs 7→4→1, giving QTD 2.
                If CDbl(itemAtual.Operador) = 1 Then
                    Dim ANOS As Integer
                    ANOS = ANO_TRAB
                    QTD = 0
                    While (ANOS) >= CDbl(itemAtual.VariavelFormula)
                        ANOS = ANOS - CDbl(itemAtual.VariavelFormula)
                        QTD = QTD + 1
                    End While
                Else
                    QTD = ANO_TRAB
                End If
            Else
                QTD = ANO_TRAB
            End If


            ' ADIC_COMPOSTO and ADIC_SIMPLES work from FXPORC, so it temporarily holds the
            ' company's anuênio rate. The saved value is restored right after the call.
            Dim FXPORCTMPE As Decimal = FXPORC
            FXPORC = empresa.Anuenio

            ' The cap sets QTD to the smaller of ANO_TRAB and FimTempoServico. It is computed from
            ' ANO_TRAB, so it replaces any period count made above. Company 147 exempts employee
            ' code 2.
            If [Shared].Empresa = 147 Then
                If IsNothing(empresa.FimTempoServico) = False And funcionarioAtual.Codigo <> 2 Then _
                   QTD = IIf(ANO_TRAB > empresa.FimTempoServico, empresa.FimTempoServico, ANO_TRAB)

            Else
                If IsNothing(empresa.FimTempoServico) = False Then _
                QTD = IIf(ANO_TRAB > empresa.FimTempoServico, empresa.FimTempoServico, ANO_TRAB)

            End If

            ' Only "S" (compound) or "N" (simple) runs an addition routine. With any other value,
            ' VALOR_ADICIONAL is read without either routine having run here.
            If empresa.AdicionalSobrepoe = "S" Then
                ADIC_COMPOSTO(CDec(QTD))
            ElseIf empresa.AdicionalSobrepoe = "N" Then
                ADIC_SIMPLES(CDec(QTD))
            End If
            FXPORC = FXPORCTMPE
            Horas = CDec(QTD)
            Total = VALOR_ADICIONAL
            ' These companies use a linear rate instead. Base 2000, ANO_TRAB 5 and Anuenio 1 give
            ' 2000 × 5 × 1 / 100 = 100, and Horas becomes the year count.
            If [Shared].Empresa = "60" Or [Shared].Empresa = 39 Then
                Total = Base * (ANO_TRAB * empresa.Anuenio) / 100
                Horas = ANO_TRAB
            End If

            ' A full 30-day pro-maternity month assigns the entire bonus to TotalAfastProMat.
            If DiasProMaternidade = 30 Then
                TotalAfastProMat = Total
            End If
            Grava12(funcionarioAtual, itemAtual)
        End If
    End Sub

    ''' <summary>
    ''' Counts qualifying years across earlier employment periods and the current one in contador.
    ''' It then either hands the count to ANO_TRAB or records a 1%-per-year bonus.
    ''' </summary>
    Public Sub Anuenio_ZaldeMex(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Dim TmpeadmF As Date
        Dim TmpeF As Date
        Dim contador As Long = 0
        Dim contadorDias As Integer = 0
        Dim contadorDiasPosteriores As Integer = 0
        Dim Matricula As Integer
        Dim ano As Integer = 0


        Dim tempos As List(Of TempoAnterior) = New TempoAnteriorBusiness().List(funcionarioAtual.Codigo)

        For Each tempoAnt As TempoAnterior In tempos
            TmpeadmF = tempoAnt.Inicio
            TmpeF = tempoAnt.Fim
            Matricula = tempoAnt.Matricula
            ' Years starting before the DateSerial cutoff qualify by absence rule. Each yearly
            ' window runs from a start date to one year minus a day later. The window qualifies
            ' when its clipped absence days total fewer than 12.
            While TmpeadmF < DateSerial(2009, 6, 1) And TmpeadmF < TmpeF

                Dim TmpeadmFP As Date = DateAdd("yyyy", 1, TmpeadmF)
                TmpeadmFP = DateAdd("d", -1, TmpeadmFP)
                Dim contadorFaltas As Integer = 0
                Dim faltasAnoAnterior = New FaltasBusiness().ListFaltasTempoAnterior(funcionarioAtual.Codigo, TmpeadmF, TmpeadmFP)
                For Each falta In faltasAnoAnterior
                    Dim dtInicio = falta.inicio
                    Dim dtFinal = falta.retorno
                    ' Absences are clipped to the window so that days outside it are not counted.
                    If dtInicio < TmpeadmF Then
                        dtInicio = TmpeadmF
                    End If
                    If dtFinal > TmpeadmFP Then
                        dtFinal = TmpeadmFP
                    End If
                    contadorFaltas += DateDiff("d", dtInicio, dtFinal)
                Next

                If contadorFaltas < 12 Then
                    contador += 1
                End If

                TmpeadmF = DateAdd("yyyy", 1, TmpeadmF)

            End While
            ' After the cutoff, years qualify by days worked. Gaps between absences are summed,
            ' and every 365 accumulated days yields one year. The remainder carries into later
            ' windows and later periods, because contadorDiasPosteriores is never reset.
            While DateAdd("yyyy", 1, TmpeadmF) < TmpeF
                Dim TmpeadmI As Date = TmpeadmF

                Dim TmpeadmFP As Date = DateAdd("yyyy", 1, TmpeadmF)
                TmpeadmFP = DateAdd("d", -1, TmpeadmFP)

                For Each falta In New FaltasBusiness().ListFaltasTempoAnterior(funcionarioAtual.Codigo, TmpeadmF, TmpeadmFP)
                    ' Adds the days from the last return, or the window start, up to this
                    ' absence's start. The return date becomes the new starting point.
                    contadorDiasPosteriores += DateDiff("d", TmpeadmI, falta.inicio)
                    TmpeadmI = falta.retorno
                Next
                contadorDiasPosteriores += DateDiff("d", TmpeadmI, TmpeadmFP) + 1
                If contadorDiasPosteriores >= 365 Then
                    contador += 1
                    contadorDiasPosteriores -= 365
                End If

                TmpeadmF = DateAdd("yyyy", 1, TmpeadmF)
            End While

            ' Adds the partial tail from the last full-year start to the period end. It can
            ' complete a year with the carried remainder.
            contadorDiasPosteriores += DateDiff("d", TmpeadmF, TmpeF)
            If contadorDiasPosteriores >= 365 Then
                contador += 1
                contadorDiasPosteriores -= 365
            End If
        Next
        tempos = Nothing


        ano = ano + 1
        If ano = 1 Then
            TmpeadmF = funcionarioAtual.DataAdmissao
            ' Here TmpeF only bounds the pre-cutoff loop. The post-cutoff loops stop at dtFech
            ' instead.
            TmpeF = DateSerial([Shared].Ano + 1, 12, 1)
            Matricula = funcionarioAtual.Codigo
            While TmpeadmF < DateSerial(2009, 6, 1) And TmpeadmF < TmpeF

                Dim TmpeadmFP As Date = DateAdd("yyyy", 1, TmpeadmF)
                TmpeadmFP = DateAdd("d", -1, TmpeadmFP)
                Dim contadorFaltas As Integer = 0
                Dim faltasAnoAnterior = New FaltasBusiness().ListFaltasTempoAnterior(funcionarioAtual.Codigo, TmpeadmF, TmpeadmFP)
                For Each falta In faltasAnoAnterior
                    Dim dtInicio = falta.inicio
                    Dim dtFinal = falta.retorno
                    If dtInicio < TmpeadmF Then
                        dtInicio = TmpeadmF
                    End If
                    If dtFinal > TmpeadmFP Then
                        dtFinal = TmpeadmFP
                    End If
                    contadorFaltas += DateDiff("d", dtInicio, dtFinal)
                Next

                If contadorFaltas < 12 Then
                    contador += 1
                End If

                TmpeadmF = DateAdd("yyyy", 1, TmpeadmF)
            End While
            ' dtFech is the last day of the payroll month. For Mes 2 of a non-leap year, 1
            ' February plus one month minus one day gives 28 February.
            Dim dtFech As Date = DateAdd("d", -1, DateAdd("m", 1, DateSerial([Shared].Ano, [Shared].Mes, 1)))
            While DateAdd("yyyy", 1, TmpeadmF) < dtFech
                Dim TmpeadmI As Date = TmpeadmF

                Dim TmpeadmFP As Date = DateAdd("yyyy", 1, TmpeadmF)
                TmpeadmFP = DateAdd("d", -1, TmpeadmFP)

                For Each falta In New FaltasBusiness().ListFaltasTempoAnterior(funcionarioAtual.Codigo, TmpeadmF, TmpeadmFP)
                    contadorDiasPosteriores += DateDiff("d", TmpeadmI, falta.inicio)
                    TmpeadmI = falta.retorno
                Next
                contadorDiasPosteriores += DateDiff("d", TmpeadmI, TmpeadmFP) + 1
                If contadorDiasPosteriores >= 365 Then
                    contador += 1
                    contadorDiasPosteriores -= 365
                End If

                TmpeadmF = DateAdd("yyyy", 1, TmpeadmF)
            End While

            contadorDiasPosteriores += DateDiff("d", TmpeadmF, dtFech)
            If contadorDiasPosteriores >= 365 Then
                contador += 1
                contadorDiasPosteriores -= 365
            End If
        End If

        Dim AdicionalSobrepoe As String = empresa.AdicionalSobrepoe

        Horas = CDec(contador)
        ' For table "02", the count only feeds ANO_TRAB and nothing is recorded here.
        If itemAtual.CodigoTabela = "02" Then
            ANO_TRAB = contador
        Else '=== SEM ISSO VAI DOBRAR O VALOR (QUANDO TEM 02 E </> 16 ANOS!!!)
            BASE_DE_CALCULO(funcionarioAtual, itemAtual)
            Total = Base

            ' Compound mode adds 1% per year on the running total: Base 1000 and 3 years give
            ' 1010, 1020.10, 1030.30. Simple mode gives 1030. Subtracting Base leaves only the
            ' addition, 30.30 or 30.
            If AdicionalSobrepoe = "S" Then
                For k As Long = 1 To contador
                    Total = Total + (Total * 1 / 100)

                Next
            Else
                Total = Total + (Total * contador / 100)
            End If
            Total = Total - Base
            Grava12(funcionarioAtual, itemAtual)
        End If
    End Sub


    ''' <summary>
    ''' Computes the five-year bonus. With QuinquenioPosterior = 1, it moves the admission date one
    ''' month later on the passed employee object so that tenure is measured from the shifted date.
    ''' The original date is restored at the end.
    ''' </summary>
    Public Sub Quinquenio(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Dim dtT As Date

        If QuinquenioPosterior = 1 Then
            dtT = funcionarioAtual.DataAdmissao
            funcionarioAtual.DataAdmissao = DateAdd("M", 1, funcionarioAtual.DataAdmissao)
        End If


        If [Shared].Empresa = 96 And itemAtual.CodigoTabela = "26" Then
            OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0D)
        Else
            ' The tenure routine chosen here runs before ANO_TRAB is read below.
            If [Shared].Empresa = 95 Then
                TempoServicoQuinquenioValbetix(funcionarioAtual)
                TempoAnterior(funcionarioAtual.Codigo, itemAtual.CodigoTabela)
            Else
                TEMPO_SERVICO(funcionarioAtual, itemAtual, Nothing, "")
            End If
            If [Shared].Empresa = 113 Then
                Quinquenio_ZaldeMex(funcionarioAtual, itemAtual)
            Else
                If ANO_TRAB >= 5 And [Shared].Empresa <> 36 Then
                    BASE_DE_CALCULO(funcionarioAtual, itemAtual)
                    QTD = 0
                    ' The UCase comparison makes the "S" flag case-insensitive for company 101.
                    If [Shared].Empresa = 101 And UCase(empresa.AdicionalSobrepoe) = "S" Then
                        QuinquenioSobrepoe()
                    Else
                        QuinquenioGeral()
                    End If


                    '============================================================================DIAS PROPORCIONAL============================================================================
                    If DiasProMaternidade <> 0 Or DiasMaternidade <> 0 Then
                        ' When the month's days do not add up to 30, the bonus is split per day
                        ' over their actual sum. For example, Total 300, TRABALHOU 15 and 10
                        ' pro-maternity days give 300 / 25 × 10 = 120, leaving 180. Only the
                        ' pro-maternity share is taken out of Total, and only when some days were
                        ' worked. TotalAfastM is computed but not subtracted.
                        If (TRABALHOU + DiasMaternidade + DiasProMaternidade) <> 30 Then
                            TotalAfastProMat = Total / (TRABALHOU + DiasMaternidade + DiasProMaternidade) * DiasProMaternidade
                            TotalAfastM = Total / (TRABALHOU + DiasMaternidade + DiasProMaternidade) * DiasMaternidade

                            If TRABALHOU <> 0 Then
                                Total = Total - TotalAfastProMat
                            End If
                        Else
                            ' When the days sum to 30, each day is worth one thirtieth of the
                            ' bonus.
                            TotalAfastProMat = (Total / 30) * (DiasProMaternidade)
                            TotalAfastM = (Total / 30) * (DiasMaternidade)
                            If TRABALHOU <> 0 Then
                                Total = Total - TotalAfastProMat
                            End If
                        End If
                    End If
                    Grava12(funcionarioAtual, itemAtual)

                End If
                ' Company 36 is excluded from the block above and handled here instead. Grava12
                ' runs even when the bonus stays zero.
                If [Shared].Empresa = 36 Then '=== para esta empresa pois lá o percentual está por tempo de servico
                    BASE_DE_CALCULO(funcionarioAtual, itemAtual)
                    TEMPO_SERVICO(funcionarioAtual, itemAtual, Nothing, "")
                    Total = Base
                    If FXANOS > 0 Then
                        If ANO_TRAB >= FXANOS Then
                            Total = Base
                            ' This loop runs exactly once because start and end are both FXANOS.
                            ' Base 2000 and FXPORC 5 give 2100, and subtracting Base leaves 100.
                            For k As Decimal = FXANOS To FXANOS Step -FXANOS
                                Total = Total + (Total * FXPORC / 100)
                            Next
                        End If
                    End If
                    Total = Total - Base
                    Grava12(funcionarioAtual, itemAtual)
                End If
                ' Tenure is computed again after the bonus on every non-113 path.
                TEMPO_SERVICO(funcionarioAtual, itemAtual, Nothing, "")
            End If
        End If
        If QuinquenioPosterior = 1 Then
            funcionarioAtual.DataAdmissao = dtT
        End If
    End Sub
    ''' <summary>
    ''' Horas holds the number of completed five-year blocks as text: 5–9 years gives "1", up to
    ''' 70–74 giving "14". Outside 5–74 years, Horas keeps its previous value.
    ''' </summary>
    Public Sub QuinquenioGeral()

        If ANO_TRAB >= 5 And ANO_TRAB < 10 Then
            Horas = "1"
        ElseIf ANO_TRAB >= 10 And ANO_TRAB < 15 Then
            Horas = "2"
        ElseIf ANO_TRAB >= 15 And ANO_TRAB < 20 Then
            Horas = "3"
        ElseIf ANO_TRAB >= 20 And ANO_TRAB < 25 Then
            Horas = "4"
        ElseIf ANO_TRAB >= 25 And ANO_TRAB < 30 Then
            Horas = "5"
        ElseIf ANO_TRAB >= 30 And ANO_TRAB < 35 Then
            Horas = "6"
        ElseIf ANO_TRAB >= 35 And ANO_TRAB < 40 Then
            Horas = "7"
        ElseIf ANO_TRAB >= 40 And ANO_TRAB < 45 Then
            Horas = "8"
        ElseIf ANO_TRAB >= 45 And ANO_TRAB < 50 Then
            Horas = "9"
        ElseIf ANO_TRAB >= 50 And ANO_TRAB < 55 Then
            Horas = "10"
        ElseIf ANO_TRAB >= 55 And ANO_TRAB < 60 Then
            Horas = "11"
        ElseIf ANO_TRAB >= 60 And ANO_TRAB < 65 Then
            Horas = "12"
        ElseIf ANO_TRAB >= 65 And ANO_TRAB < 70 Then
            Horas = "13"
        ElseIf ANO_TRAB >= 70 And ANO_TRAB < 75 Then
            Horas = "14"
        End If

        ' Each block earns QuinquenioPercentual. For example, 12 years gives 2 blocks; with a rate
        ' of 5, that is 10%, and a base of 3000 gives 300.
        Dim FatorPorcentualAcumuloPorAno As Decimal = CInt(Horas) * firma.QuinquenioPercentual

        Total = (Base * FatorPorcentualAcumuloPorAno) / 100

        '==============================================================quinquenio maximo 40======================================================================
        If ANO_TRAB >= 40 And [Shared].Empresa <> 147 Then
            Horas = "8"
            Total = Base * 40 / 100
        End If
    End Sub

    ''' <summary>
    ''' Uses fixed percentages per five-year bracket, independent of QuinquenioPercentual. They rise
    ''' by more than 5 points per bracket, and 40 years or more has no upper bound. The brackets do
    ''' not overlap, so at most one applies. Below 5 years, Total and Horas are left unchanged.
    ''' </summary>
    Public Sub QuinquenioSobrepoe()

        If ANO_TRAB >= 5 And ANO_TRAB < 10 Then
            Horas = "1"
            Total = Base * 5 / 100
        End If
        If ANO_TRAB >= 10 And ANO_TRAB < 15 Then
            Horas = "2"
            Total = Base * 10.25 / 100
        End If
        If ANO_TRAB >= 15 And ANO_TRAB < 20 Then
            Horas = "3"
            Total = Base * 15.77 / 100
        End If
        If ANO_TRAB >= 20 And ANO_TRAB < 25 Then
            Horas = "4"
            Total = Base * 21.56 / 100
        End If
        If ANO_TRAB >= 25 And ANO_TRAB < 30 Then
            Horas = "5"
            Total = Base * 27.64 / 100
        End If
        If ANO_TRAB >= 30 And ANO_TRAB < 35 Then
            Horas = "6"
            Total = Base * 34.02 / 100
        End If
        If ANO_TRAB >= 35 And ANO_TRAB < 40 Then
            Horas = "7"
            Total = Base * 40.72 / 100
        End If
        If ANO_TRAB >= 40 Then
            Horas = "8"
            Total = Base * 47.76 / 100
        End If
    End Sub
End Class

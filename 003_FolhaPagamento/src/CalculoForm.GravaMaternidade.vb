' Computes the maternity and pro-maternity salary amounts for one payroll item of one employee,
' splitting a running Total by day counts held in form-level fields, and saves each amount as a
' record. GravaMaternidade and GravaProMaternidade hand off to their Calcular variant when gbtela
' is "calcular". Otherwise they work the value out inline, then call Insert or Update on
' SalarioMaternidadeBusiness or SalarioProMaternidadeBusiness, depending on whether Get finds a
' record. Each call takes its share out of Total, so later items see only what is left. The two
' methods also share TotalAfastProMat: GravaMaternidade can store the pro-maternity share there,
' and GravaProMaternidade reuses it and then clears it.
Imports Business.Helper
Imports Business.DAO.Base
Imports Business

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works out valorAtual for one item from the day counts and Total, usually subtracting it from
    ''' Total, and saves it as the employee's maternity salary for that item.
    ''' </summary>
    Public Sub GravaMaternidade(ByVal itemAtual As Item, ByVal funcionarioAtual As Business.Funcionario)
        If gbtela = "calcular" Then
            GravaMaternidadeCalcular(itemAtual, funcionarioAtual)
        Else
            Dim horasAtual As Decimal = 0
            ' A full-value item ignores leave days; setting DiasAfast to 0 keeps them out of every
            ' divisor below.
            If itemAtual.ValorIntegral = True Then DiasAfast = 0

            ' When the table code is "29", the calculation type is 40 and both check boxes are
            ' ticked, nothing is computed or saved, and valorTrab and Total stay untouched.
            If itemAtual.CodigoTabela = "29" And IdTipoCalculo = 40 And baseCheckBox.Checked And lancamentosVariaveisCheckBox.Checked Then

            Else
                Dim valorAtual As Decimal = 0
                If itemAtual.CodigoTabela <> "01" Then
                    ' With no maternity days, all of Total, rounded to two places, goes to this
                    ' item and Total is not reduced.
                    If DiasMaternidade = 0 Then
                        valorAtual = CDec(FormatNumber(Total, 2))
                    Else
                        If TRABALHOU = 0 Then
                            If DiasProMaternidade <> 0 Then
                                Dim DiasTrab As Integer
                                ' Splits Total between maternity and pro-maternity days, with the
                                ' divisor capped at 30. For example, 20 maternity and 10
                                ' pro-maternity days on a Total of 3000 give 2000 here, store 1000
                                ' in TotalAfastProMat and leave Total at 0.
                                If valorTrab = 0 Then
                                    DiasTrab = DiasProMaternidade + DiasMaternidade
                                    If DiasTrab > 30 Then DiasTrab = 30
                                    valorAtual = CDec(FormatNumber(Total / DiasTrab * DiasMaternidade, 2))
                                    TotalAfastProMat = FormatNumber(Total / DiasTrab * DiasProMaternidade, 2)
                                    Total = Total - (CDbl(valorAtual) + CDbl(TotalAfastProMat))
                                Else
                                    ' With valorTrab set, the same maternity share is taken, but
                                    ' neither Total nor TotalAfastProMat changes.
                                    valorAtual = CDec(FormatNumber(Total / Math.Min(DiasProMaternidade + DiasMaternidade, 30) * DiasMaternidade, 2))
                                End If
                            Else
                                ' Without pro-maternity days, leave days share the month instead:
                                ' 20 maternity and 10 leave days on 3000 give 2000 and leave 1000
                                ' in Total.
                                If DiasAfast <> 0 Then
                                    Dim DiasTrab As Integer = DiasMaternidade + DiasAfast
                                    If DiasTrab > 30 Then DiasTrab = 30
                                    valorAtual = CDec(FormatNumber(Total / DiasTrab * DiasMaternidade, 2))
                                    Total = Total - valorAtual
                                Else
                                    ' Any code other than "26" takes all of Total and empties it;
                                    ' code "26" takes the precomputed TotalAfastM unrounded and
                                    ' subtracts it.
                                    If itemAtual.CodigoTabela <> "26" Then
                                        valorAtual = CDec(FormatNumber(Total, 2))
                                        Total = 0
                                    Else
                                        valorAtual = TotalAfastM
                                        Total = Total - valorAtual
                                    End If
                                End If
                            End If
                        Else
                            If TRABALHOU = 15 Then
                                valorAtual = CDec(FormatNumber(Total / 30 * DiasAfast, 2))
                            End If
                            ' When some days were worked, worked, maternity and leave days are
                            ' added and capped at 30. The share is taken from TotalReal but
                            ' subtracted from Total: 10 worked and 20 maternity days with
                            ' TotalReal 3000 give 2000.
                            If valorTrab = 0 Then
                                Dim DiasTrab As Integer
                                DiasTrab = TRABALHOU + DiasMaternidade + DiasAfast
                                If DiasTrab > 30 Then DiasTrab = 30
                                valorAtual = CDec(FormatNumber(TotalReal / DiasTrab * DiasMaternidade, 2))
                                Total = Total - valorAtual
                            Else
                                ' TRABALHOU is non-zero on this path, so the division cannot hit
                                ' zero; Total keeps its value.
                                valorAtual = CDec(FormatNumber(Total / TRABALHOU * DiasMaternidade, 2))
                            End If
                        End If
                    End If
                Else
                    ' Table code "01" starts from the precomputed TotalAfastM, rounded to two
                    ' places.
                    valorAtual = CDec(FormatNumber(TotalAfastM, 2))
                    ' If that rounds to 0 while maternity and worked days both exist, the fallback
                    ' is Total / TRABALHOU * DiasMaternidade: 3000 over 10 worked days times 5
                    ' gives 1500.
                    If DiasMaternidade <> 0 And valorAtual = 0 And TRABALHOU <> 0 Then
                        valorAtual = CDec(FormatNumber(Total / TRABALHOU * DiasMaternidade, 2))
                    Else
                        ' With no TotalAfastM at all, the item takes all of Total and empties it.
                        If TotalAfastM = 0 Then
                            valorAtual = Total
                            Total = 0
                        End If
                    End If

                    ' Whenever TotalAfastM is positive, the final value is TotalAfastM unrounded,
                    ' whatever movativa holds, overriding the choices above.
                    If movativa = True And TotalAfastM > 0 Then
                        valorAtual = CDec(TotalAfastM)
                    End If
                    If TotalAfastM > 0 Then
                        valorAtual = CDec(TotalAfastM)
                    End If
                End If

                horasAtual = DiasMaternidade
                ' FirstOrDefault yields Nothing when the employee has no maternity record for this
                ' item, which selects Insert over Update; the outcome is kept in result.
                Dim salarioMaternidadeAtual As SalarioMaternidade = (From entity In New SalarioMaternidadeBusiness().Get(funcionarioAtual.Codigo, itemAtual.Codigo, True, True) Select entity).FirstOrDefault()
                ' The stored quantity is the number of maternity days, except for salary type "5",
                ' where the form's Horas value is saved.
                If funcionarioAtual.TipoSalario <> "5" Then
                    horasAtual = DiasMaternidade
                Else
                    horasAtual = Horas
                End If
                If salarioMaternidadeAtual Is Nothing Then
                    result = New SalarioMaternidadeBusiness().Insert(funcionarioAtual, itemAtual, horasAtual, valorAtual)
                Else
                    result = New SalarioMaternidadeBusiness().Update(funcionarioAtual, itemAtual, horasAtual, valorAtual)
                End If
                ' Clearing valorTrab sends the next item through the valorTrab = 0 branches unless
                ' it is set again. A full 30 worked days leaves nothing in Total for later items.
                valorTrab = 0
                If TRABALHOU = 30 Then Total = 0
            End If

        End If
    End Sub
    ''' <summary>
    ''' Mirrors GravaMaternidade, with some differences. With no pro-maternity days and nothing
    ''' worked, it ignores DiasAfast. Company 28 splits by leave days. Code "01" checks TotalAfast.
    ''' The record is saved with Horas through InsertCalcular or UpdateCalcular.
    ''' </summary>
    Public Sub GravaMaternidadeCalcular(ByVal itemAtual As Item, ByVal funcionarioAtual As Business.Funcionario)
        If itemAtual.ValorIntegral = True Then DiasAfast = 0
        If itemAtual.CodigoTabela = "01" Then
            Horas = Trab
        End If
        Dim valorAtual As Decimal = 0
        If itemAtual.CodigoTabela <> "01" Then
            If DiasMaternidade = 0 Then
                valorAtual = CDec(FormatNumber(Total, 2))
            Else
                If TRABALHOU = 0 Then
                    If DiasProMaternidade <> 0 Then
                        Dim DiasTrab As Integer
                        If valorTrab = 0 Then
                            DiasTrab = DiasProMaternidade + DiasMaternidade
                            If DiasTrab > 30 Then DiasTrab = 30
                            valorAtual = CDec(FormatNumber(Total / DiasTrab * DiasMaternidade, 2))
                            TotalAfastProMat = FormatNumber(Total / DiasTrab * DiasProMaternidade, 2)
                            Total = Total - (CDbl(valorAtual) + CDbl(TotalAfastProMat))
                        Else
                            valorAtual = CDec(FormatNumber(Total / Math.Min(DiasProMaternidade + DiasMaternidade, 30) * DiasMaternidade, 2))
                        End If
                    Else
                        ' Code "26" takes TotalAfastM here without reducing Total.
                        If itemAtual.CodigoTabela <> "26" Then
                            valorAtual = CDec(FormatNumber(Total, 2))
                            Total = 0
                        Else
                            valorAtual = CDec(TotalAfastM)
                        End If
                    End If
                Else
                    If TRABALHOU = 15 Then
                        valorAtual = CDec(FormatNumber(Total / 30 * DiasAfast, 2))
                    End If
                    ' For company 28 the share follows leave days: 10 worked and 10 leave days on
                    ' 3000 give 3000 / 20 * 10 = 1500. When worked plus leave days make 30, the
                    ' divisor is 30. With 30 worked days, valorAtual stays 0.
                    If [Shared].Empresa = 28 Then
                        If TRABALHOU <> 30 Then
                            If TRABALHOU + DiasAfast <> 30 Then
                                Dim DiasTrab As Integer
                                DiasTrab = TRABALHOU + DiasAfast
                                valorAtual = CDec(FormatNumber(Total / DiasTrab * DiasAfast, 2))
                                Total = Total - valorAtual
                            Else
                                valorAtual = CDec(FormatNumber(Total / 30 * DiasAfast, 2))
                                Total = Total - valorAtual
                            End If
                        End If
                    Else
                        ' Other companies split by worked plus maternity days, capped at 30, with
                        ' leave days left out.
                        If valorTrab = 0 Then
                            Dim DiasTrab As Integer
                            DiasTrab = TRABALHOU + DiasMaternidade
                            If DiasTrab > 30 Then DiasTrab = 30
                            valorAtual = CDec(FormatNumber(Total / DiasTrab * DiasMaternidade, 2))
                            Total = Total - valorAtual
                        Else
                            valorAtual = CDec(FormatNumber(Total / TRABALHOU * DiasMaternidade, 2))
                        End If
                    End If
                End If
            End If
        Else
            valorAtual = CDec(FormatNumber(TotalAfast, 2))
            ' Unless this fallback applies, valorAtual becomes all of Total even when TotalAfast
            ' is non-zero, and Total keeps its value; a positive TotalAfastM still wins below.
            If DiasMaternidade <> 0 And valorAtual = 0 And TRABALHOU <> 0 Then
                valorAtual = CDec(FormatNumber(Total / TRABALHOU * DiasMaternidade, 2))
            Else
                valorAtual = Total
            End If
            If movativa = True And TotalAfastM > 0 Then
                valorAtual = CDec(TotalAfastM)
            End If
            If TotalAfastM > 0 Then valorAtual = CDec(TotalAfastM)

            ' For code "01" the saved quantity becomes the maternity days; other items save
            ' whatever Horas already holds.
            Horas = DiasMaternidade
        End If
        Dim salarioMaternidadeAtual As SalarioMaternidade = (From entity In New SalarioMaternidadeBusiness().Get(funcionarioAtual.Codigo, itemAtual.Codigo, True, True) Select entity).FirstOrDefault()
        If salarioMaternidadeAtual Is Nothing Then
            result = New SalarioMaternidadeBusiness().InsertCalcular(funcionarioAtual, itemAtual, Horas, valorAtual)
        Else
            result = New SalarioMaternidadeBusiness().UpdateCalcular(funcionarioAtual, itemAtual, Horas, valorAtual)
        End If
        valorTrab = 0
        If TRABALHOU = 30 Then Total = 0
    End Sub

    ''' <summary>
    ''' Pro-maternity counterpart of GravaMaternidade, driven by DiasProMaternidade and
    ''' TotalAfastProMat and saved through SalarioProMaternidadeBusiness.
    ''' </summary>
    Public Sub GravaProMaternidade(ByVal funcionarioAtual As Business.Funcionario, ByVal itemAtual As Business.Item)
        If gbtela = "calcular" Then
            GravaProMaternidadeCalcular(funcionarioAtual, itemAtual)
        Else
        Dim horasAtual As Decimal = 0
        If itemAtual.ValorIntegral = True Then DiasAfast = 0

        If itemAtual.CodigoTabela = "01" Then
            Horas = Trab
        End If
        Dim valorAtual As Decimal = 0
        If itemAtual.CodigoTabela <> "01" Then
            ' With no pro-maternity days, all of Total is taken and Total is not reduced.
            If DiasProMaternidade = 0 Then
                valorAtual = CDec(FormatNumber(Total, 2))
            Else
                If TRABALHOU = 0 Then
                    If DiasProMaternidade <> 0 Then
                        Dim DiasTrab As Integer
                        ' TRABALHOU is 0 here, so the divisor is pro-maternity plus maternity
                        ' days, capped at 30.
                        If valorTrab = 0 Then
                            DiasTrab = DiasProMaternidade + DiasMaternidade + TRABALHOU
                            If DiasTrab > 30 Then DiasTrab = 30
                            valorAtual = CDec(FormatNumber(Total / DiasTrab * DiasProMaternidade, 2))
                            ' A share already stored by GravaMaternidade is kept. The fresh share
                            ' is replaced by it only when Total is used up or the fresh share is
                            ' 0. After the 20/10 split on 3000, Total is 0, so valorAtual becomes
                            ' 1000, and Total falls to -1000 until the end of the method resets
                            ' it.
                            If TotalAfastProMat = 0 Then
                                TotalAfastProMat = FormatNumber(Total / DiasTrab * DiasProMaternidade, 2)
                            Else
                                ' DoEvents lets the form handle pending window messages before the
                                ' calculation goes on.
                                Application.DoEvents()
                                If Total <= 0 Then valorAtual = CDec(TotalAfastProMat)
                                If valorAtual = 0 Then valorAtual = CDec(TotalAfastProMat)
                            End If
                            ' Total is reduced by the stored share, not by valorAtual.
                            Total = CDbl(Total) - CDbl(TotalAfastProMat)
                        Else
                            valorAtual = CDec(FormatNumber(Total / Math.Min(DiasProMaternidade + DiasMaternidade, 30) * DiasProMaternidade, 2))
                        End If
                    Else
                        If itemAtual.CodigoTabela <> "26" Then
                            valorAtual = CDec(FormatNumber(Total, 2))
                            Total = 0
                        Else
                            valorAtual = CDec(TotalAfastM)
                        End If
                    End If
                Else
                    If TRABALHOU = 15 Then
                        valorAtual = CDec(FormatNumber(Total / 30 * DiasAfast, 2))
                    End If
                    ' The company 28 leave-day split works exactly as in GravaMaternidadeCalcular.
                    If [Shared].Empresa = 28 Then
                        If TRABALHOU <> 30 Then
                            If TRABALHOU + DiasAfast <> 30 Then
                                Dim DiasTrab As Integer
                                DiasTrab = TRABALHOU + DiasAfast
                                valorAtual = CDec(FormatNumber(Total / DiasTrab * DiasAfast, 2))
                                Total = Total - valorAtual
                            Else
                                valorAtual = CDec(FormatNumber(Total / 30 * DiasAfast, 2))
                                Total = Total - valorAtual
                            End If
                        End If
                    Else
                        If valorTrab = 0 Then
                            Dim DiasTrab As Integer
                            DiasTrab = TRABALHOU + DiasProMaternidade
                            If DiasTrab > 30 Then DiasTrab = 30
                            ' With a share already stored, that share is used as is and Total is
                            ' not reduced. Otherwise the share over worked plus pro-maternity
                            ' days, capped at 30, is taken from Total.
                            If TotalAfastProMat = 0 Then
                                valorAtual = CDec(FormatNumber(Total / DiasTrab * DiasProMaternidade, 2))
                                Total = Total - valorAtual
                            Else
                                valorAtual = CDec(TotalAfastProMat)
                            End If
                        Else
                            valorAtual = CDec(FormatNumber(Total / TRABALHOU * DiasProMaternidade, 2))
                        End If
                    End If
                End If
            End If
        Else
            ' Code "01" starts from TotalAfastProMat rounded. If the proportional fallback does
            ' not apply, all of Total is taken, and a positive TotalAfastProMat wins at the end.
            valorAtual = CDec(FormatNumber(TotalAfastProMat, 2))
            If DiasProMaternidade <> 0 And valorAtual = 0 And TRABALHOU <> 0 Then
                valorAtual = CDec(FormatNumber(Total / TRABALHOU * DiasProMaternidade, 2))
            Else
                valorAtual = Total
            End If
            If movativa = True And TotalAfastProMat > 0 Then
                valorAtual = CDec(TotalAfastProMat)
            End If
            If TotalAfastProMat > 0 Then
                valorAtual = CDec(TotalAfastProMat)
            Else
                TotalAfastProMat = CStr(valorAtual)
            End If
        End If

        horasAtual = DiasProMaternidade
        ' Existence is tested by the list's Count: an empty list leads to Insert, anything else to
        ' Update.
        Dim salarioProMaternidadeAtual As List(Of SalarioProMaternidade) = New SalarioProMaternidadeBusiness().[Get](funcionarioAtual.Codigo, itemAtual.Codigo, True, True)
        If salarioProMaternidadeAtual.Count = 0 Then
            result = New SalarioProMaternidadeBusiness().Insert(funcionarioAtual, itemAtual, horasAtual, valorAtual)
        Else
            result = New SalarioProMaternidadeBusiness().Update(funcionarioAtual, itemAtual, horasAtual, valorAtual)
        End If
        valorTrab = 0
        ' Clearing TotalAfastProMat means a stored share serves only one pro-maternity item. A
        ' negative Total, as after subtracting a stored share from an exhausted Total, is raised
        ' to 0.
        TotalAfastProMat = 0
        If TRABALHOU = 30 Then Total = 0
        If Total < 0 Then Total = 0
        End If
    End Sub

End Class

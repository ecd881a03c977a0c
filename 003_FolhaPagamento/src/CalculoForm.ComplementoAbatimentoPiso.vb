' Computes three payroll items for the current employee: a commission-function complement, a
' reduction of pay above the constitutional ceiling, and a complement up to a job's salary floor.
' None of the methods returns a value. Each sets the form fields Horas and Total, sometimes after
' BASE_DE_CALCULO has run and Base is read, and then calls Grava12. Lookups use lists already held
' on the form, and failures are reported by MsgBox with canccalc set to True.
Imports Business
Imports System.Data.Entity
Imports Business.Data
Imports System.Data.Common
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports Business.Helper
Imports DevExpress.XtraNavBar
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars


Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Pays at least half of the commissioned function's salary band; when Base reaches that half,
    ''' Base itself is paid.
    ''' </summary>
    Public Sub ComplementoCargoComissaoSupPed(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)

        Select Case TipoCalc
            ' For TipoCalc "D" the amount is copied from lancamento13Atual when one exists;
            ' otherwise Grava12 runs with whatever Total and Horas already hold.
            Case "D"

                If lancamento13Atual IsNot Nothing Then
                    Total = lancamento13Atual.Valor
                    Horas = lancamento13Atual.Horas
                End If

                Grava12(funcionarioAtual, itemAtual)

            Case Else
                ' Only function codes 2020 to 2023 qualify; And binds tighter than OrElse, so the
                ' inequality chain is evaluated as one group.
                If funcionarioAtual.FuncaoComissao Is Nothing OrElse funcionarioAtual.FuncaoComissao = "" OrElse
                        funcionarioAtual.FuncaoComissao <> 2020 And funcionarioAtual.FuncaoComissao <> 2021 And funcionarioAtual.FuncaoComissao <> 2022 And funcionarioAtual.FuncaoComissao <> 2023 Then
                    Exit Sub
                Else

                    Dim dataInicioComicao As Date? = funcionarioAtual.InicioComissao


                    BASE_DE_CALCULO(funcionarioAtual, itemAtual)

                    Dim faixaSalarial = faixaSalarialList.Where(Function(x) x.Codigo = funcionarioAtual.FuncaoComissao).FirstOrDefault
                    If faixaSalarial Is Nothing Then
                        MsgBox("Funcionário " & funcionarioAtual.Codigo & "-" & funcionarioAtual.Nome & ", está sem faixa salarial da função comissionada.", vbCritical)
                        canccalc = True
                        Exit Sub

                    End If
                    Dim faixaSalarial1a4 = faixaSalarialList.Where(Function(x) x.Codigo = "1a4").FirstOrDefault

                    ' Salary on the same employee's record with TipoFolha "C" is removed from the
                    ' base before the comparison.
                    Dim funcionarioCreditoRemuneratorio = funcionarioList.Where(Function(g) g.Codigo = funcionarioAtual.Codigo And g.TipoFolha.ToUpper() = "C").FirstOrDefault
                    If funcionarioCreditoRemuneratorio IsNot Nothing Then

                        Base = Base - funcionarioCreditoRemuneratorio.Salario
                    End If


                    ' A partial "REC" base is extended to a 30-day month so it compares against
                    ' the full band; zero worked days leave it unchanged.
                    If TipoCalc = "REC" And itemAtual.ValorIntegral = False Then
                        If TRABALHOU = 0 Then
                        Else


                            Base = Base / TRABALHOU * 30 ' obs está com 30 é soh calcular proporcional
                        End If
                    End If
                    ' Example: band 4000 gives a half of 2000, so Base 1500 pays 2000 with Horas
                    ' 50 and Base 2500 pays 2500 with Horas 1.
                    If Base < faixaSalarial.Valor * 50 / 100 Then
                        Horas = 50
                        If IsDate(dataInicioComicao) Then
                            ' Day, month and year are read by character position, which assumes
                            ' dd/MM/yyyy text; a start on day 11 of the current month pays 2000 *
                            ' 20/30 = 1333.33.
                            If CInt(Mid(dataInicioComicao, 4, 2)) = [Shared].Mes And CInt(Mid(dataInicioComicao, 7)) = [Shared].Ano Then
                                Total = (faixaSalarial.Valor * 50 / 100) * (30 - CInt(Mid(dataInicioComicao, 1, 2)) + 1) / 30
                            Else
                                Total = faixaSalarial.Valor * 50 / 100
                            End If
                        Else
                            Total = faixaSalarial.Valor * 50 / 100
                        End If

                    Else
                        Horas = 1
                        Total = Base
                    End If

                    ' Scales back to days worked, e.g. 15 days turns 2000 into 1000; in the Base
                    ' branch this undoes the earlier extension.
                    If TipoCalc = "REC" And itemAtual.ValorIntegral = False Then

                        Total = Total / 30 * TRABALHOU

                    End If
                    Grava12(funcionarioAtual, itemAtual)
                End If

        End Select

    End Sub


    Public Sub AbatimentoRemuneratorio(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Try

            BASE_DE_CALCULO(funcionarioAtual, itemAtual)

            ValorTetoConstitucional = empresa.TetoConstitucional

            ' With a Parametro the whole positive base is recorded; without one only the part
            ' above the ceiling is.
            If itemAtual.Parametro <> "" Then

                If Base > 0 Then
                    Total = Base
                    Grava12(funcionarioAtual, itemAtual)
                End If

            Else

                Total = 0

                If Base > 0 Then

                    ' Example: Base 45000 and ceiling 41650 give 3350; an employee whose
                    ' TetoConstitucional is 1 gets 0, and nothing is recorded.
                    If Base > ValorTetoConstitucional Then

                        If funcionarioAtual.TetoConstitucional = 1 Then
                            Total = 0
                        Else
                            Total = Base - ValorTetoConstitucional
                        End If
                    End If

                    If Total > 0 Then
                        Grava12(funcionarioAtual, itemAtual)
                    End If

                End If

            End If
        Catch ex As Exception
            MsgBox("Funcionário " & funcionarioAtual.Codigo & "-" & funcionarioAtual.Nome & ", erro no cálculo do abatimento remuneratório: " & ex.Message, vbCritical)
            canccalc = True
        End Try

    End Sub


    Public Sub PisoSalarialFuncao(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        ' The function is found by the form's CodFuncao, not by funcionarioAtual; a missing
        ' function or empty floor records nothing.
        Dim pisoSalarial As Decimal? = funcaoList.Where(Function(x) x.Codigo = CodFuncao).FirstOrDefault()?.PisoSalarial

        If pisoSalarial Is Nothing Then
            Exit Sub
        End If

        ' Example: salary 1800 and floor 2000 record 200.
        If funcionarioAtual.Salario < pisoSalarial Then
            Horas = 1
            Total = pisoSalarial - funcionarioAtual.Salario
            Grava12(funcionarioAtual, itemAtual)
        End If

    End Sub

End Class

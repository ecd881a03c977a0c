' Works out several payroll items for one employee and one item inside the calculation form. These
' are a per-dependant family allowance under two rule sets, a percentage of base pay granted after
' a minimum service time, a running sum of table-03 calculation values, and a dispatch for a
' yearly service bonus. The routines share the form's fields instead of returning values:
' BASE_DE_CALCULO fills Base, TEMPO_SERVICO fills ANO_TRAB, and BuscaDias is called before the day
' counts TRABALHOU and DiasAfast are used. Each routine leaves its amount in Total and its
' quantity or rate in Horas before Grava12 records it, so those helpers must run first. Many
' branches depend on [Shared].Empresa, [Shared].Firma and the competence month and year in
' [Shared].Mes and [Shared].Ano.
Imports Business

Partial Public Class CalculoForm
    Inherits Form

    ''' <summary>
    ''' Accumulates into SalarioF, reset to zero first, the monthly calculation values of every item
    ''' whose CodigoTabela is "03". It does this unless the firm's SEFIP setting is exactly "Não";
    ''' an empty setting counts as enabled.
    ''' </summary>
    Public Sub SalarioFamilia(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        SalarioF = 0
        If firma.INSSGeraSalarioFamiliaSEFIP = "" OrElse firma.INSSGeraSalarioFamiliaSEFIP <> "Não" Then
            contar = itemList.Where(Function(x) x.CodigoTabela = "03").Count
            If contar > 0 Then
                Dim firmas = (New FirmaBusiness()).List().Where(Function(x) x.Codigo = [Shared].Firma)
                ' Only the session's firm is summed, and the loop has its own variable, so the class
                ' field firma stays the firm read for the calculation.
                For Each firmaAtual In firmas
                    Dim itens = itemList.Where(Function(x) x.CodigoTabela = "03").ToList()
                    For Each itemSalario As Item In itens
                        Dim calculos = (New CalculoBusiness()).GetCalculoMensal(funcionarioAtual.Codigo, itemSalario.Codigo, True, True, 0, 0, 0, Nothing, Nothing)
                        Dim valorMensal As Decimal? = calculos.Sum(Function(x) x.Valor)
                        Dim calculos1 = (New CalculoBusiness()).GetCalculoMensal(funcionarioAtual.Codigo, itemSalario.Codigo, True, True, 0, 0, 0, Nothing, Nothing)
                        Dim valorProporcional As Decimal? = calculos1.Sum(Function(x) x.Valor)
                        ' Each table-03 item adds the sums from both GetCalculoMensal calls, which
                        ' take the same arguments; IIf turns a Nothing sum into zero before the
                        ' addition.
                        SalarioF = SalarioF + IIf(valorMensal Is Nothing, 0, valorMensal) + IIf(valorProporcional Is Nothing, 0, valorProporcional)
                    Next
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Pays a fixed amount per eligible dependant, taken from the band that Base falls into, then
    ''' prorates it by days worked.
    ''' </summary>
    Public Sub SALARIO_FAMILIA(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Dim quantidade As Integer = 0
        BASE_DE_CALCULO(funcionarioAtual, itemAtual)
        BuscaDias(funcionarioAtual, itemAtual)
        VSF = Nothing
        ' The bands are tested in order, so a Base at or under the first limit takes the first
        ' value even though it also fits the second. A Base of zero or above the second limit
        ' assigns neither.
        If Base > 0 AndAlso Base <= empresa.FaixaSalarioFamilia01 Then
            VSF = empresa.SalarioFamilia01
        ElseIf Base > 0 AndAlso Base <= empresa.FaixaSalarioFamilia02 Then
            VSF = empresa.SalarioFamilia02
        End If
        ' A band value of zero means nothing is paid, so dependants are not even read.
        If VSF = 0 Then Exit Sub
        Dim dependentes = (New DependenteBusiness()).List(funcionarioAtual.Codigo, 0)
        For Each dependente In dependentes
            Dim indicadorSalarioFamilia = ""
            If dependente.SalarioFamilia IsNot Nothing Then indicadorSalarioFamilia = dependente.SalarioFamilia.ToString().Trim().ToUpper()
            ' Only dependants flagged "S" or "P" after trimming and upper-casing are considered;
            ' any other flag, including none, skips the dependant.
            If indicadorSalarioFamilia <> "S" AndAlso indicadorSalarioFamilia <> "P" Then Continue For
            Dim incapacitado = False
            If dependente.IncapacitadoTrabalho IsNot Nothing Then incapacitado = dependente.IncapacitadoTrabalho.ToString().Trim().ToUpper() = "S"
            ' A dependant unable to work counts regardless of age or birth date.
            If incapacitado Then
                quantidade = quantidade + 1
                Continue For
            End If
            ' Without a birth date, a dependant able to work cannot pass the age test and is
            ' skipped.
            If dependente.DataNascimento Is Nothing Then Continue For
            If TemIdadeParaSalarioFamilia(dependente.DataNascimento.Value) Then
                quantidade = quantidade + 1
            End If
        Next
        If quantidade = 0 Then Exit Sub
        Horas = quantidade
        Valor = quantidade * VSF
        ' Proration is skipped for TipoCalc "D" and during maternity leave. Otherwise days away
        ' are added into TRABALHOU itself, not a local copy, and 31 days are capped at 30.
        If TipoCalc <> "D" AndAlso VariaveisGlobais.LicencaMaternidade <> "S" Then
            If DiasAfast > 0 Then TRABALHOU = TRABALHOU + DiasAfast
            If TRABALHOU = 31 Then TRABALHOU = 30
            ' In the admission month the divisor is the real length of the month, since DateSerial
            ' with day 0 of the next month gives the competence month's last day. Example: two
            ' dependants at 60 give 120. Ten days in a 31-day month give 120 / 31 * 10 = 38.71,
            ' against 120 / 30 * 10 = 40.00 in other months.
            If Month(funcionarioAtual.DataAdmissao) = [Shared].Mes AndAlso Year(funcionarioAtual.DataAdmissao) = [Shared].Ano Then
                Dim DIAUTIL As Date = DateSerial([Shared].Ano, [Shared].Mes + 1, 0)
                Dim wkDIAS As Integer = DIAUTIL.Day
                Valor = (Valor / wkDIAS) * TRABALHOU
            Else
                Valor = (Valor / 30) * TRABALHOU
            End If
        End If
        ' Rounded to cents; Grava12 runs only for a non-zero result.
        Total = Math.Round(Valor, 2)
        If Total <> 0 Then Grava12(funcionarioAtual, itemAtual)
    End Sub
    ''' <summary>
    ''' Keeps a dependant eligible through the whole month of the 14th birthday, because the limit
    ''' is the first day of the following month. A dependant turning 14 on the 20th still counts for
    ''' that competence month and stops counting the next; DateSerial rolls month 13 over into
    ''' January.
    ''' </summary>
    Private Function TemIdadeParaSalarioFamilia(ByVal dataNascimento As Date) As Boolean
        Dim primeiroDiaDoMesDaCompetencia = DateSerial([Shared].Ano, [Shared].Mes, 1)
        Dim dataLimite = dataNascimento.AddYears(14)
        Dim dataLimiteMesSeguinte = DateSerial(dataLimite.Year, dataLimite.Month + 1, 1)
        Return primeiroDiaDoMesDaCompetencia < dataLimiteMesSeguinte
    End Function
    Public Sub SEXTA_PARTE(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        ' Uses the rule of the employee's function CodFuncao when that function sets either a year
        ' count or a percentage, and the company-wide rule otherwise.
        contar = funcaoList.Where(Function(x) x.Codigo = CodFuncao And (x.SextaParteAnos.HasValue Or x.SextaPartePorcentagem.HasValue)).Count()
        If contar > 0 Then
            SextaParteFuncao(funcionarioAtual, itemAtual)
        Else
            SextaParteGeral(funcionarioAtual, itemAtual)
        End If
    End Sub
    Public Sub SextaParteFuncao(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        ' When reached through SEXTA_PARTE, a matching function exists here, because that method
        ' routes here only after finding one.
        Dim cFuncao As Funcao = funcaoList.Where(Function(x) x.Codigo = CodFuncao).FirstOrDefault()
        BASE_DE_CALCULO(funcionarioAtual, itemAtual)
        TEMPO_SERVICO(funcionarioAtual, itemAtual, Nothing, "")
        ' Each setting falls back in order: the function's value, then the company value if
        ' positive, then 20 years. The percentage below follows the same chain, ending at 16.666.
        Dim minimoAnos = If(cFuncao.SextaParteAnos, If(empresa.SextaParteAnos > 0, empresa.SextaParteAnos, 20))
        If ANO_TRAB < minimoAnos Then
            Exit Sub
        End If
        If cFuncao.SextaPartePorcentagem IsNot Nothing Then
            Me.FXPORC = cFuncao.SextaPartePorcentagem
        ElseIf empresa.SextaPartePorcentagem > 0 Then
            Me.FXPORC = empresa.SextaPartePorcentagem
        Else
            Me.FXPORC = 16.666
        End If
        ' Horas carries the percentage rather than hours. Example: a Base of 3000 at 16.666 gives
        ' 499.98.
        Total = (Base * FXPORC) / 100
        Horas = FXPORC
        Grava12(funcionarioAtual, itemAtual)
    End Sub
    Public Sub SextaParteGeral(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        ' Nothing happens unless the company defines a year count. Payment also needs ANO_TRAB at
        ' or above that count and the count itself above zero.
        If empresa.SextaParteAnos IsNot Nothing Then
            BASE_DE_CALCULO(funcionarioAtual, itemAtual)
            TEMPO_SERVICO(funcionarioAtual, itemAtual, Nothing, "")
            QTD = 0
            Dim comparaminimo As Boolean? = If(ANO_TRAB >= empresa.SextaParteAnos, True, False)
            Dim validaempresalancaresextaparte As Boolean? = If(empresa.SextaParteAnos > 0, True, False)
            If comparaminimo Is Nothing OrElse comparaminimo Then
                If validaempresalancaresextaparte Is Nothing OrElse validaempresalancaresextaparte Then
                    Dim anosServico As Integer = ANO_TRAB
                    ' QTD is 1, so each percentage below is used as written.
                    QTD = 1
                    ' Companies 17 and 54 step the rate by completed years, from 10 up to 20 and
                    ' above. For example, 15 years give 12.499, so a Base of 2000 gives 249.98.
                    If [Shared].Empresa = 17 Or [Shared].Empresa = 54 Then
                        If ANO_TRAB = 10 Then FXPORC = QTD * 8.333
                        If ANO_TRAB = 11 Then FXPORC = QTD * 9.166
                        If ANO_TRAB = 12 Then FXPORC = QTD * 9.999
                        If ANO_TRAB = 13 Then FXPORC = QTD * 10.822
                        If ANO_TRAB = 14 Then FXPORC = QTD * 11.666
                        If ANO_TRAB = 15 Then FXPORC = QTD * 12.499
                        If ANO_TRAB = 16 Then FXPORC = QTD * 13.322
                        If ANO_TRAB = 17 Then FXPORC = QTD * 14.166
                        If ANO_TRAB = 18 Then FXPORC = QTD * 14.999
                        If ANO_TRAB = 19 Then FXPORC = QTD * 15.822
                        If ANO_TRAB >= 20 Then FXPORC = QTD * 16.666
                    Else
                        ' Other companies use their own percentage, except that company 21 pays 50
                        ' from 30 years on. Without a company percentage the default is 16.666, or
                        ' 16.67 for company 46.
                        If empresa.SextaPartePorcentagem > 0 Then
                            If [Shared].Empresa = 21 And ANO_TRAB >= 30 Then FXPORC = QTD * 50 Else FXPORC = QTD * empresa.SextaPartePorcentagem
                        Else
                            FXPORC = QTD * 16.666
                            If [Shared].Empresa = 46 Then FXPORC = QTD * 16.67
                        End If
                    End If
                    Total = (Base * FXPORC) / 100
                    Horas = FXPORC
                    Grava12(funcionarioAtual, itemAtual)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Counts eligible dependants under per-company age rules and multiplies the count by an amount
    ''' taken from salary bands. Any exception is caught, counted and reported instead of ending the
    ''' run.
    ''' </summary>
    Public Sub SalarioFamiliaEstatuto(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Dim valorSalarioFamilia As Decimal
        Try
            Dim quantidade As Integer = 0
            ' Companies 71 and 18 use the same bands as SALARIO_FAMILIA. Others pay
            ' ReferenciaSalarioFamilia flat when no first limit is set, or otherwise choose
            ' between the two references by the limits SalarioFamiliaEstatutario1 and 2. A Base
            ' above the second limit leaves the Decimal at zero.
            If [Shared].Empresa = 71 Or [Shared].Empresa = 18 Then
                BASE_DE_CALCULO(funcionarioAtual, itemAtual)
                valorSalarioFamilia = Nothing
                If Base > 0 And Base <= empresa.FaixaSalarioFamilia01 Then
                    valorSalarioFamilia = empresa.SalarioFamilia01
                ElseIf Base > 0 And Base <= empresa.FaixaSalarioFamilia02 Then
                    valorSalarioFamilia = empresa.SalarioFamilia02
                End If
            Else
                If empresa.SalarioFamiliaEstatutario1 Is Nothing OrElse empresa.SalarioFamiliaEstatutario1 = 0 Then
                    valorSalarioFamilia = empresa.ReferenciaSalarioFamilia
                Else
                    BASE_DE_CALCULO(funcionarioAtual, itemAtual)
                    If Base > 0 AndAlso Base <= empresa.SalarioFamiliaEstatutario1 Then
                        valorSalarioFamilia = empresa.ReferenciaSalarioFamilia
                    ElseIf Base > empresa.SalarioFamiliaEstatutario1 AndAlso _
                        Base <= empresa.SalarioFamiliaEstatutario2 Then
                        valorSalarioFamilia = empresa.ReferenciaSalarioFamilia2
                    End If
                End If
            End If
            ' A zero value, including Nothing converted to a Decimal, ends the method before
            ' dependants are read.
            If valorSalarioFamilia = 0 Then Exit Sub
            Dim dependentes = (New DependenteBusiness()).List(funcionarioAtual.Codigo, 0)
            For Each dependente In dependentes
                If dependente.SalarioFamilia <> "N" Then
                    ' Without a birth date IDADE stays Nothing, so no age test below passes and
                    ' only a permanent ("P") dependant counts, where the rule ignores age.
                    Dim IDADE As Integer? = Nothing
                    If dependente.DataNascimento IsNot Nothing Then
                        mes = Month(dependente.DataNascimento)
                        ano = Year(dependente.DataNascimento)
                        ' Gives age in completed years at the competence month, treating the birth
                        ' month itself as before the birthday. Born in month 5 ten years earlier
                        ' gives 9 in month 5 and 10 in month 6. mes and ano are shared fields and
                        ' are overwritten here.
                        IDADE = (([Shared].Ano - ano)) - IIf([Shared].Mes > mes, 0, 1)
                    End If
                    Dim EstudanteSubstituto = dependente.Estudante
                    ' A positive firm age limit takes precedence, so any dependant up to that age
                    ' counts. Failing that, the listed companies count only dependants under 14.
                    If firma.IdadeSalarioFamilia IsNot Nothing AndAlso firma.IdadeSalarioFamilia > 0 AndAlso firma.IdadeSalarioFamilia >= IDADE Then
                        quantidade = quantidade + 1
                    ElseIf [Shared].Empresa = 11 Or [Shared].Empresa = 12 Or [Shared].Empresa = 22 Or [Shared].Empresa = 20 Or [Shared].Empresa = 34 Or [Shared].Empresa = 53 Or [Shared].Empresa = 18 Or _
                        [Shared].Empresa = 13 Or [Shared].Empresa = 62 Or [Shared].Empresa = 24 Or [Shared].Empresa = 71 Then
                        If IDADE < 14 Then quantidade = quantidade + 1
                    Else
                        ' For companies 16 and 51 with RAIS link 30, ages 14 and 15 are counted
                        ' here. After that, with link 30 a dependant counts when under 14 or
                        ' flagged "P"; with any other link only "P" dependants count.
                        If [Shared].Empresa = 16 AndAlso funcionarioAtual.VinculoRAIS = 30 Then
                            If IDADE >= 14 And IDADE < 16 Then quantidade = quantidade + 1
                        End If
                        If [Shared].Empresa = 51 AndAlso funcionarioAtual.VinculoRAIS = 30 Then
                            If IDADE >= 14 And IDADE < 16 Then quantidade = quantidade + 1
                        End If
                        If funcionarioAtual.VinculoRAIS = 30 Then
                            If IDADE < 14 Or dependente.SalarioFamilia = "P" Then quantidade = quantidade + 1
                        ElseIf funcionarioAtual.VinculoRAIS <> 30 AndAlso dependente.SalarioFamilia = "P" Then
                            If IDADE < 14 Or dependente.SalarioFamilia = "P" Then quantidade = quantidade + 1
                        End If
                    End If
                End If
11:
            Next
            If quantidade = 0 Then Exit Sub
            Horas = quantidade
            Total = valorSalarioFamilia * quantidade
            ' Proration runs unless TipoCalc is "D" or the item's Proporcional is 1. The days
            ' counted are TRABALHOU plus DiasAfast plus DiasMaternidade, over the real month
            ' length in the admission month and over 30 otherwise.
            If TipoCalc <> "D" Then
                If itemAtual.Proporcional <> 1 Then
                    If Month(funcionarioAtual.DataAdmissao) = [Shared].Mes And Year(funcionarioAtual.DataAdmissao) = [Shared].Ano Then
                        Dim DIAUTIL As Date = DateSerial([Shared].Ano, [Shared].Mes + 1, 0)
                        Dim wkDIAS As Integer = DIAUTIL.Day
                        wkDIA = wkDIAS
                        Total = (Total / wkDIA) * (TRABALHOU + DiasAfast + DiasMaternidade)
                    Else
                        Total = (Total / 30) * (TRABALHOU + DiasAfast + DiasMaternidade)
                    End If
                End If
            End If
            ' Company 39 prorates again, by TRABALHOU over 30, applied to the result above. This
            ' happens when the employee was admitted in or after the competence month of the same
            ' year, or when TipoCalc is "REC".
            If [Shared].Empresa = 39 Then
                If Month(funcionarioAtual.DataAdmissao) >= [Shared].Mes And Year(funcionarioAtual.DataAdmissao) = [Shared].Ano Then
                    Total = (Total / 30) * TRABALHOU
                Else
                    If TipoCalc = "REC" Then
                        Total = (Total / 30) * TRABALHOU
                    End If
                End If
            End If
            If Total = 0 Then Exit Sub
            Grava12(funcionarioAtual, itemAtual)
        Catch ex As Exception
            ' The error is recorded for this employee and item in the form's text box and in the
            ' inconsistency counter, and the calling loop can go on to the next item.
            InconsistenciaCalculo += 1
            calculoTextBox.Text &= vbCrLf & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Erro ao calcular o item " & itemAtual.Codigo & ": " & ex.Message & vbCrLf
        End Try
    End Sub
    Public Sub Anuenio(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        ' Needs ANO_TRAB from TEMPO_SERVICO; with no completed year nothing is paid.
        TEMPO_SERVICO(funcionarioAtual, itemAtual, Nothing, "")
        If ANO_TRAB = 0 Then Exit Sub
        ' Three employee codes of company 36, firm 1, use AnuenioGeral; company 113 uses its own
        ' routine.
        If [Shared].Empresa = 36 And [Shared].Firma = 1 And (funcionarioAtual.Codigo = 1635 Or funcionarioAtual.Codigo = 205 Or funcionarioAtual.Codigo = 1856) Then
            AnuenioGeral(funcionarioAtual, itemAtual)
        ElseIf [Shared].Empresa = "113" Then
            Anuenio_ZaldeMex(funcionarioAtual, itemAtual)
        ElseIf Not [Shared].Empresa = 72 Or Not [Shared].Empresa = 73 Or [Shared].Empresa = 74 OrElse funcionarioAtual.VinculoRAIS <> 10 Then
            AnuenioGeral(funcionarioAtual, itemAtual)
        End If
    End Sub
End Class

' Backs the severance screen with two routines that share the form's fields. Verificando checks
' the typed inputs, an earlier severance calculation, the payroll items needed by each ticked
' option and the vacation and premium-leave periods, and returns True only when every check
' passes. On the way it sets ChapaGlobal and DigGlobal, and its own period-count queries use
' ChapaGlobal. DSRResc adds up overtime hours month by month from January to [Shared].Mes and
' converts them into paid weekly rest. It writes the result to the form's Total field and uses the
' he_50, he_100, Base, JORESP and HRAS fields as working storage.
Imports Business

Partial Public Class CalculoRescisaoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the function's default False at every Exit Function and whenever a message stops the
    ''' flow. It returns True only when it reaches the end of the innermost Else, so a caller can
    ''' treat anything but True as "do not calculate".
    ''' </summary>
    Public Function Verificando(ByVal funcionarioAtual As Funcionario) As Boolean
        Try
            If codigoTextBox.Text = "" Then
                MsgBox("Selecione o funcionário(a) que deseja calcular a rescisão!", MsgBoxStyle.Information)
                codigoTextBox.Focus()

            ElseIf baseCalculoFinsRescTextBox.Text = 0 And rescisaoProfessorEventualCheckBox.CheckState = CheckState.Unchecked Then
                MsgBox("Defina o valor da base de cálculo para fins rescisórios!", MsgBoxStyle.Information)
                baseCalculoFinsRescTextBox.Focus()

            Else
                ' The .Text = 0 and <> 0 tests turn the box text into a number. Text that is not
                ' numeric throws, and the Catch then returns False without showing a message.
                If baseCalculoFeriasPropTextBox.Text = 0 And baseCalculoFinsRescTextBox.Text <> 0 Then
                    baseCalculoFeriasPropTextBox.Text = baseCalculoFinsRescTextBox.Text
                End If

                If baseCalculoLicPreTextBox.Text = 0 And baseCalculoFinsRescTextBox.Text <> 0 Then
                    baseCalculoLicPreTextBox.Text = baseCalculoFinsRescTextBox.Text
                End If

                If baseCalculoFeriasPropTextBox.Text = 0 And rescisaoProfessorEventualCheckBox.CheckState = CheckState.Unchecked Then
                    MsgBox("Defina o valor da base de cálculo para fins rescisórios!", MsgBoxStyle.Information)
                    baseCalculoFinsRescTextBox.Focus()
                Else
                    ' Both globals are set before the remaining checks, because the CONTROLEFERIAS
                    ' and tblicencapremio count queries below build their WHERE clause from
                    ' ChapaGlobal. CInt throws on a non-numeric code, and the Catch returns False.
                    ChapaGlobal = CInt(codigoTextBox.Text)
                    DigGlobal = digitoTextBox.Text

                    ' The result is Nothing when no severance calculation exists for this code and
                    ' digit. Otherwise its Mes and Ano give the month the earlier calculation was
                    ' made in, shown as, for example, 03/2024.
                    Dim calculo = New CalculoBusiness().VerificaCalculoRescisao(codigoTextBox.Text, digitoTextBox.Text)

                    'Valida se já foi efetuado o cálculo. 
                    '#######################################
                    If Not calculo Is Nothing Then

                        ' DefaultButton2 makes No the preselected answer. No ends the check with
                        ' False, and Yes lets a complementary calculation go on.
                        If MsgBox("O cálculo rescisório já foi efetuado na competência " & calculo.Mes.ToString.PadLeft(2, "0") & "/" & calculo.Ano & "." & vbCrLf & _
                                  "Deseja efetuar um cálculo complementar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                            Exit Function
                        End If

                    End If
                    '#######################################

                    'Valida se existe item do 13 Salário
                    '#######################################
                    If salarioProporcionalCheckBox.CheckState = CheckState.Checked Then
                        ' Each ticked earning option needs at least one item with its table code,
                        ' an item code below 500 and Rescisao not equal to "Não". A count of 0
                        ' shows which classification is missing and returns False. The same
                        ' pattern repeats for codes 87, 32, 35, 36 and 37.
                        Dim treze As Integer = itemList.Where(Function(x) x.CodigoTabela = "82" And x.Codigo < 500 And x.Rescisao <> "Não").Count

                        If treze = 0 Then
                            MsgBox("Não foi encontrado o item com a Classificação 82 - 13º Salário Proporcional!" & vbCrLf & vbCrLf & _
                                    "Caso o item já esteja cadastrado no sistema, é necessário apenas alterar a classificação para o código 82.", MsgBoxStyle.Information)
                            Exit Function
                        End If

                    End If
                    '#######################################

                    'Valida se existe item do 13 Salário Aviso Prévio Indenizado
                    '#######################################
                    If salarioAvisoPrevioIndenizadoCheckBox.CheckState = CheckState.Checked Then
                        Dim avisoPrevio13Salario As Integer = itemList.Where(Function(x) x.CodigoTabela = "87" And x.Codigo < 500 And x.Rescisao <> "Não").Count

                        If avisoPrevio13Salario = 0 Then
                            MsgBox("Não foi encontrado o item com a Classificação 87 - 13º Salário - Aviso Prévio Indenizado!", MsgBoxStyle.Information)
                            Exit Function
                        End If

                    End If
                    '#######################################

                    'Valida se existe item das Férias Proporcionais
                    '#######################################
                    If feriasProporcionaisCheckBox.CheckState = CheckState.Checked Then
                        Dim ferias As Integer = itemList.Where(Function(x) x.CodigoTabela = "32" And x.Codigo < 500 And x.Rescisao <> "Não").Count

                        If ferias = 0 Then
                            MsgBox("Não foi encontrado o item com código de tabela 32 - Férias Proporcionais para pagamento das Férias Proporcionais!", MsgBoxStyle.Information)
                            Exit Function
                        End If

                    End If
                    '#######################################

                    'Valida se existe item do 1/3 sobre Férias Proporcionais
                    '#######################################
                    If sobreFeriasPropCheckBox.CheckState = CheckState.Checked Then
                        Dim feriasVenc_13 As Integer = itemList.Where(Function(x) x.CodigoTabela = "35" And x.Codigo < 500 And x.Rescisao <> "Não").Count

                        If feriasVenc_13 = 0 Then
                            MsgBox("Não foi encontrado o item com código de tabela 35 - 1/3 sobre Férias Proporcionais!", MsgBoxStyle.Information)
                            Exit Function
                        End If

                    End If
                    '#######################################

                    'Valida se existe item das Férias Vencidas
                    '#######################################
                    If feriasVencidasCheckBox.CheckState = CheckState.Checked Then
                        Dim feriasVenc As Integer = itemList.Where(Function(x) x.CodigoTabela = "36" And x.Codigo < 500 And x.Rescisao <> "Não").Count

                        If feriasVenc = 0 Then
                            MsgBox("Não foi encontrado o item com código de tabela 36 - Férias Vencidas!", MsgBoxStyle.Information)
                            Exit Function
                        End If

                    End If
                    '#######################################

                    'Valida se existe item do 1/3 sobre Férias Vencidas
                    '#######################################
                    If sobreFeriasVencidasCheckBox.CheckState = CheckState.Checked Then
                        Dim feriasVencidas13 As Integer = itemList.Where(Function(x) x.CodigoTabela = "37" And x.Codigo < 500 And x.Rescisao <> "Não").Count

                        If feriasVencidas13 = 0 Then
                            MsgBox("Não foi encontrado o item com código de tabela 37 - 1/3 sobre Férias Vencidas!", MsgBoxStyle.Information)
                            Exit Function
                        End If

                    End If
                    '#######################################

                    'Valida se existe item de Desconto do INSS 13 Salário ou FMSS
                    '#########################################################################
                    If funcionarioAtual.TipoPrevidencia = TipoPrevidencia.INSS Then
                        ' The 13th-salary deduction items are searched among codes of 500 and
                        ' above, where the earning checks look below 500. INSS needs table code 23
                        ' and RPPS needs table code 20. Any other TipoPrevidencia skips this
                        ' check.
                        Dim inss13 As Integer = itemList.Where(Function(x) x.CodigoTabela = "23" And x.Codigo >= 500 And x.Rescisao <> "Não").Count

                        If inss13 = 0 Then
                            MsgBox("Não foi encontrado o item com código de tabela 23 - Desconto de INSS 13º Salário!", MsgBoxStyle.Information)
                            Exit Function
                        End If

                    ElseIf funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS Then
                        Dim inss13 As Integer = itemList.Where(Function(x) x.CodigoTabela = "20" And x.Codigo >= 500 And x.Rescisao <> "Não").Count

                        If inss13 = 0 Then
                            MsgBox("Não foi encontrado o item com código de tabela 20 - Desconto de FMSS 13º Salário!", MsgBoxStyle.Information)
                            Exit Function
                        End If
                    End If
                    '#########################################################################

                    'Verica se houve a geração dos períodos aquisitivos de férias
                    '#########################################################################
                    If feriasProporcionaisCheckBox.CheckState = CheckState.Checked Or feriasVencidasCheckBox.CheckState = CheckState.Checked Then

                        ' The query text joins [Shared].Empresa, [Shared].Firma and ChapaGlobal
                        ' directly into the SQL string. Zero rows means no vacation acquisition
                        ' periods exist yet, so the check stops and asks the user to generate
                        ' them.
                        Dim contFerias As Integer = New ControleFeriasBusiness().ContarContFerias("SELECT COUNT(*) FROM CONTROLEFERIAS WHERE CODEMP = " & [Shared].Empresa & " AND " &
                                                 "CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & ChapaGlobal & "")

                        If contFerias = 0 Then
                            MsgBox("Para cálculo das férias proporcionais ou férias vencidas é necessário a geração do(s) período(s) aquisitivo(s) no controle de férias, gere e recalcule a rescisão!", MsgBoxStyle.Information)
                            Exit Function
                        End If

                    End If
                    '#########################################################################

                    'Verica se houve a geração dos períodos aquisitivos de licença prêmio
                    '#########################################################################
                    If licencaPremioCheckBox.CheckState = CheckState.Checked Then

                        ' Premium leave needs both generated periods in tblicencapremio and an
                        ' item with table code 38. The periods are checked first.
                        Dim contLic As Integer = New TbLicencaPremioBusiness().ContarLicencaPremio("SELECT COUNT(*) FROM tblicencapremio WHERE CODEMP = " & [Shared].Empresa & " AND " &
                                                 "CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & ChapaGlobal & "")

                        If contLic = 0 Then
                            MsgBox("Para cálculo da licença prêmio é necessário a geração do(s) período(s) aquisitivo(s) no controle de licença prêmio, gere e recalcule a rescisão!", MsgBoxStyle.Information)
                            Exit Function
                        End If

                    End If
                    '#########################################################################

                    'Valida se existe item de Licença Prêmio
                    '#########################################################################
                    If licencaPremioCheckBox.CheckState = CheckState.Checked Then
                        Dim licPremio As Integer = itemList.Where(Function(x) x.CodigoTabela = "38" And x.Codigo < 500 And x.Rescisao <> "Não").Count

                        If licPremio = 0 Then
                            MsgBox("Não foi encontrado o item com código de tabela 38 - Licença Prêmio!", MsgBoxStyle.Information)
                            Exit Function
                        End If

                    End If
                    '#########################################################################

                    If funcionarioAtual.DEMFGTS = "H" Then
                        ' This message only warns. The flow continues and the result can still be
                        ' True.
                        MsgBox("Para dispensa com justa causa não se paga 13º salário nem férias proporcionais!", MsgBoxStyle.Information)
                    End If

                    'Valida se existem os itens de férias vencidas e 1/3 sobre férias vencidas em dobro
                    '#########################################################################
                    If feriasVencidasDobroCheckBox.CheckState = CheckState.Checked Or sobreFeriasVencidasDobroCheckBox.CheckState = CheckState.Checked Then

                        ' Only table codes 76 and 77 are checked here. Unlike the checks above, it
                        ' does not filter on item code or Rescisao.
                        Dim msg As Object = ""

                        Dim feriasVencidasDobro As Integer = itemList.Where(Function(x) x.CodigoTabela = "76").Count

                        If feriasVencidasDobro = 0 Then
                            msg = "76 - Férias Vencidas - Em Dobro"
                        End If

                        Dim sobreFeriasVencidasDobro As Integer = itemList.Where(Function(x) x.CodigoTabela = "77").Count

                        If sobreFeriasVencidasDobro = 0 Then
                            ' When only 77 is missing, msg begins with a line break. When both are
                            ' missing, the two names end up on separate lines.
                            msg &= vbCrLf
                            msg &= "77 - 1/3 sobre Férias Vencidas - Em Dobro"
                        End If

                        ' msg stays "" only when both items exist. Any missing item produces one
                        ' combined message and a False result.
                        If msg <> "" Then

                            MsgBox("Não foram encontrados os itens classificados como: " & vbCrLf & vbCrLf & msg & vbCrLf & vbCrLf &
                               "Sugestão: clonar os itens Férias Vencidas e 1/3 sobre Férias Vencidas.",
                               MsgBoxStyle.Information)

                            Exit Function

                        End If

                    End If
                    '#########################################################################

                    Verificando = True

                End If

            End If

        Catch ex As Exception
            ' Any exception in the checks, including failed text-to-number conversions, ends here
            ' with False and no message.
            Verificando = False

        End Try

    End Function

    Public Sub ControlUserFormControl(Optional ByRef Frm As String = "")
    End Sub

    ''' <summary>
    ''' Builds the paid weekly rest on overtime for months 1 to [Shared].Mes and leaves the result
    ''' in Total. An error is shown in a message, and Total keeps whatever value it had reached.
    ''' </summary>
    Public Sub DSRResc(funcionarioAtual As Funcionario, itemAtual As Item)

        Try
            ' Whole-number totals of rest hours across all months. Each monthly amount is turned
            ' into an Integer as it is added.
            Dim DSR_50, DSR_100 As Integer

            DSR_50 = 0
            DSR_100 = 0

            ' Covers January through [Shared].Mes of [Shared].Ano. If Mes is 0 the loop never
            ' runs, and both totals stay 0.
            For mesCalculo As Integer = 1 To [Shared].Mes

                ' he_50 and he_100 are form fields reset at the start of each month, so they hold
                ' one month's hours at a time.
                he_50 = 0.0
                he_100 = 0.0

                ' The list is read again on every month, always with [Shared].Mes. Only table-42
                ' items at 150% or 200% count, and they are sorted into the 50% and 100% totals
                ' below.
                Dim itensHoraExtra As List(Of Item) = New ItemBusiness().List([Shared].Mes).Where(Function(y) y.CodigoTabela = "42" And (y.Porcentagem = 150 Or y.Porcentagem = 200)).ToList
                For Each itemH In itensHoraExtra
                    'DSR_50 e 100. Items Obrigatórios na Tabela 42 ####################
                    Dim calcH As Calculo

                    ' Both sources of hours for the month are added together. If either call
                    ' returns Nothing, reading Horas throws, and the Catch shows the error.
                    calcH = New CalculoBusiness().VerificaMediaHoras12Rescisao(funcionarioAtual.Codigo, itemH.Codigo, mesCalculo)
                    Dim calcHc As Business.Calculo = New LancamentosVariaveisBusiness().VerificaMediaHorasMOVRECRescicao(funcionarioAtual.Codigo, itemH.Codigo, mesCalculo)
                    If itemH.Porcentagem = 150 Then
                        he_50 = he_50 + IIf(IsNothing(calcH.Horas) = False, calcH.Horas, 0) + IIf(IsNothing(calcHc.Horas) = False, calcHc.Horas, 0)
                    Else
                        he_100 = he_100 + IIf(IsNothing(calcH.Horas) = False, calcH.Horas, 0) + IIf(IsNothing(calcHc.Horas) = False, calcHc.Horas, 0)
                    End If

                    '####################################################################

                    Application.DoEvents()
                Next

                Dim NUM_SAB_S, NUM_DIAS_M_S, CONTADOR_FERIADOS_S As Integer
                NUM_SAB_S = 0
                NUM_DIAS_M_S = 0
                CONTADOR_FERIADOS_S = 0

                Dim F_INI As Object = DateSerial([Shared].Ano, mesCalculo, 1)
                ' Day 0 of the next month is the last day of mesCalculo. For December, month 13
                ' rolls into the next year, so day 0 gives 31 December.
                Dim F_VEN As Object = DateSerial([Shared].Ano, mesCalculo + 1, 0)

                ' Months with 31 days are cut to day 30, so every month except February is counted
                ' as 30 days.
                If Day(CDate(F_VEN)) = 31 Then
                    F_VEN = DateSerial([Shared].Ano, mesCalculo, 30)
                End If

                Dim INI_ As Object

                INI_ = F_INI

                Dim NUM_DIAS_DOM As Double
                ' Subtracts the first two characters of the two dates' text forms. These are the
                ' day numbers when dates are written day first, for example 30 - 1 + 1 = 30.
                NUM_DIAS_DOM = Mid(F_VEN, 1, 2) - Mid(F_INI, 1, 2) + 1

                For DIAS As Double = 1 To NUM_DIAS_DOM

                    ' Weekday 1 is Sunday with FirstDayOfWeek.Sunday. Sundays go to NUM_SAB_S, and
                    ' every other day goes to NUM_DIAS_M_S.
                    If Weekday(CDate(INI_), FirstDayOfWeek.Sunday) = 1 Then
                        NUM_SAB_S += 1
                    Else
                        NUM_DIAS_M_S += 1
                    End If

                    INI_ = DateAdd(DateInterval.Day, 1, CDate(INI_))
                Next

                ' February is topped up to 30 days by adding the shortfall to working days. With
                ' 28 days, contador = 2.
                If mesCalculo = 2 Then
                    Dim contador As Object

                    contador = 30 - NUM_DIAS_DOM

                    NUM_DIAS_M_S += contador

                End If

                ' Holidays are matched by month only, whatever year DataFeriado holds. Each match
                ' moves one day from working days to rest days.
                Dim feri = New FeriadoBusiness().List().Where(Function(y) CDate(y.DataFeriado).Month = mesCalculo).ToList

                CONTADOR_FERIADOS_S = feri.Count

                If CONTADOR_FERIADOS_S > 0 Then
                    NUM_SAB_S += CONTADOR_FERIADOS_S
                    NUM_DIAS_M_S -= CONTADOR_FERIADOS_S
                End If

                'DSR 50%
                DSR_50 += Utils.TiraCasasDecimais((he_50 / (NUM_DIAS_M_S)) * NUM_SAB_S)
                'DSR 100%
                DSR_100 += Utils.TiraCasasDecimais((he_100 / (NUM_DIAS_M_S)) * NUM_SAB_S)

            Next

            Application.DoEvents()

            ' VariaveisGlobais is set to the month before [Shared].Mes, wrapping January to
            ' December of the previous year, before the base is fetched.
            If [Shared].Mes <> 1 Then
                VariaveisGlobais.mes = [Shared].Mes - 1
                VariaveisGlobais.Ano = [Shared].Ano
            Else
                VariaveisGlobais.mes = 12
                VariaveisGlobais.Ano = [Shared].Ano - 1
            End If

            Dim formCalculo = New CalculoForm

            ' Base comes from a new CalculoForm's BASE_DE_CALCULOResc for this employee and item.
            Base = formCalculo.BASE_DE_CALCULOResc(funcionarioAtual, itemAtual, Nothing, Nothing, Nothing)

            JORESP = funcionarioAtual.JORESP
            ' A non-zero JORESP on the employee takes priority as the monthly hours. Otherwise the
            ' function's HorasMensais is used.
            If JORESP <> 0 Then
                HRAS = JORESP
            Else
                ' FirstOrDefault gives Nothing when the function code is not in funcaoList.
                ' Reading HorasMensais then throws, and the Catch shows it with Total
                ' unchanged.
                Dim horasMensais As Decimal = funcaoList.Where(Function(y) y.Codigo = funcionarioAtual.CodigoFuncao).FirstOrDefault.HorasMensais

                HRAS = horasMensais
            End If

            ' The summed hours are divided by 12, however many months the loop ran. For example,
            ' 24 hours becomes 2.
            DSR_50 = Utils.TiraCasasDecimais(DSR_50 / 12)

            Dim DSRN As Decimal
            ' Hourly value at 150%. For example, Base 3000 and HRAS 200 give 15 per hour, and 15 *
            ' 150 / 100 = 22.5, so 2 hours add 45 to Total.
            DSRN = Utils.TiraCasasDecimais(((Base / HRAS) * 150) / 100)
            Total = (DSRN * DSR_50)

            DSR_100 = Utils.TiraCasasDecimais(DSR_100 / 12)

            ' The same hourly value at 200%, 30 in the example above. It is multiplied by the
            ' averaged 100% hours and added to Total.
            DSRN = Utils.TiraCasasDecimais(((Base / HRAS) * 200) / 100)
            Total += (DSRN * DSR_100)

            Dim baseH As Integer
            baseH = (DSR_50 + DSR_100)

        Catch ex As Exception
            ' Any failure, such as a missing calculation record or function, is shown as an error
            ' message. The sub then returns normally.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

End Class

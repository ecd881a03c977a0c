' Validates an employee absence entered on the form, saves it, and then posts its effects as
' monthly payroll entries. The Save click checks required fields and date order, and asks the
' business layer how many stored absences overlap the period. For new entries of type 3 it also
' checks yearly and monthly counts, then builds a Faltas object with AlimentaObjeto and inserts or
' updates it. After a successful save, types 2 and 8 replace earlier monthly entries and post day
' and hour quantities, split between the start and return months when these differ; type 13 goes
' through GravaSuspensao. The saved record is then reloaded, the form returns to its idle layout,
' and FocoNovo is queued to move focus to the New button.
Imports FolhaPagamento.EnumHelper
Imports System.Windows.Forms
Imports Business.[Shared]

Partial Public Class LancamentosFaltasForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each failed check shows a message, focuses the control concerned and exits before anything
    ''' is written, so the order of the checks decides which message the user sees first.
    ''' </summary>
    Private Sub salvarButton_Click(sender As System.Object, e As System.EventArgs) Handles salvarButton.Click
        ' Both are locals, so totalMinutos starts at 0 on every click and only the hour-record
        ' loop further down adds to it.
        Dim totalMinutos As Decimal
        Dim horaDecimal As Decimal

        If Me.codigoTextBox.Text = "" Then
            MsgBox("Campo código do funcionário obrigatório em branco!", vbInformation)
            Me.codigoTextBox.Focus()
            Exit Sub
        End If
        If Me.dataInicioTextBox.Text = "" Then
            MsgBox("Data de início da(s) falta(s) obrigatório!", vbInformation)
            Me.dataInicioTextBox.Focus()
            Exit Sub
        End If
        If Me.dataRetornoTextBox.Text = "" Then
            MsgBox("Data de retorno da(s) falta(s) obrigatório!", vbInformation)
            Me.dataRetornoTextBox.Focus()
            Exit Sub
        End If
        ' The hour fields are required only when the days box holds exactly the text "0"; an empty
        ' days box skips this check.
        If Me.diasTextBox.Text = "0" Then
            If Me.horaInicioTextBox.Text = "" Then
                MsgBox("Hora de Início da(s) falta(s) obrigatório!", vbInformation)
                Me.horaInicioTextBox.Focus()
                Exit Sub
            End If
            If Me.horaRetornoTextBox.Text = "" Then
                MsgBox("Hora de Retorno da(s) falta(s) obrigatório!", vbInformation)
                Me.horaRetornoTextBox.Focus()
                Exit Sub
            End If
        End If

        If Me.tipoFaltaComboBox.Text = "" Then
            MsgBox("Campo tipo da(s) falta(s) obrigatório!", vbInformation)
            Me.tipoFaltaComboBox.Focus()
            Exit Sub
        End If
        ' The two dates are compared after CDate parses them, not as text; on failure the return
        ' box is cleared, so the user must type it again.
        If Me.dataRetornoTextBox.Text <> "" AndAlso CDate(Me.dataRetornoTextBox.Text) < CDate(Me.dataInicioTextBox.Text) Then
            MsgBox("Data de retorno não pode ser menor que a data de início!", vbInformation)
            Me.dataRetornoTextBox.Text = ""
            Me.dataRetornoTextBox.Focus()
            Exit Sub
        End If

        ' Both counts are requested with the raw text of the code and dates; they drive the
        ' overlap checks below.
        Dim contarInicio As Integer = New Business.FaltasBusiness().ContarInicio(Me.codigoTextBox.Text, Me.dataInicioTextBox.Text, Me.dataRetornoTextBox.Text)
        Dim contarRetorno As Integer = New Business.FaltasBusiness().ContarRetorno(Me.codigoTextBox.Text, Me.dataInicioTextBox.Text, Me.dataRetornoTextBox.Text)

        ' An absence being changed is counted by both checks while its stored start or return
        ' still falls in the new period; only the other absences count.
        If Me.operacao = OperacaoNet.Alteracao Then
            ' The start test uses start <= stored start < return, and the return test uses start <
            ' stored return <= return. For example, a period from day 10 to day 15 whose stored
            ' start is day 12 has one start removed from the count. faltas still holds the stored
            ' record here, because AlimentaObjeto only replaces it later.
            If faltas.Inicio >= CDate(dataInicioTextBox.Text) And faltas.Inicio < CDate(dataRetornoTextBox.Text) Then contarInicio -= 1
            If faltas.Retorno > CDate(dataInicioTextBox.Text) And faltas.Retorno <= CDate(dataRetornoTextBox.Text) Then contarRetorno -= 1
        ElseIf Me.operacao <> OperacaoNet.Alteracao And (contarInicio > 1 Or contarRetorno > 1) Then
        End If
        ' This branch shows the message, reloads the record whose start is inicioAnt and stops.
        If contarInicio > 0 Then
            ' Unlike the return-date conflict below, this conflict gives no choice to continue.
            MsgBox("Já existe lançamento de falta com a Data de início entre o período lançado e anterior a data de retorno!", vbInformation)
            Me.faltasList = New Business.FaltasBusiness().GetFaltas(Me.codigoTextBox.Text)
            ' The record is reloaded only when a stored absence starts on inicioAnt.
            Me.faltasList = Me.faltasList.Where(Function(x) x.Inicio = Me.inicioAnt).ToList
            If Me.faltasList.Count > 0 Then
                Me.faltas = Me.faltasList.First

                Me.Carregar(Me.faltas)
            End If
            Me.funcionarioButton.Enabled = True
            Me.principalFrame2.Enabled = False
            Me.Trava(EnumHelper.Botoes.Inicio)
            Exit Sub
        End If

        If contarRetorno > 0 Then
            ' A later stored return is only a warning: Yes carries on with the save, while No
            ' reloads the record started on inicioAnt and also puts operacao back to Nenhum.
            If MsgBox("Existe um lançamento de falta com a data de retorno maior que a data de início deste lançamento. Deseja continuar mesmo assim?", vbQuestion + vbYesNo) = vbNo Then
                Me.faltasList = New Business.FaltasBusiness().GetFaltas(Me.codigoTextBox.Text)
                Me.faltasList = Me.faltasList.Where(Function(x) x.Inicio = Me.inicioAnt).ToList
                If Me.faltasList.Count > 0 Then
                    Me.faltas = Me.faltasList.First

                    Me.Carregar(Me.faltas)
                End If
                Me.operacao = OperacaoNet.Nenhum
                Me.funcionarioButton.Enabled = True
                Me.principalFrame2.Enabled = False
                Me.Trava(EnumHelper.Botoes.Inicio)
                Exit Sub
            End If
        End If

        ' The count checks run only when the operation is not Alteracao. The type is the first
        ' character of the combo text, so an entry reading "3-..." is selected here.
        If Me.operacao <> OperacaoNet.Alteracao Then
            If Mid(Me.tipoFaltaComboBox.Text, 1, 1) = "3" Then
                Dim contabonadaano As Integer = New Business.FaltasBusiness().ContarAbonadaAno(Me.codigoTextBox.Text, Me.dataInicioTextBox.Text)
                ' Under 6 counted in the year, the monthly count decides: any earlier one that
                ' month brings a prompt. At 6 or more, the yearly prompt appears instead; for
                ' example, 5 in the year and 1 in the month gives the monthly prompt.
                ' vbDefaultButton2 makes No the default button.
                If contabonadaano < 6 Then
                    Dim contabonadames As Integer = New Business.FaltasBusiness().ContarAbonadaMes(Me.codigoTextBox.Text, Me.dataInicioTextBox.Text)
                    If contabonadames > 0 Then
                        If MsgBox("Funcionário já utilizou sua abonada do mês. Deseja continuar mesmo assim?", vbQuestion + vbYesNo + vbDefaultButton2, "") = vbNo Then
                            Exit Sub
                        End If
                    End If
                Else
                    ' Ano in this message is the form's year value, not the year typed in
                    ' dataInicioTextBox.
                    If MsgBox("Funcionário já utilizou suas 6 abonadas do ano de " & Ano & ". Deseja continuar mesmo assim?", vbQuestion + vbYesNo + vbDefaultButton2, "") = vbNo Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' For types 2 and 8, a day item must exist when days is not "0", and an hour item when the
        ' hours box is filled; otherwise the save stops before the absence is written. The message
        ' names "27-Falta" for type 2 and "55-Falta-DSR" for type 8.
        If CDbl(Mid(Me.tipoFaltaComboBox.Text, 1, 1)) = 2 Or CDbl(Mid(Me.tipoFaltaComboBox.Text, 1, 1)) = 8 Then
            If Me.diasTextBox.Text <> "0" Then
                Dim RetornoFaltasDias = New Business.FaltasBusiness().VerificarFaltasDiasInjus(Mid(Me.tipoFaltaComboBox.Text, 1, 1))

                If RetornoFaltasDias Is Nothing Then
                    MsgBox("Não foi encontrado nenhum item classificado como " & IIf(CDbl(Mid(Me.tipoFaltaComboBox.Text, 1, 1)) = 2, "27-Falta", "55-Falta-DSR") & " e o campo divisor (aba fórmula) como Dia." & vbCrLf &
                           "Se o item já existe apenas efetue as correções.", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If

            If Me.horaTextBox.Text <> "" Then
                Dim RetornoFaltasHora = New Business.FaltasBusiness().VerificarFaltasHorasInjus()

                If RetornoFaltasHora Is Nothing Then
                    MsgBox("Não foi encontrado nenhum item classificado como " & IIf(CDbl(Mid(Me.tipoFaltaComboBox.Text, 1, 1)) = 2, "27-Falta", "55-Falta-DSR") & " e o campo divisor (aba parâmetros) como Horas/Minutos." & vbCrLf &
                           "Se o item já existe apenas efetue as correções.", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
        End If

        ' The object is rebuilt from the controls only here, after the Alteracao adjustment above
        ' has read the stored start and return from the old faltas.
        Me.faltas = Me.AlimentaObjeto()


        Dim res As Boolean

        If Me.operacao = OperacaoNet.Novo Then
            ' Only new entries are checked for an absence with the same code, digit, type and
            ' start; updates go straight to Update.
            Dim RetornoVerificaFaltas = New Business.FaltasBusiness().VerificaFaltas(Me.faltas.Codigo, Me.faltas.Digito, faltas.TipoFalta, faltas.Inicio)
            If RetornoVerificaFaltas > 0 Then
                MsgBox("Falta já cadastrada!", vbInformation)
                Me.dataInicioTextBox.Focus()
                Exit Sub

            End If
            res = New Business.FaltasBusiness().Insert(Me.faltas)
        Else
            res = New Business.FaltasBusiness().Update(Me.faltas)
        End If

        If res = False Then
            MsgBox("Erro ao salvar!", vbCritical)
        Else
            ' Here the type is the text before the first "-", converted to Integer, so "2-..."
            ' gives 2; the suspension check further down reads the first two characters instead.
            Dim itemfalta As String() = Me.tipoFaltaComboBox.Text.Split("-")
            Dim itemtipofalta As Integer = itemfalta(0)

            If itemtipofalta = 2 Or itemtipofalta = 8 Then
                ' Both item lookups are repeated after the save; here a missing item leaves an
                ' empty code string instead of stopping.
                Dim RetornoFaltasDias = New Business.FaltasBusiness().VerificarFaltasDiasInjus(itemtipofalta)
                Dim RetornoFaltasHora = New Business.FaltasBusiness().VerificarFaltasHorasInjus()

                Dim codvendesdia As String
                Dim codvendeshora As String

                If RetornoFaltasDias Is Nothing Then
                    codvendesdia = ""
                Else
                    codvendesdia = RetornoFaltasDias.CODVENDES
                End If
                If RetornoFaltasHora Is Nothing Then
                    codvendeshora = ""
                Else
                    codvendeshora = RetornoFaltasHora.CODVENDES
                End If

                Dim empresaFaltas = New Business.FirmaBusiness().VerificaFaltas
                ' When RegraFaltas is False, an absence is posted in the month after it occurs;
                ' when it is True, in the same month. For example, a start in December of year Y
                ' gives mes1 13, which rolls over to month 1 of year Y+1.
                Dim RegraFaltas = empresaFaltas.Faltas
                Dim RegraFaltaFinalSemana = empresaFaltas.FaltaFinalSemana
                Dim mes1, ano1, mes2, ano2 As Object

                If RegraFaltas = False Then
                    mes1 = Month(dataInicioTextBox.Text) + 1
                    ano1 = Year(dataInicioTextBox.Text)
                    mes2 = Month(dataRetornoTextBox.Text) + 1
                    ano2 = Year(dataRetornoTextBox.Text)

                    If mes1 = 13 Then
                        mes1 = 1
                        ano1 = ano1 + 1
                    End If
                    If mes2 = 13 Then
                        mes2 = 1
                        ano2 = ano2 + 1
                    End If
                Else
                    mes1 = Month(dataInicioTextBox.Text)
                    ano1 = Year(dataInicioTextBox.Text)
                    mes2 = Month(dataRetornoTextBox.Text)
                    ano2 = Year(dataRetornoTextBox.Text)
                End If

                ' Unless Empresa is 39, earlier entries of this type are deleted for the previous
                ' start and return months before new ones are posted. If any of those stored
                ' months or years is 0, all four fall back to the current Mes and Ano.
                If Empresa <> 39 Then
                    If MesInicioAnt = 0 Or AnoInicioAnt = 0 Or MesRetornoAnt = 0 Or AnoRetornoAnt = 0 Then
                        MesInicioAnt = Mes
                        AnoInicioAnt = Ano
                        MesRetornoAnt = Mes
                        AnoRetornoAnt = Ano
                    End If

                    res = New Business.LancamentoMensalBusiness().DeleteFaltas(Me.codigoTextBox.Text, itemtipofalta, AnoInicioAnt, MesInicioAnt)
                    res = New Business.LancamentoMensalBusiness().DeleteFaltas(Me.codigoTextBox.Text, itemtipofalta, AnoRetornoAnt, MesRetornoAnt)
                End If

                ' The periods are compared as "MM/yyyy" strings. When they differ, only the start
                ' month and the return month receive postings.
                If Convert.ToDateTime(Me.dataInicioTextBox.Text).ToString("MM/yyyy") <> Convert.ToDateTime(Me.dataRetornoTextBox.Text).ToString("MM/yyyy") Then
                    ' DiasDifInicio counts the days from the start date to the 1st of the next
                    ' month; a start on day 28 of a 30-day month gives 3, and DateSerial rolls
                    ' month 13 into January. DiasDifRetorno counts the days from the 1st of the
                    ' return month to the return date, so a return on day 5 gives 4.
                    Dim DiasDifInicio As Long = DateDiff("D", Me.dataInicioTextBox.Text, DateSerial(Year(dataInicioTextBox.Text), Month(dataInicioTextBox.Text) + 1, 1))
                    Dim DiasDifRetorno As Long = DateDiff("D", "01/" & Convert.ToDateTime(Me.dataRetornoTextBox.Text).ToString("MM/yyyy"), Me.dataRetornoTextBox.Text)

                    If DiasDifInicio <> 0 Then
                        If RegraFaltas = False Then
                            ' Month and year are cut from fixed positions in the text, characters
                            ' 4–5 and 7–10, which assumes a dd/MM/yyyy layout.
                            mes1 = CDbl(Mid(Me.dataInicioTextBox.Text, 4, 2)) + 1
                            ano1 = Mid(Me.dataInicioTextBox.Text, 7, 4)

                            If mes1 = 13 Then
                                mes1 = 1
                                ano1 = ano1 + 1
                            End If
                        Else
                            mes1 = Month(dataInicioTextBox.Text)
                            ano1 = Year(dataInicioTextBox.Text)
                        End If

                        ' SomaDias is read for the posting month. When the return month also has
                        ' days, the start-month quantity becomes that sum minus those days; for
                        ' example, a sum of 7 with 4 return days posts 3.
                        Dim SomaDiasInic As Decimal = New Business.FaltasBusiness().SomaDias(Me.codigoTextBox.Text, ano1, mes1, itemtipofalta)

                        Dim DiasInic = IIf(IsNothing(SomaDiasInic), 0, SomaDiasInic)
                        If DiasDifRetorno > 0 Then
                            DiasDifInicio = DiasInic - DiasDifRetorno
                        End If

                        ' Grava Mes Inicial
                        res = New Business.LancamentoMensalBusiness().InsertFaltas(Me.codigoTextBox.Text, Digito, ano1, mes1, codvendesdia, CLng(DiasDifInicio), itemtipofalta)
                    End If

                    ' The return-month part is posted with the same day item code, codvendesdia,
                    ' as the start month.
                    If DiasDifRetorno <> 0 Then
                        If RegraFaltas = False Then
                            mes2 = CDbl(Mid(Me.dataRetornoTextBox.Text, 4, 2)) + 1
                            ano2 = Mid(Me.dataRetornoTextBox.Text, 7, 4)

                            If mes2 = 13 Then
                                mes2 = 1
                                ano2 = ano2 + 1
                            End If
                        Else
                            mes2 = Month(dataRetornoTextBox.Text)
                            ano2 = Year(dataRetornoTextBox.Text)
                        End If

                        ' Grava Mes Retorno
                        res = New Business.LancamentoMensalBusiness().InsertFaltas(Me.codigoTextBox.Text, Digito, ano2, mes2, codvendesdia, CLng(DiasDifRetorno), itemtipofalta)
                    End If
                Else
                    ' Within a single month, one posting month is worked out by the same
                    ' RegraFaltas rule.
                    If RegraFaltas = False Then
                        mes1 = Month(dataInicioTextBox.Text) + 1
                        ano1 = Year(dataInicioTextBox.Text)

                        If mes1 = 13 Then
                            mes1 = 1
                            ano1 = ano1 + 1
                        End If
                    Else
                        mes1 = Month(dataInicioTextBox.Text)
                        ano1 = Year(dataInicioTextBox.Text)
                    End If

                    Dim SomaDias As Decimal = New Business.FaltasBusiness().SomaDias(Me.codigoTextBox.Text, ano1, mes1, itemtipofalta)

                    Dim DiasDif = IIf(IsNothing(SomaDias), 0, SomaDias)

                    If Empresa <> 39 Then
                        If DiasDif <> 0 Then
                            res = New Business.LancamentoMensalBusiness().InsertFaltas(Me.codigoTextBox.Text, Digito, ano1, mes1, codvendesdia, DiasDif, itemtipofalta)

                            ' When the firm's weekend rule is on and VerificaItemFaltas returns
                            ' more than 0, the same days are posted a second time under type 61.
                            If RegraFaltaFinalSemana = True Then
                                Dim SinteticosFaltaSemana = New Business.FaltasBusiness().VerificaItemFaltas

                                If SinteticosFaltaSemana > 0 Then
                                    res = New Business.LancamentoMensalBusiness().InsertFaltas(Me.codigoTextBox.Text, Digito, ano1, mes1, codvendesdia, DiasDif, 61)
                                End If
                            End If
                        End If

                        ' Hour records of this type are summed into one hour posting for
                        ' mes1/ano1, posted under type 27 with the hour item code.
                        Dim horasmulta = New Business.FaltasBusiness().VerificaDescontaHoras(Me.codigoTextBox.Text, itemtipofalta)


                        If horasmulta.Count > 0 Then
                            For Each itemalta In horasmulta
                                ' Only hour records whose start and return both fall in the
                                ' current Mes/Ano are summed. Replacing ":" with "," makes "2:30"
                                ' read as 2,30, and the comma parse depends on culture. totalMinutos starts
                                ' at 0 and accumulates over the loop.
                                If Month(itemalta.Inicio) = Mes And Year(itemalta.Inicio) = Ano And Month(itemalta.Retorno) = Mes And Year(itemalta.Retorno) = Ano Then
                                    horaDecimal = Replace(itemalta.Horas, ":", ",")
                                    ' For example, "2:30" becomes 2,30, which gives 2*60 +
                                    ' 0,30*100 = 150 minutes.
                                    totalMinutos = totalMinutos + Int(horaDecimal) * 60 + (horaDecimal - Int(horaDecimal)) * 100
                                End If
                            Next
                            ' The total is converted back to hours.minutes form: 150 minutes gives
                            ' 2 + 30/100 = 2,30.
                            Dim horas = Int(totalMinutos / 60) + (totalMinutos Mod 60) / 100
                            If totalMinutos > 0 Then
                                res = New Business.LancamentoMensalBusiness().InsertFaltas(Me.codigoTextBox.Text, Digito, ano1, mes1, codvendeshora, horas, 27)
                            End If
                        End If
                    Else
                        ' When Empresa is 39, days are posted in the current Mes/Ano under the
                        ' typed type, and only when VerificaLancamentoFaltas finds no existing
                        ' entry for that item.
                        If DiasDif <> 0 Then
                            Dim VerificaDia = New Business.FaltasBusiness().VerificarFaltasDias(itemtipofalta)
                            If VerificaDia.Count > 0 Then
                                Dim lancado = New Business.LancamentoMensalBusiness().VerificaLancamentoFaltas(Me.codigoTextBox.Text, itemtipofalta, Digito, VerificaDia.CODVENDES)
                                If lancado = 0 Then
                                    res = New Business.LancamentoMensalBusiness().InsertFaltas(Me.codigoTextBox.Text, Digito, Ano, Mes, VerificaDia.CODVENDES, DiasDif, CInt(Mid(Me.tipoFaltaComboBox.Text, 1, 1)))
                                End If
                            Else
                                MsgBox("Não foi encontrado nenhum item com código de tabela Falta ou Falta DSR e fórmula com divisor dia." & vbCrLf &
                                       "Verifique o item Faltas e Faltas DSR.")
                                Exit Sub
                            End If
                        End If
                    End If

                    ' Typed hours are posted in the current Mes/Ano, with ":" turned into ","
                    ' before CDec. When CGFuncao is "1037" or "1016", they are posted without
                    ' looking for an existing entry; otherwise only when none is found.
                    If Me.horaTextBox.Text <> "" Then
                        Dim hrs = Replace(Me.horaTextBox.Text, ":", ",")

                        Dim Sintetico = New Business.FaltasBusiness().VerificarFaltaHora(itemtipofalta)
                        Dim empresaVerifica = New Business.FaltasBusiness().VerificaFuncao(Me.codigoTextBox.Text)
                        If empresaVerifica.CGFuncao = "1037" Or empresaVerifica.CGFuncao = "1016" Then
                            res = New Business.LancamentoMensalBusiness().InsertFaltas(Me.codigoTextBox.Text, Digito, Ano, Mes, Sintetico.CODVENDES, CDec(hrs), CInt(Mid(Me.tipoFaltaComboBox.Text, 1, 1)))
                        Else
                            Dim lancadohr = New Business.LancamentoMensalBusiness().VerificaLancamentoFaltas(Me.codigoTextBox.Text, itemtipofalta, Digito, Sintetico.CODVENDES)
                            If lancadohr = 0 Then
                                res = New Business.LancamentoMensalBusiness().InsertFaltas(Me.codigoTextBox.Text, Digito, Ano, Mes, Sintetico.CODVENDES, CDec(hrs), CInt(Mid(Me.tipoFaltaComboBox.Text, 1, 1)))
                            End If
                        End If

                    End If
                End If
            End If


            ' The suspension type is read from the first two characters, so "13-..." gives 13.
            If (CDbl(Mid(Me.tipoFaltaComboBox.Text, 1, 2)) = 13) Then
                Call GravaSuspensao()
            End If

            ' The saved record is found again by its new start date; First needs at least one
            ' match.
            Me.faltasList = New Business.FaltasBusiness().GetFaltas(Me.codigoTextBox.Text)
            Me.faltasList = Me.faltasList.Where(Function(x) x.Inicio = CDate(Me.dataInicioTextBox.Text)).ToList
            Me.faltas = Me.faltasList.First

            Me.Carregar(Me.faltas)
            Me.operacao = OperacaoNet.Nenhum
            Me.funcionarioButton.Enabled = True
            Me.principalFrame2.Enabled = False
            Me.Trava(EnumHelper.Botoes.Inicio)
            ' BeginInvoke queues FocoNovo to run after this click handler has returned.
            Me.BeginInvoke(New MethodInvoker(AddressOf FocoNovo))
        End If
    End Sub

    ''' <summary>
    ''' The absence on screen, the inverse of Carregar: type, vacation, premium leave, 13th and
    ''' length-of-service combos are stored 1-based; blank dates, days and doctor are Nothing.
    ''' </summary>
    Private Function AlimentaObjeto() As Faltas
        Dim f As New Faltas
        ' Maps a combo to its 1-based position as text: index 0 gives "1", and no selection (-1)
        ' gives Nothing.
        Dim posicao = Function(combo As System.Windows.Forms.ComboBox) If(combo.SelectedIndex < 0, Nothing, CStr(combo.SelectedIndex + 1))
        ' Val reads leading digits only, so an empty code becomes 0.
        f.Codigo = CInt(Val(codigoTextBox.Text))
        f.Digito = Digito
        f.Inicio = If(IsDate(dataInicioTextBox.Text), CDate(dataInicioTextBox.Text), CType(Nothing, Date?))
        f.Retorno = If(IsDate(dataRetornoTextBox.Text), CDate(dataRetornoTextBox.Text), CType(Nothing, Date?))
        ' An empty days box stays Nothing instead of becoming 0.
        f.Dias = If(Trim(diasTextBox.Text) = "", CType(Nothing, Integer?), CInt(Val(diasTextBox.Text)))
        f.HoraInicio = horaInicioTextBox.Text
        f.HoraRetorno = horaRetornoTextBox.Text
        f.Horas = horaTextBox.Text
        f.TipoFalta = posicao(tipoFaltaComboBox)
        f.Especificacao = especificacaoComboBox.Text
        f.IdProfissionalSaude = If(medicoTextBox.Text = "", Nothing, medicoTextBox.Text)
        f.CID = codigoPrimarioTextBox.Text
        f.NomeCID = descricaoPrimarioTextBox.Text
        f.CID1 = codigoSecundarioTextBox.Text
        f.NomeCid1 = descricaoSecundarioTextBox.Text
        f.Ferias = posicao(feriasComboBox)
        ' Unlike the other combos, the premium-leave position is kept as a nullable Integer, not
        ' as text.
        f.LicencaPremio = If(licencaPremioComboBox.SelectedIndex < 0, CType(Nothing, Integer?), licencaPremioComboBox.SelectedIndex + 1)
        f.DecimoTerceiro = posicao(salarioComboBox)
        f.Adicional = posicao(tempoServicoComboBox)
        f.Observacao = observacaoTextBox.Text
        ' These carry the start and type held before editing, which are separate from the values
        ' now on screen.
        f.InicioAnt = inicioAnt : f.TipoFaltaAnt = tipoFaltaAnt
        Return f
    End Function

    ''' <summary>
    ''' A suspension (type 13) is posted as this month's entry of the suspension item (table 75),
    ''' with the absence's days, replacing an earlier suspension entry of the employee.
    ''' </summary>
    Private Sub GravaSuspensao()
        ' When no item is found, nothing is posted, although the absence itself is already saved
        ' by then.
        Dim itemSuspensao As IDictionary(Of String, Object) = New Business.FaltasBusiness().VerificaItemSuspensao()
        If itemSuspensao Is Nothing Then
            MsgBox("Não foi encontrado nenhum item com código de tabela 75 (Suspensão)." & vbCrLf & "Verifique o cadastro de itens.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim lancamento As New Business.LancamentoMensalBusiness
        ' Deleting first means that saving the same suspension again leaves one entry for the
        ' form's Mes/Ano, not two.
        lancamento.DeleteSuspensao(CInt(Val(codigoTextBox.Text)), Digito, Ano, Mes, 75)
        ' Days pass through Val, so an empty days box posts 0.
        lancamento.InsertFaltas(CInt(Val(codigoTextBox.Text)), Digito, Ano, Mes, CStr(itemSuspensao("CODVENDES")), CDec(Val(diasTextBox.Text)), 13)
    End Sub

    ' After a save the New button takes the focus, ready for the next absence.
    Private Sub FocoNovo()
        ' The tool strip takes focus first, and then the New button is selected within it.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

End Class

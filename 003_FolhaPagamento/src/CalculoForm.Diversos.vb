' Part of the payroll calculation form: it values single items for an employee, prepares the
' movement record before a run, starts a run for one employee, prints the run log, and validates
' several input fields. The item routines read shared form state (the current monthly, 13th,
' rescission and fixed entries, TipoCalc, Base, the band and function lists) and write the shared
' Horas and Total, which Grava12 then records. A skipped item raises InconsistenciaCalculo and
' appends a line to calculoTextBox, and RelatorioCalculo later prints that text. calcular sets
' gbtela to "calcular" for the length of the run and hands control to BtCalculoClick. Pressing
' Escape sets canccalc to request that the run stop.
Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Values a procedure-based item only when a current monthly entry exists; otherwise nothing is
    ''' computed or recorded.
    ''' </summary>
    Public Sub falta_procedimento(ByVal funcionarioAtual As Business.Funcionario, ByVal itemAtual As Business.Item)

        If lancamentoMensalAtual IsNot Nothing Then

            ' Runs before the division below, which reads the shared Base.
            BASE_DE_CALCULO(funcionarioAtual, itemAtual)

            'calculo qtd_proc

            If (funcionarioAtual.Qtd_Proc = 0) Then

                ' A zero procedure count would make the division below divide by zero, so the item
                ' is counted as an inconsistency, logged and skipped, and Grava12 is not called.
                InconsistenciaCalculo += 1

                Me.calculoTextBox.Text += vbCrLf & "O item " & itemAtual.Codigo & " - " & itemAtual.DescricaoDetalhada &
                    " não será calculado para o funcionário " & funcionarioAtual.Codigo & "-" & funcionarioAtual.Nome & ". " &
                    "A quantidade de procedimentos, no cadastro do funcionário, não foi informada!" & vbCrLf

                Exit Sub

            End If

            Horas = lancamentoMensalAtual.Horas

            ' Base is split per procedure and multiplied by the entry's hours. Example: Base 3000,
            ' Qtd_Proc 20, Horas 5 gives 3000 / 20 * 5 = 750.
            Total = ((Base / funcionarioAtual.Qtd_Proc) * lancamentoMensalAtual.Horas)

            ' Grava12 takes its figures from the shared Horas and Total set just above.
            Grava12(funcionarioAtual, itemAtual)

        End If

    End Sub


    ''' <summary>
    ''' Utils.SoNumeros returns 0 for a key it rejects, and setting Handled drops that keystroke.
    ''' The month and movement boxes below use the same filter.
    ''' </summary>
    Private Sub AnoIncorpTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles AnoIncorpTextBox.KeyPress
        Dim n As Int16 = Asc(e.KeyChar)
        n = Utils.SoNumeros(n, "")
        If n = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub MesIncorpTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MesIncorpTextBox.KeyPress
        Dim n As Int16 = Asc(e.KeyChar)
        n = Utils.SoNumeros(n, "")
        If n = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub MovtoIncorpTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MovtoIncorpTextBox.KeyPress
        Dim n As Int16 = Asc(e.KeyChar)
        n = Utils.SoNumeros(n, "")
        If n = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub AnoIncorpTextBox_TextChanged(sender As Object, e As EventArgs) Handles AnoIncorpTextBox.TextChanged

        ' The movement box is hidden and emptied on every edit. It reappears only when the typed
        ' competence differs from the current one.
        MvtoIncorpLabel.Visible = False
        MovtoIncorpTextBox.Visible = False
        MovtoIncorpTextBox.Text = ""

        If AnoIncorpTextBox.Text <> "" And MesIncorpTextBox.Text <> "" Then
            ' The check waits for a numeric four-digit year and month, so partly typed input raises no
            ' message.
            If AnoIncorpTextBox.Text.Length = 4 AndAlso IsNumeric(AnoIncorpTextBox.Text) AndAlso IsNumeric(MesIncorpTextBox.Text) Then
                ' A competence later than the current one is refused: either the year is greater,
                ' or the year is the same and the month is greater. Both boxes are then reset to
                ' the current year and month, and setting their Text raises these TextChanged
                ' handlers again.
                If AnoIncorpTextBox.Text > Business.Shared.Ano Or
                        (AnoIncorpTextBox.Text = Business.Shared.Ano And MesIncorpTextBox.Text > Business.Shared.Mes) Then
                    MsgBox("Não é possível incorporar competência posterior!", MsgBoxStyle.Information)
                    AnoIncorpTextBox.Focus()
                    AnoIncorpTextBox.Text = Business.Shared.Ano
                    MesIncorpTextBox.Text = Business.Shared.Mes
                    Exit Sub
                End If

                ' A movement is asked for only when an earlier competence is typed. Example with
                ' current month 5: the same year with month 3 shows the box, month 5 keeps it
                ' hidden, and month 0 keeps it hidden in any year.
                If (AnoIncorpTextBox.Text <> Business.Shared.Ano And MesIncorpTextBox.Text > 0) Or
                    (AnoIncorpTextBox.Text = Business.Shared.Ano And ((MesIncorpTextBox.Text > 0 AndAlso
                        MesIncorpTextBox.Text <> Business.Shared.Mes))) Then

                    MvtoIncorpLabel.Visible = True
                    MovtoIncorpTextBox.Visible = True
                End If

            End If
        End If
    End Sub

    Private Sub MesIncorpTextBox_TextChanged(sender As Object, e As EventArgs) Handles MesIncorpTextBox.TextChanged

        MvtoIncorpLabel.Visible = False
        MovtoIncorpTextBox.Visible = False
        MovtoIncorpTextBox.Text = ""

        If AnoIncorpTextBox.Text <> "" And MesIncorpTextBox.Text <> "" Then
            If AnoIncorpTextBox.Text.Length = 4 AndAlso IsNumeric(AnoIncorpTextBox.Text) AndAlso IsNumeric(MesIncorpTextBox.Text) Then
                ' Same future-competence check as in the year handler, but here focus returns to
                ' the month box.
                If AnoIncorpTextBox.Text > Business.Shared.Ano Or
                        (AnoIncorpTextBox.Text = Business.Shared.Ano And MesIncorpTextBox.Text > Business.Shared.Mes) Then
                    MsgBox("Não é possível incorporar competência posterior!", MsgBoxStyle.Information)
                    MesIncorpTextBox.Focus()
                    AnoIncorpTextBox.Text = Business.Shared.Ano
                    MesIncorpTextBox.Text = Business.Shared.Mes
                    Exit Sub
                End If

                If (AnoIncorpTextBox.Text <> Business.Shared.Ano And MesIncorpTextBox.Text > 0) Or
                   (AnoIncorpTextBox.Text = Business.Shared.Ano And ((CInt(MesIncorpTextBox.Text) > 0 AndAlso
                       MesIncorpTextBox.Text <> Business.Shared.Mes))) Then

                    MvtoIncorpLabel.Visible = True
                    MovtoIncorpTextBox.Visible = True

                Else

                    ' The else branch is reached when the month is 0 in any year, or when the
                    ' typed competence equals the current one. A literal "0" is replaced by the
                    ' current month, and this replacement exists only in the month handler.
                    If MesIncorpTextBox.Text = "0" Then
                        MesIncorpTextBox.Text = Business.Shared.Mes
                    End If

                End If

            End If
        End If
    End Sub

    Private Sub dataPagamentoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataPagamentoTextBox.KeyDown
        ' Enter moves on to the closing date, so the dates can be filled from the keyboard.
        If e.KeyCode = Keys.Enter Then
            dataFechamentoTextBox.Focus()
        End If
    End Sub

    Private Sub tipoCalculoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipoCalculoButton.Click
        ' Opens the calculation-type lookup as a modal dialog and reads its Codigo after it
        ' closes.
        Dim tela As PesquisaTipoCalculoForm = New PesquisaTipoCalculoForm
        Dim result = tela.ShowDialog()
        If (tela.Codigo IsNot Nothing) Then
            ' Only a non-empty code overwrites the box, so closing the lookup without a choice
            ' keeps the previous value.
            If (tela.Codigo <> "") Then
                tipoCalculoTextBox.Text = tela.Codigo
            End If
        End If
        tela.Dispose()
        ' Focus goes back to the type box when it is still empty after the lookup.
        If (tipoCalculoTextBox.Text = "") Then
            tipoCalculoTextBox.Focus()
        Else

        End If
    End Sub

    Private Sub dataFechamentoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataFechamentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter first moves focus to the toolbar and then selects the calculate button, so a
            ' following Enter or Space can start the run.
            botoesToolStrip.Focus()
            calcularButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Values an item from the employee's salary band. An entry for the current calculation type
    ''' takes priority: hours x band value. Otherwise the employee's fixed entry decides. Grava12
    ''' records the result on every path except a missing reference value or salary band.
    ''' </summary>
    Public Sub SALARIO_DIA(ByVal funcionarioAtual As Business.Funcionario, ByVal itemAtual As Business.Item)

        'Sub-rotina criada para calcular as horas trabalhadas

        Dim lancamento As Integer = 0

        ' The band code is trimmed before lookup so that padded codes still match
        ' faixaSalarialList.
        fxSal = Trim(funcionarioAtual.FxsAL)

        Dim fx = faixaSalarialList.FirstOrDefault(Function(x) x.Codigo = fxSal)

        ' A blank or unknown band code is counted as an inconsistency and the item is skipped.
        If fx Is Nothing Then
            InconsistenciaCalculo += 1
            Me.calculoTextBox.Text += vbCrLf & "O item " & itemAtual.Codigo & " - " & itemAtual.DescricaoDetalhada &
                " não será calculado para o funcionário " & funcionarioAtual.Codigo & "-" & funcionarioAtual.Nome & ". " &
                "A faixa salarial '" & fxSal & "' não foi encontrada!" & vbCrLf
            Exit Sub
        End If

        Valor = fx.Valor

        ' A null Anos or Porcentagem in the band becomes 0.
        FXANOS = CDec(IIf(fx.Anos IsNot Nothing, fx.Anos, 0))

        FXPORC = CDec(IIf(fx.Porcentagem IsNot Nothing, fx.Porcentagem, 0))

        ' Reset so that figures from the previously valued item cannot reach Grava12 when no
        ' branch below sets them.
        Total = 0
        Horas = 0

        'verifica qual tipo de calculo
        If TipoCalc = "D" Then
            lancamento = IIf(lancamento13Atual IsNot Nothing, 1, 0)
        ElseIf TipoCalc = "REC" Then
            lancamento = IIf(lancamentoRescisorioAtual IsNot Nothing, 1, 0)
        Else
            lancamento = IIf(lancamentoMensalAtual IsNot Nothing, 1, 0)
        End If

        If lancamento > 0 Then

            If TipoCalc = "D" Then
                Horas = lancamento13Atual.Horas
            ElseIf TipoCalc = "REC" Then
                Horas = lancamentoRescisorioAtual.Horas
            Else
                Horas = lancamentoMensalAtual.Horas
            End If

            ' Example: 10 hours with a band value of 25 gives a Total of 250.
            Total = Horas * Valor

        Else

            ' With no entry and no fixed entry, Horas and Total stay 0 and Grava12 still records
            ' the item.
            If lancamentoFixoAtual IsNot Nothing Then

                If (lancamentoFixoAtual.Classe = "H") Then

                    ' Fixed hours from the employee. For the 13th they are prorated by
                    ' mesesProporcional13: 120 hours over 6 months gives 120 / 12 * 6 = 60.
                    If (lancamentoFixoAtual.Tipo = "FI") Then
                        Horas = lancamentoFixoAtual.Valor
                        If (TipoCalc = "D") Then
                            Horas = (Horas / 12) * mesesProporcional13

                        End If
                        Total = Valor * Horas

                    End If

                    ' For the firm-fixed type the item's reference value is used in place of
                    ' hours, and Horas is set back to 0 so no quantity is recorded.
                    If (lancamentoFixoAtual.Tipo = "FF") Then

                        If (itemAtual.ValorReferencia IsNot Nothing) Then
                            Total = Valor * itemAtual.ValorReferencia

                        Else
                            Total = 0
                            MsgBox("Confira o fixo de firma do item " & itemAtual.Codigo & " e o lançamento fixo do funcionário " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". O cálculo não será efetuado. ")
                            Exit Sub
                        End If
                        Horas = 0

                    End If

                End If

                ' Class "V" takes the amount directly, without the band value. A missing reference
                ' value gives 0 here instead of stopping. Classes other than "H" and "V" leave
                ' Total at 0.
                If (lancamentoFixoAtual.Classe = "V") Then
                    If (lancamentoFixoAtual.Tipo = "FI") Then
                        Total = lancamentoFixoAtual.Valor
                    End If
                    If (lancamentoFixoAtual.Tipo = "FF") Then
                        Total = itemAtual.ValorReferencia.GetValueOrDefault()
                    End If
                End If


            End If

        End If

        Grava12(funcionarioAtual, itemAtual)

    End Sub

    ''' <summary>
    ''' Hides the progress labels and rewinds the progress bar. It returns False on its only path.
    ''' </summary>
    Public Function cancelacalculo()
        lblF.Visible = False
        tempoLabel.Visible = False
        calculandoLabel.Visible = False
        funcionarioProgressBar.Position = 0
        Return False
    End Function


    Public Sub calcular(ByVal Ano As Integer, ByVal mes As Integer, ByVal Chapa As Long, Optional ByVal Item As Integer? = Nothing, Optional ByVal apagar_tb As Boolean = False)

        ' Stores the employee code in the shared field read during the run.
        codigoFuncionarioGlobal = Chapa

        gbtela = "calcular"
        'apagar_tb para quando um tb está sendo usado por outros usuarios e não foi apagado
        If Not apagar_tb Then
            ' gera_tab is skipped when apagar_tb is True. Its outcome goes to the shared result
            ' field.
            result = (New Business.CalculoBusiness).gera_tab(Ano, mes)
        End If

        ' When gbtela_aux is "ccalculo", the employee box keeps its contents instead of being set
        ' to Chapa.
        If gbtela_aux <> "ccalculo" Then
            funcionarioTextBox.Text = Chapa
        End If

        BtCalculoClick()

        ' The "calcular" flag lasts only while BtCalculoClick runs.
        gbtela = ""


    End Sub

    Private Sub decimoTerceiroRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles decimoTerceiroRadioButton.CheckedChanged

    End Sub

    Private Sub porcentagemTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles porcentagemTextBox.Validating
        If porcentagemTextBox.Text <> "" Then
            ' A filled percentage is rewritten with two decimal places when the box is validated.
            porcentagemTextBox.Text = FormatNumber(porcentagemTextBox.Text, 2)
        End If
    End Sub

    Private Sub mesTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mesTextBox.LostFocus
        If mesTextBox.Text <> "" Then
            ' A month count above 12 is rejected: the box is cleared and focus returns to it.
            If Convert.ToInt32(mesTextBox.Text) > 12 Then
                MsgBox("Quantidade de meses inválida!", MsgBoxStyle.Information)
                mesTextBox.Select()
                mesTextBox.Clear()
            End If
        End If
    End Sub

    Public Function VerificaAbertura()
        ' Returns True when at least one CalculoForm is in Application.OpenForms.
        If (From frm As CalculoForm In Application.OpenForms.OfType(Of CalculoForm)()).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub RelatorioCalculo()

        Try
            ' Loads the summary template from a fixed path, registers the firm data and the user
            ' name, and copies the run log and the calculation-type description into the report's
            ' named text components before compiling and showing it. Any exception on the way,
            ' including a missing template, shows the same not-found message.
            Dim report As Stimulsoft.Report.StiReport = New Stimulsoft.Report.StiReport
            Dim dt As Business.Firma = New Business.FirmaBusiness().GetFirma()
            report.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_CalculoResumo.mrt")
            report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
            report.RegData("Firma", dt)
            Dim calculoText As Stimulsoft.Report.Components.StiText = CType(report.GetComponentByName("calculoText"), Stimulsoft.Report.Components.StiText)
            Dim tipoCalculoDescricaoText As Stimulsoft.Report.Components.StiText = CType(report.GetComponentByName("tipoCalculoDescricaoText"), Stimulsoft.Report.Components.StiText)
            CType(calculoText, Stimulsoft.Report.Components.StiSimpleText).Text.Value = Me.calculoTextBox.Text
            CType(tipoCalculoDescricaoText, Stimulsoft.Report.Components.StiSimpleText).Text.Value = Me.tipoCalculoDescricaoTextBox.Text
            report.Compile()
            report.Show()
        Catch ex As Exception
            MsgBox("Não foi encontrado o relatório de resumo do cálculo!" & vbNewLine & vbNewLine & "Contate o Suporte da MILELOR Sistemas.", MsgBoxStyle.Critical, "Resumo do Cálculo")
        End Try
    End Sub

    Private Sub funcionarioTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioTextBox.LostFocus
        If funcionarioTextBox.Text <> "" Then
            ' Entering an employee code unticks the all-employees option so the run targets that
            ' one employee.
            todosCheckBox.CheckState = CheckState.Unchecked
        End If
    End Sub

    Public Function MovimentoCria(ByVal DataPagamento As String, ByVal DataFechamento As String, ByVal TipoCalculo As Integer, ByVal Trabalhadores As Integer) As Boolean
        'Cria movimento caso não exista ou atualiza os dados informados de data e qtde trabalhadores
        Try
            Dim j, verifica As Object

            ' Type 10 is blocked while VerificaMovimentoTipocalculo11 returns a record, and type
            ' 11 is blocked while VerificaMovimentoTipocalculo10 returns one. Either case returns
            ' False before any movement is written.
            If TipoCalculo = 10 Then
                verifica = New Business.MovimentoBusiness().VerificaMovimentoTipocalculo11()
                If verifica IsNot Nothing Then j = verifica.movto
                If verifica IsNot Nothing Then
                    MsgBox("Para calcular a folha mensal é necessário encerrar o Adiantamento no(s) movimento(s) diferente de 99.", MsgBoxStyle.Information, "Folha de Pagamento")
                    Return False
                End If
            End If

            If TipoCalculo = 11 Then
                verifica = New Business.MovimentoBusiness().VerificaMovimentoTipocalculo10()
                If verifica IsNot Nothing Then j = verifica.movto
                If verifica IsNot Nothing Then
                    MsgBox("Para calcular Adiantamento Salarial a folha mensal não pode estar encerrada.", MsgBoxStyle.Information, "Folha de Pagamento")
                    Return False
                End If
            End If

            'PortalTransparencia
            Dim PortalTransparencia As Object = 0
            Dim DificuldadeTransp As Object = New Business.MovimentoBusiness().VerificaMovimentoTransp(TipoCalculo)
            If Not IsNothing(DificuldadeTransp) Then
                If (DificuldadeTransp.PortalTransparencia = True) Then
                    PortalTransparencia = 1
                Else
                    PortalTransparencia = 0
                End If

            End If

            'diferença dissidio
            Dim diferencaDissidio As Object = 0
            ' The checkbox's CheckState itself, not a Boolean, is passed to the insert and update
            ' calls below.
            diferencaDissidio = diferencaDissidioCheckBox.CheckState

            ' Zero means no movement of this type exists. A movement with a null type is then
            ' updated, or a new one is inserted if none exists either. A non-zero result updates
            ' the existing movement through UpdateMov.
            verifica = New Business.MovimentoBusiness().VerificaMovimento(TipoCalculo)

            If verifica = 0 Then
                verifica = New Business.MovimentoBusiness().VerificaMovimentoTipocalculoNull()

                If verifica = 0 Then
                    Dim c = New Business.MovimentoBusiness().InsertMovimento(DataFechamento, DataPagamento, Trabalhadores, TipoCalculo, diferencaDissidio)
                Else
                    Dim c = New Business.MovimentoBusiness().UpdateMovimento(TipoCalculo, DataFechamento, DataPagamento, Trabalhadores, diferencaDissidio)
                End If
            Else
                result = New Business.MovimentoBusiness().UpdateMov(TipoCalculo, DataFechamento, DataPagamento, Trabalhadores, diferencaDissidio)
            End If

            ' The id is kept in the shared IdMovimento field, which BasesItem uses as its key.
            IdMovimento = New Business.MovimentoBusiness().GetIdMovimento(TipoCalculo)

            Return True
        Catch ex As Exception
            ' Any exception makes the method return False without a message.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Monthly hours are resolved in order: employee CargaHoraria, then the function's
    ''' HorasMensais, then the company's HorasMensais, and finally 0. Any exception leaves the
    ''' function with the Decimal default of 0.
    ''' </summary>
    Public Function busca_horas_mensais(ByVal funcionarioAtual As Business.Funcionario) As Decimal

        'Function busca horas mensais
        'Procurar as horas mensais onde o movimento é 01 - Mensal
        'Funcionario 01 - Horas Mensais
        '   Função 02 - Horas Mensais  - dias uteis + repouso semanal
        '       Empresa 03 - Horas Mensais - igual a função

        Try

            'verifica se funcionário tem horas mensais
            If (funcionarioAtual.CargaHoraria > 0) Then
                busca_horas_mensais = funcionarioAtual.CargaHoraria
                Exit Function
            Else
                'verifica se funcionario recebe comissionada
                If (funcionarioAtual.CalculaComissionada = True) Then
                    ' CodFuncao is a shared field. For a pensão judicial employee who is not
                    ' commissioned it is not assigned here and keeps its prior value.
                    CodFuncao = funcionarioAtual.FuncaoComissao
                Else
                    If (funcionarioAtual.PensaoJudicial <> True) Then
                        If funcionarioAtual.CGFUNCAO IsNot Nothing Then
                            CodFuncao = funcionarioAtual.CGFUNCAO
                        Else
                            ' Without a function code the employee is logged as not calculated,
                            ' counted as an inconsistency and given 0 hours.
                            Me.calculoTextBox.Text += vbCrLf & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Não foi encontrado função cadastrada. " &
                            "Cálculo Não Efetuado!" & vbCrLf
                            InconsistenciaCalculo += 1
                            busca_horas_mensais = 0
                            Exit Function
                        End If
                    End If
                End If

                'verifica se função tem horas mensais diferente de 0
                Dim funcao As Business.Funcao = funcaoList.Where(Function(x) x.Codigo = CodFuncao).FirstOrDefault

                ' If no function matches CodFuncao, reading HorasMensais raises an exception,
                ' which the Catch turns into a return of 0.
                If funcao.HorasMensais > 0 Then
                    busca_horas_mensais = funcao.HorasMensais
                Else


                    'caso não encontre horas mensais na função, segue:
                    If empresa.HorasMensais > 0 Then
                        busca_horas_mensais = empresa.HorasMensais
                    Else
                        busca_horas_mensais = 0
                    End If

                End If
            End If




        Catch ex As Exception
            Exit Function
        End Try


    End Function

    Private Sub CalculoForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Confirming only sets canccalc; nothing in this handler stops a run.
            If MsgBox("Deseja cancelar o cálculo?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Nothing) = MsgBoxResult.Yes Then
                canccalc = True
            End If

        End If

    End Sub

    Public Sub BasesItem(ByVal ItemBase As Integer, ByVal Horas As Decimal, ByVal Valor As Decimal, ByVal GravaIRRFBase As Int32, ByVal funcionario As Business.Funcionario, ByVal itemAtual As Business.Item)
        Dim j As Integer = 0
        Dim result As Boolean

        ' The lookup is keyed by the current IdMovimento, employee, item and base item, so
        ' MovimentoCria must have set IdMovimento first.
        j = New Business.BasesItemBusiness().GetBasesItem(IdMovimento, funcionario.Codigo, itemAtual.Codigo, ItemBase)

        ' Existing rows are deleted only when GravaIRRFBase is 0. With any other value they stay
        ' in place and the insert below adds a row beside them.
        If (j > 0 And GravaIRRFBase = 0) Then
            result = New Business.BasesItemBusiness().DeleteBasesItem(IdMovimento, funcionario.Codigo, itemAtual.Codigo, ItemBase)
        End If

        result = New Business.BasesItemBusiness().InserirBasesItem(IdMovimento, funcionario.Codigo, itemAtual.Codigo, ItemBase, Horas, Valor)

    End Sub


End Class

' Handles the buttons of the termination calculation form: the calculate button drives the whole
' rescission run, and two other buttons open dialogs for variable entries and for viewing
' calculations. The calculate flow loads the employee and reference data into form-level fields,
' validates the inputs and asks the user to confirm, then creates the pay movement. It then
' removes any previous calculation, runs CalculoForm.Calculo and CalculaValores, and finally
' stores the rescission record and refreshes the movement. Trava locks the form during the run,
' and every exit path after locking unlocks it, including the Catch.
Imports Business

Partial Public Class CalculoRescisaoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every abort is an Exit Sub, so nothing is written before the movement is created. All data
    ''' is loaded before the inputs are checked, so that loading runs even when validation later
    ''' fails.
    ''' </summary>
    Private Sub calcularButton_Click(sender As Object, e As EventArgs) Handles calcularButton.Click
        Try
            Dim calculoForm As New CalculoForm

            Dim funcionario As New Funcionario
            Dim planoSaude As New PlanoSaude

            empresa = (New EmpresaBusiness).GetLast
            firma = (New FirmaBusiness).GetFirma
            funcionario = (New FuncionarioBusiness).GetFuncionario(codigoTextBox.Text)
            ' Wraps the single employee in a list because CalculaValores takes a list of
            ' employees.
            funcionarioList = New List(Of Funcionario) From {
                    funcionario
                }

            'Carrega Dados que vem do SC do Cálculo do funcionario
            If funcionario IsNot Nothing Then
                lancamentoMensalList = (New LancamentoMensalBusiness).ListFuncionario(funcionario)
                lancamentoFixoList = (New LancamentoFixoBusiness).ListFuncionario(funcionario.Codigo)
                afastamentoList = (New AfastamentoBusiness).List(funcionario.Codigo)
                advertenciasList = (New AdvertenciasBusiness).List(funcionario.Codigo)
            Else
                ' Empty lists replace the previous click's data, so a missing employee never
                ' carries over stale entries.
                lancamentoMensalList = New List(Of LancamentoMensal)
                lancamentoFixoList = New List(Of LancamentoFixo)
                afastamentoList = New List(Of Afastamento)
                advertenciasList = New List(Of Advertencias)
            End If

            'Carrega Dados que NÃO vem do SC do Cálculo do funcionario
            bloqueioList = (New BloqueioBusiness).List
            baseCalculoList = (New BaseCalculoreciBusiness).List
            secaoList = (New SecaoBusiness).List
            funcaoList = (New FuncaoBusiness).List
            planoSaude = (New PlanoSaudeBusiness).Get
            faixaSalarialList = (New FaixaSalarialBusiness).List

            ' Blocks the empty case before CInt runs. A non-numeric value still throws in CInt and
            ' ends in the Catch message.
            If tipoCalculoTextBox.Text = "" Then
                MsgBox("Tipo de cálculo inválido.", MsgBoxStyle.Information)
                tipoCalculoTextBox.Focus()
                Exit Sub
            Else
                IdMovimento = (New MovimentoBusiness).GetIdMovimento(CInt(tipoCalculoTextBox.Text))

            End If

            If funcionario Is Nothing Then
                MsgBox("Funcionário não encontrado.", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                Exit Sub
            End If


            Dim Id As Integer
            Dim compare As Object
            ' When the box is unchecked, DeletaCalculo later also removes the monthly payroll
            ' calculation, so the user must confirm here first.
            If manterCalculoMesCheckBox.Checked = False Then
                Dim BuscaMensal As Integer = New CalculoBusiness().VerificaCalculoMensal(funcionario.Codigo)
                If BuscaMensal > 0 Then
                    If MsgBox("!!!ATENÇÃO!!! " & vbCrLf & vbCrLf & "O Funcionário " & funcionario.Codigo & " contém cálculo na Folha Mensal. " & vbCrLf & "Se continuar, o cálculo mensal será excluído e apenas a Rescisão será mantida. " & vbCrLf & "Para manter o cálculo mensal deste funcionário, NÃO CONTINUE e marque a opção na tela de cálculo rescisório. " & vbCrLf & " " & vbCrLf & "Deseja continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
                End If
            End If

            ' Empty payment and closing dates default to today's short date string before they
            ' reach MovimentoCria.
            If dataPagamentoTextBox.Text = "" Then
                dataPagamentoTextBox.Text = Now.ToShortDateString
            End If

            If dataFechamentoTextBox.Text = "" Then
                dataFechamentoTextBox.Text = Now.ToShortDateString
            End If

            ' MovimentoEmpenho returns an object. Getting a date back means commitments already
            ' exist for this calculation type, which blocks the run.
            compare = (New MovimentoBusiness).MovimentoEmpenho(" and IdTipoCalculo = " & CInt(tipoCalculoTextBox.Text) & "")

            If IsDate(compare) Then
                MsgBox("Os empenhos já foram gerados para este tipo de cálculo no movimento. " & vbCrLf & vbCrLf & " Não é possível efetuar a operação.", MsgBoxStyle.Information, "Folha de Pagamento")
                Exit Sub
            End If

            Id = 0

            Dim responseMov As Boolean
            If tipoCalculoTextBox.Text <> "" Then
                ' MovimentoCria returning False aborts the run before any deletion or calculation
                ' happens.
                responseMov = calculoForm.MovimentoCria(dataPagamentoTextBox.Text, dataFechamentoTextBox.Text, CInt(tipoCalculoTextBox.Text), Id)
                If responseMov = False Then
                    Exit Sub
                End If
            End If


            Dim response As Boolean
            response = Verificando(funcionario)

            If response = False Then
                Exit Sub
            End If

            ' Records the form's selections into marcacao, which is handed to both Calculo and
            ' CalculaValores below.
            GravaMarcacao()

            ' Items filtered out by the selection button for this form's name are skipped. For
            ' example, 3 filtered items produce a prompt saying 3 items will not be calculated.
            Dim selecaoCol = (New SelecaoItemBusiness).List(Me.Name)
            Dim selecaoItemList As List(Of Integer) = (From x In selecaoCol Select x.Item).ToList
            If selecaoItemList.Count > 0 Then
                If MsgBox(selecaoItemList.Count & " itens não serão calculados devido ao filtro no botão seleção. Deseja continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub


            End If

            ' Clears the earlier calculation for this employee and movement before recalculating.
            ' The checkbox state decides whether the monthly calculation survives.
            Dim result As Boolean = (New CalculoBusiness).DeletaCalculo(funcionario.Codigo, manterCalculoMesCheckBox.CheckState, IdMovimento)

            ' Disables the form and shows the wait cursor. The Catch calls Trava(False) so that a
            ' failed calculation does not leave the form locked.
            Trava(True)

            'Cálculo
            With calculoForm
                ' "REC" marks this run as a rescission for CalculoForm.
                .TipoCalc = "REC"
                .IdTipoCalculo = CShort(tipoCalculoTextBox.Text)
                .lancamentoMensalList = lancamentoMensalList
                .lancamentoFixoList = lancamentoFixoList
                .afastamentoList = afastamentoList
                .advertenciasList = advertenciasList
                .bloqueioList = bloqueioList
                .baseCalculoList = baseCalculoList
                .secaoList = secaoList
                .funcaoList = funcaoList
                .faixaSalarialList = faixaSalarialList
                '--- Lei 14020
                .empresa = empresa
                .CalculoRescisaoForm = marcacao

                .covid19 = New CalculoBusiness().LeiCovid19

                .Calculo(funcionario)
            End With

            ' Runs after Calculo so that it works on the values just produced.
            calculoForm.VerNegativo(funcionario)

            ' Fills the on-screen totals. baseCalculoFinsRescTextBox, which is read below, is
            ' among the values it sets.
            CalculaValores("REC", funcionario, gbtela, firma, funcionarioList, False, False, 0, baseCalculoList, funcaoList, empresa, itemList, CShort(tipoCalculoTextBox.Text), marcacao)
            Trava(False)

            ' Looks up the rescission for the current Business.Shared year and month. A result of
            ' 0 means the calculation produced no rescission.
            Id = New CalculoBusiness().VerificaRescisao(funcionario.Codigo, Business.Shared.Ano, Business.Shared.Mes)

            If Id = 0 Then
                MsgBox("Cálculo para funcionário(a) não efetuado!", MsgBoxStyle.Information)
            Else
                ' Stores the rescission using the base and the previous-month remuneration shown
                ' on screen, then shows the base with 2 decimals.
                result = (New CalculoBusiness).DeleteInsertTbRescisao(funcionario.Codigo, funcionario.Digito, baseCalculoFinsRescTextBox.Text, remMesAntAfastTextBox.Text)
                baseCalculadaTextBox.Text = FormatDecimal(baseCalculoFinsRescTextBox.Text, 2)
                Dim marcaRescisao As Integer = New CalculoBusiness().VerificaRescisao(codigoTextBox.Text, Business.Shared.Ano, Business.Shared.Mes)
                If marcaRescisao > 0 Then
                    ' Records the keep-monthly-calculation choice as 1 when checked and 0
                    ' otherwise.
                    If manterCalculoMesCheckBox.CheckState = CheckState.Checked Then
                        result = (New CalculoBusiness).UpdateRescisaoMantercalculo(funcionario.Codigo, 1)
                    Else
                        result = (New CalculoBusiness).UpdateRescisaoMantercalculo(funcionario.Codigo, 0)
                    End If

                End If
                ' Calls MovimentoCria a second time, now passing the count of calculated
                ' rescissions as Id instead of 0.
                Id = New CalculoBusiness().GetCalculadoRescicao().Count
                calculoForm.MovimentoCria(dataPagamentoTextBox.Text, dataFechamentoTextBox.Text, CInt(tipoCalculoTextBox.Text), Id)
                MsgBox("Rescisão calculada com sucesso.", MsgBoxStyle.Information)
            End If


        Catch ex As Exception
            Trava(False)
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A value of True disables the form and shows the wait cursor. False re-enables it and
    ''' restores the arrow cursor.
    ''' </summary>
    Sub Trava(ByVal tr As Boolean)
        Me.Enabled = Not tr
        If tr = True Then
            Me.Cursor = Cursors.WaitCursor
        Else
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub lancamentosButton_Click(sender As Object, e As EventArgs) Handles lancamentosButton.Click
        Try
            Dim lancamentoVariavelForm As New LancamentosVariaveisForm
            lancamentoVariavelForm.TipoCalc = "REC"
            ' Preloads the employee only when a code has been typed. A non-numeric code throws and
            ' is shown by the Catch.
            If codigoTextBox.Text <> "" Then lancamentoVariavelForm.chapa = CInt(codigoTextBox.Text)
            Dim DialogResult As System.Windows.Forms.DialogResult = lancamentoVariavelForm.ShowDialog()
            If lancamentoVariavelForm.chapa <> 0 Then
            End If
            ' The dialog is disposed explicitly after ShowDialog returns, because a dialog shown
            ' with ShowDialog is not disposed when it closes.
            lancamentoVariavelForm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub consultarButton_Click(sender As Object, e As EventArgs) Handles consultarButton.Click
        Try
            Dim consultaCalculo As New ConsultaCalculoForm
            ' CShort throws on an empty or non-numeric type, so the consultation opens only after
            ' a valid calculation type has been entered.
            consultaCalculo.IDTipoCal = CShort(tipoCalculoTextBox.Text)
            If codigoTextBox.Text <> "" Then consultaCalculo.CodigoFuncionario = CInt(codigoTextBox.Text)
            Dim DialogResult As System.Windows.Forms.DialogResult = consultaCalculo.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
End Class

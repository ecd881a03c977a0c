Imports Business

''' <summary>
''' Saving on each of the three tabs: the EPI register, its handout to employees (usage) and the
''' stock movements (entries and issues).
''' </summary>
Partial Public Class EquipamentoProtecaoIndividualForm

    ''' <summary>
    ''' Each tab index selects one branch: 0 saves the register, 1 saves the usage rows and 2 saves
    ''' a stock movement. Validation failures return at once, and the Boolean results of the
    ''' business calls decide whether the error message or the Trava call ends the method.
    ''' </summary>
    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        ' Starting at True means a branch whose calls all succeed, or a branch with no rows to
        ' insert, counts as saved.
        Dim ok As Boolean = True

        If Me.TabControl1.SelectedIndex = 0 Then
            If String.IsNullOrEmpty(descricaoCadastroCodigoTextBox.Text.Trim) Then
                MsgBox("Campo Descrição é obrigatório.")
                descricaoCadastroCodigoTextBox.Focus()
                Exit Sub
            End If
            epi = AlimentaObjeto()
            ' Any operacao other than Novo updates. Here ok is overwritten rather than combined,
            ' because only one call is made.
            If operacao = EnumHelper.OperacaoNet.Novo Then ok = (New EPIBusiness).Insert(epi) Else ok = (New EPIBusiness).Update(epi)
        End If

        If Me.TabControl1.SelectedIndex = 1 Then
            If String.IsNullOrEmpty(codigoEpiTextBox.Text.Trim) Or String.IsNullOrEmpty(descricaoCodigoEpiTextBox.Text.Trim) Then
                MsgBox("Codigo epi não informado.")
                codigoEpiTextBox.Focus()
                Exit Sub
            End If
            Dim lista As List(Of PesquisaUsoEpi) = AlimentaObjetoUsoEpi()
            If lista.Count = 0 Then
                MsgBox("Selecione os funcionários que utilizam o EPI.")
                selecionarButton.Focus()
                Exit Sub
            End If
            ' The grid is the handout: an edit rewrites the rows of this usage code and EPI.
            If operacao = EnumHelper.OperacaoNet.Alteracao Then Call New PesquisaUsoEpiBusiness().Delete(CInt(codigoUsoTextBox.Text.Trim), CInt(codigoEpiTextBox.Text.Trim))
            ' A row is inserted only when ContarUsoEpi returns 0, so rows already stored are
            ' skipped and do not count as failures. VB's And does not short-circuit, so later rows
            ' are still inserted after an earlier failure.
            For Each usoEpi In lista
                If (New PesquisaUsoEpiBusiness).ContarUsoEpi(usoEpi) = 0 Then ok = (New PesquisaUsoEpiBusiness).Insert(usoEpi) And ok
            Next
        End If

        If Me.TabControl1.SelectedIndex = 2 Then
            If tipoMovimentacaoComboBox.SelectedIndex = -1 Then
                MsgBox("Selecione o tipo de movimentação.")
                tipoMovimentacaoComboBox.Focus()
                Exit Sub
            End If
            ' Checking IsDate here keeps the CDate below from throwing on the date text.
            If Not IsDate(dataMovimentacaoTextBox.Text) Then
                MsgBox("Data da movimentação inválida.")
                dataMovimentacaoTextBox.Focus()
                Exit Sub
            End If
            Dim codigo As Integer = CInt(codigoMovimetacaoTextBox.Text.Trim)
            Dim data As Date = CDate(dataMovimentacaoTextBox.Text)
            If tipoMovimentacaoComboBox.SelectedIndex = 0 Then
                ' An entry (type 1) adds the quantity bought to the EPI's stock.
                If String.IsNullOrEmpty(movimentacaoCodigoNomeEpiTextBox.Text.Trim) Then
                    MsgBox("Campo Equipamento é obrigatório.")
                    movimentacaoCodigoEpiTextBox.Focus()
                    Exit Sub
                End If
                ' Val reads only the leading number, so empty or non-numeric text gives 0 and is
                ' rejected.
                If Val(quantidadeEntradaTextBox.Text) = 0 Then
                    MsgBox("Quantidade de entrada é obrigatória.")
                    quantidadeEntradaTextBox.Focus()
                    Exit Sub
                End If
                ok = (New PesquisaUsoEpiBusiness).InsereMovimentoEpi(codigo, CInt(movimentacaoCodigoEpiTextBox.Text), 1, data, fornecedorTextBox.Text, notaFiscalTextBox.Text, CDec(quantidadeEntradaTextBox.Text))
            Else
                ' An issue (type 2) hands each EPI listed in the grid to the employee.
                Dim listaMovimento As List(Of MovimentoUsoEpi) = movimentoGridControl.DataSource
                If listaMovimento Is Nothing OrElse listaMovimento.Count = 0 Then
                    MsgBox("Inclua ao menos um equipamento para a saída.")
                    equipamentoTextBox.Focus()
                    Exit Sub
                End If
                For Each item In listaMovimento
                    ' Issues pass empty supplier and invoice text. Each row carries its own chapa,
                    ' and And keeps any earlier False while still saving every item.
                    ok = (New PesquisaUsoEpiBusiness).InsereMovimentoEpi2(codigo, item.CodigoEpi, 2, data, "", "", item.Chapa, nomeFuncionarioTextBox.Text, item.Subtituicao, item.Quantidade) And ok
                Next
            End If
        End If

        ' On failure Trava is not called, so the form keeps its current button state for another
        ' attempt.
        If Not ok Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Trava(EnumHelper.Botoes.Inicio)
    End Sub

End Class

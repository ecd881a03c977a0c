' Runs the stock-movement part of the protective-equipment form: it filters keystrokes in the
' numeric boxes, looks up names as codes are typed, and builds a grid list of equipment handed out
' to one employee. The movement-type combo switches between an entry group (quantity, supplier,
' invoice, equipment code) and an exit group (employee, equipment, quantity, substitution date).
' In both groups, Enter on an empty code box opens a search dialog, and the chosen code is written
' back into that box. Writing the code raises the box's TextChanged handler, which fills the
' matching name, and for exit equipment also the substitution date. The select button checks the
' exit fields and rebinds the grid to a new list with the added row. Clicking the delete column
' removes a row from the grid's list.
Imports DevExpress.XtraGrid.Columns
Imports Business
Partial Public Class EquipamentoProtecaoIndividualForm
    Inherits System.Windows.Forms.Form

    Private Sub quantidadeEntradaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles quantidadeEntradaTextBox.KeyPress
        ' All five KeyPress handlers here follow this pattern: the character is passed through a
        ' Utils filter, and a result of 0 marks the key as handled, so the box never receives it.
        ' Quantity, employee and exit-equipment code boxes use SoDecimal with the sender, while
        ' invoice and EPI-code-search boxes use SoNumeros.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub notaFiscalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles notaFiscalTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcionarioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub quantidadeSaidaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles quantidadeSaidaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub equipamentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles equipamentoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcionarioTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty employee box opens the employee search. Enter on a filled box only
            ' moves focus on to the equipment code.
            If String.IsNullOrEmpty(funcionarioTextBox.Text.Trim) Then
                Dim pesquisa As New PesquisaFuncionarioForm
                Dim dialog As DialogResult = pesquisa.ShowDialog
                pesquisa.Dispose()
                If Not IsNothing(pesquisa.codigo) Then
                    ' The chosen code is copied into the box only when GetAdvertencia returns a
                    ' record and VerificaAdvertenciaDemitido returns Nothing. When the demitido
                    ' check returns a value, the user is warned and the box stays empty.
                    Dim advertencia = New FuncionarioBusiness().GetAdvertencia(pesquisa.codigo)
                    'Verifica se estiver demitido 
                    If Not IsNothing(advertencia) Then
                        Dim demitido = New FuncionarioBusiness().VerificaAdvertenciaDemitido(pesquisa.codigo)
                        If Not IsNothing(demitido) Then
                            MsgBox("Funcionário demitido!", MsgBoxStyle.Information)
                            funcionarioTextBox.Focus()
                            Exit Sub
                        Else
                            ' Setting the text raises funcionarioTextBox_TextChanged, which loads
                            ' the employee's name.
                            funcionarioTextBox.Text = pesquisa.codigo.ToString
                        End If
                    End If
                End If
            Else
                equipamentoTextBox.Focus()
            End If
        End If
    End Sub

    Private Sub funcionarioTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioTextBox.TextChanged
        If Not String.IsNullOrEmpty(funcionarioTextBox.Text.Trim) Then
            ' Each keystroke triggers a lookup by the typed text. On a match, the box is rewritten
            ' with the record's code and the name box is filled. With no match, the name box keeps
            ' its previous value.
            Dim funcionario As Funcionario = New FuncionarioBusiness().GetFuncionario(funcionarioTextBox.Text)
            If Not IsNothing(funcionario) Then funcionarioTextBox.Text = funcionario.Codigo.ToString : nomeFuncionarioTextBox.Text = funcionario.Nome
        Else
            nomeFuncionarioTextBox.Text = ""
        End If
    End Sub

    Private Sub tipoMovimentacaoComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipoMovimentacaoComboBox.SelectedIndexChanged
        ' Index 0 is the entry movement, and any other index is an exit. Each branch clears the
        ' fields of the group it disables, so values typed for one movement type do not carry over
        ' to the other.
        If tipoMovimentacaoComboBox.SelectedIndex = 0 Then
            entradaGroupBox.Enabled = True
            saidaGroupBox.Enabled = False
            funcionarioTextBox.Text = ""
            nomeFuncionarioTextBox.Text = ""
            equipamentoTextBox.Text = ""
            nomeEquipamentoTextBox.Text = ""
            quantidadeSaidaTextBox.Text = ""
            dataSubtituicaoTextBox.Text = ""

        Else
            entradaGroupBox.Enabled = False
            saidaGroupBox.Enabled = True
            quantidadeEntradaTextBox.Text = ""
            fornecedorTextBox.Text = ""
            notaFiscalTextBox.Text = ""
            movimentacaoCodigoEpiTextBox.Text = ""
            movimentacaoCodigoNomeEpiTextBox.Text = ""
        End If
    End Sub

    Private Sub equipamentoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles equipamentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The EPI search opens only when an employee is already chosen and the equipment box
            ' is empty. Its Chapa is set to the employee code before it is shown. In every other
            ' case, Enter just moves focus to the exit quantity.
            If Not String.IsNullOrEmpty(funcionarioTextBox.Text.Trim) And String.IsNullOrEmpty(equipamentoTextBox.Text.Trim) Then
                Dim pesquisa As New PesquisaEPIForm()
                pesquisa.Chapa = funcionarioTextBox.Text.Trim
                Dim dialog As DialogResult = pesquisa.ShowDialog
                ' Assigning the code fires equipamentoTextBox_TextChanged, which fills the name
                ' and the substitution date.
                equipamentoTextBox.Text = pesquisa.Codigo
                pesquisa.Dispose()
            Else
                quantidadeSaidaTextBox.Focus()
            End If

        End If
    End Sub

    Private Sub equipamentoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles equipamentoTextBox.TextChanged
        If Not String.IsNullOrEmpty(equipamentoTextBox.Text.Trim) Then
            ' The name comes from GetNomeMovimento, which takes both the equipment code and the
            ' employee code. An empty name is later rejected by the select button as an invalid
            ' equipment.
            nomeEquipamentoTextBox.Text = New EPIBusiness().GetNomeMovimento(equipamentoTextBox.Text, funcionarioTextBox.Text)
            If Not String.IsNullOrEmpty(dataMovimentacaoTextBox.Text.Trim) And Not String.IsNullOrEmpty(nomeEquipamentoTextBox.Text.Trim) Then

                ' The substitution date is computed only when a movement date is typed and the
                ' name lookup succeeded. It is the movement date plus the day count from
                ' BuscaQuantidadeDias, shown as dd/MM/yyyy. For example, a count of 30 gives the
                ' day 30 days after the movement date. CDate parses the movement date with the
                ' current culture.
                Dim dataMovimentacao As Date = CDate(dataMovimentacaoTextBox.Text.Trim)
                Dim daysAdd = New EPIBusiness().BuscaQuantidadeDias(equipamentoTextBox.Text)
                Dim datasubtituicao As Date = dataMovimentacao.AddDays(daysAdd)
                dataSubtituicaoTextBox.Text = datasubtituicao.ToString("dd/MM/yyyy")
            End If
        Else
            nomeEquipamentoTextBox.Text = ""
        End If
    End Sub

    Private Sub movimentacaoCodigoEpiTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles movimentacaoCodigoEpiTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub movimentacaoCodigoEpiTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles movimentacaoCodigoEpiTextBox.TextChanged
        If Not String.IsNullOrEmpty(movimentacaoCodigoEpiTextBox.Text.Trim) Then
            Dim nome = New EPIBusiness().GetNome(movimentacaoCodigoEpiTextBox.Text)
            ' A lookup that returns Nothing blanks the name box, so an unknown code never leaves a
            ' stale name.
            If nome IsNot Nothing Then movimentacaoCodigoNomeEpiTextBox.Text = nome.ToString Else movimentacaoCodigoNomeEpiTextBox.Text = ""
        Else
            movimentacaoCodigoNomeEpiTextBox.Text = ""
        End If
    End Sub

    Private Sub movimentacaoCodigoEpiTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles movimentacaoCodigoEpiTextBox.KeyDown
        ' The search opens only on Enter while the box is empty. A code is written back only if
        ' GetNome finds a name for it. That assignment then raises TextChanged to show the name.
        If movimentacaoCodigoEpiTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim pesquisa As New PesquisaEPIForm
                Dim resul As DialogResult = pesquisa.ShowDialog

                If Not IsNothing(pesquisa.Codigo) Then
                    Dim nomeEpi = New EPIBusiness().GetNome(pesquisa.Codigo)

                    If nomeEpi IsNot Nothing Then
                        movimentacaoCodigoEpiTextBox.Text = pesquisa.Codigo.ToString
                    End If
                End If
                pesquisa.Dispose()
            End If
        End If
    End Sub

    Private Sub movimentacaoSelecionarButton_Click(sender As Object, e As EventArgs) Handles movimentacaoSelecionarButton.Click
        'Testa campos 
        If String.IsNullOrEmpty(equipamentoTextBox.Text) Then
            MsgBox("Campo Equipamento é obrigatório.")
            equipamentoTextBox.Focus()
            Exit Sub
        End If
        If String.IsNullOrEmpty(nomeEquipamentoTextBox.Text) Then
            MsgBox("Equipamento inválido")
            nomeEquipamentoTextBox.Focus()
            Exit Sub
        End If
        ' OrElse keeps CInt from running on an empty string. A typed zero counts as missing.
        If String.IsNullOrEmpty(quantidadeSaidaTextBox.Text) OrElse CInt(quantidadeSaidaTextBox.Text) = 0 Then
            MsgBox("Quantidade de saída é obrigatória.")
            quantidadeSaidaTextBox.Focus()
            Exit Sub
        End If
        If String.IsNullOrEmpty(dataSubtituicaoTextBox.Text) Then
            MsgBox("Digite uma data provável para substituição")
            dataSubtituicaoTextBox.Focus()
            Exit Sub
        End If

        Dim listaMovimento As New List(Of MovimentoUsoEpi)
        'lista da grid
        listaMovimento = movimentoGridControl.DataSource

        'verifica se equipamento já foi inserido
        If Not IsNothing(listaMovimento) Then
            ' Each equipment code may appear only once in the list, so the delete handler can find
            ' a row by its code alone.
            Dim verificaequipamento = (From x In listaMovimento Where x.CodigoEpi = CInt(equipamentoTextBox.Text)).Count
            If verificaequipamento > 0 Then
                MsgBox("Equipamento já foi lançado.")
                Exit Sub
            End If
            'verifica se colocaram funcionario com chapa diferente
            Dim funcionarioChapa = (From dados In listaMovimento Select dados.Chapa).FirstOrDefault
            If listaMovimento.Count > 0 AndAlso funcionarioChapa <> CInt(funcionarioTextBox.Text) Then
                MsgBox("Não é possivel incluir funcionario com chapa diferente da já cadastrada")
                Exit Sub
            End If
        End If

        ' Existing rows are copied field by field into new objects in a fresh list. The grid is
        ' therefore bound to a different list instance each time a row is added.
        Dim newlistaMoviento As List(Of MovimentoUsoEpi) = New List(Of MovimentoUsoEpi)
        'adiciona itens já existentes
        If Not IsNothing(listaMovimento) Then
            For Each item In listaMovimento

                Dim MovimentoUsoEpi = New MovimentoUsoEpi
                MovimentoUsoEpi.CodigoEpi = item.CodigoEpi
                MovimentoUsoEpi.NomeEpi = item.NomeEpi
                MovimentoUsoEpi.Quantidade = item.Quantidade
                MovimentoUsoEpi.Subtituicao = item.Subtituicao
                MovimentoUsoEpi.Chapa = item.Chapa
                newlistaMoviento.Add(MovimentoUsoEpi)

            Next
        End If

        Dim movimentolista = New MovimentoUsoEpi
        ' These text values are assigned straight to the row's properties, with no explicit
        ' conversion except the CDate on the substitution date.
        movimentolista.CodigoEpi = equipamentoTextBox.Text
        movimentolista.NomeEpi = nomeEquipamentoTextBox.Text
        movimentolista.Quantidade = quantidadeSaidaTextBox.Text
        movimentolista.Subtituicao = CDate(dataSubtituicaoTextBox.Text)
        movimentolista.Chapa = funcionarioTextBox.Text
        newlistaMoviento.Add(movimentolista)

        AlimentaGridMovimento(newlistaMoviento)
    End Sub

    Private Sub AlimentaGridMovimento(listaMovimento As List(Of MovimentoUsoEpi))
        ' After binding, focus moves to the grid's auto-filter row on the second visible column
        ' and opens its editor. The grid must therefore show at least two columns.
        movimentoGridControl.DataSource = listaMovimento
        movimentoGridControl.Refresh()
        movimentoGridView.Focus()
        movimentoGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        movimentoGridView.FocusedColumn = movimentoGridView.VisibleColumns(1)
        movimentoGridView.ShowEditor()
    End Sub

    Private Sub movimentoGridView_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles movimentoGridView.RowCellClick
        ' Rows can be deleted only through the colImageDelete2 column, and only while the save
        ' button is enabled. The user must confirm first.
        If e.Column.Name = "colImageDelete2" And salvarButton.Enabled Then
            If MsgBox("Deseja excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim codigo = movimentoGridView.GetFocusedRowCellValue("CodigoEpi")
                Dim listaPesquisa As List(Of MovimentoUsoEpi) = movimentoGridControl.DataSource
                ' The row is found by the focused row's CodigoEpi. Duplicate codes are refused
                ' when rows are added, so First matches the clicked row. It is removed from the
                ' grid's own list, and RefreshData then redraws the grid.
                Dim itemlista = (From x In listaPesquisa Where x.CodigoEpi = codigo).First

                listaPesquisa.Remove(itemlista)
                movimentoGridView.RefreshData()

                Trava(EnumHelper.Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub dataSubtituicaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles dataSubtituicaoTextBox.TextChanged

    End Sub

    Private Sub dataMovimentacaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles dataMovimentacaoTextBox.TextChanged

    End Sub

    Private Sub quantidadeEntradaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles quantidadeEntradaTextBox.KeyDown
        ' Enter moves through the entry fields in order: quantity, then supplier, then invoice,
        ' then EPI code. Focus advances only when the current field is filled.
        If e.KeyCode = Keys.Enter Then
            If Not String.IsNullOrEmpty(quantidadeEntradaTextBox.Text) Then
                fornecedorTextBox.Focus()
            End If
        End If
    End Sub

    Private Sub fornecedorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles fornecedorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not String.IsNullOrEmpty(fornecedorTextBox.Text) Then
                notaFiscalTextBox.Focus()
            End If
        End If
    End Sub

    Private Sub notaFiscalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles notaFiscalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not String.IsNullOrEmpty(notaFiscalTextBox.Text) Then
                movimentacaoCodigoEpiTextBox.Focus()
            End If
        End If
    End Sub

End Class

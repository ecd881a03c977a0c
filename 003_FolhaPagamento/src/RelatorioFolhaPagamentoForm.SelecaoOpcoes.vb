' Narrows the payroll report's working lists to what the user picked, and keeps the report form's
' option controls consistent with each other. Each Selecao method loads the codes saved for this
' form from a Business selection class, keyed by Me.Name. When that saved list is not empty, only
' matching rows are kept; otherwise, when the form's NaoSelecionados list is set, that list is
' applied instead. All but SelecaoCalculoItens reassign ContarTodos, so calls made one after
' another narrow the same list cumulatively. The event handlers enable, disable, check or clear
' controls as report types and orderings change, and setting a control's state from code raises
' that control's own handler in turn.
Imports Business
Imports System.ComponentModel

Partial Public Class RelatorioFolhaPagamentoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters ContarTodos by section. With saved codes {3, 7}, rows with SECAO 1, 3, 7 and 9 come
    ''' down to the rows with 3 and 7. With no saved codes and secoesNaoSelecionadosList set, rows
    ''' with SECAO 0 are dropped and only sections found in that list stay. When neither applies,
    ''' the list is left untouched, and any exception is shown in a message box.
    ''' </summary>
    Public Sub SelecaoSecoes()
        Try
            Dim selecaoSecao = New SelecaoSecaoBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList()
            If selecaoSecao.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) selecaoSecao.Contains(x.SECAO)).ToList
            ElseIf secoesNaoSelecionadosList IsNot Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.SECAO <> 0 And secoesNaoSelecionadosList.Contains(x.SECAO) = True).ToList
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same pattern as SelecaoSecoes but matches on the employee Codigo. Here
    ''' exceptions are swallowed with no message, so a failing load leaves ContarTodos as it was.
    ''' </summary>
    Public Sub SelecaoFuncionarios()
        Try
            Dim selecaoFuncionario = New SelecaoFuncionarioBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList()

            If selecaoFuncionario.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) selecaoFuncionario.Contains(x.Codigo)).ToList
            ElseIf funcionariosNaoSelecionadosList IsNot Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.Codigo <> 0 And funcionariosNaoSelecionadosList.Contains(x.Codigo) = True).ToList
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Filters by function code. When saved codes exist, rows flagged by MostrarSegunda first have
    ''' CGFUNCAO and DescricaoCargo overwritten with their commission function. Those rows are
    ''' therefore matched on the commission function rather than their own.
    ''' </summary>
    Public Sub SelecaoFuncoes()
        Try
            Dim selecaoFuncao = New SelecaoFuncaoBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList()

            If selecaoFuncao.Count > 0 Then
                ' The rewrite changes the row objects themselves, so it stays in effect after the
                ' filter and for any other list holding the same rows. The ElseIf branch does not
                ' perform it.
                For Each folha In ContarTodos
                    ' A Nothing MostrarSegunda counts as not set, so that row keeps its own
                    ' function.
                    If folha.MostrarSegunda IsNot Nothing AndAlso folha.MostrarSegunda Then
                        folha.CGFUNCAO = folha.FuncaoComissao
                        folha.DescricaoCargo = folha.DescricaoFComissao
                    End If
                Next
                ContarTodos = ContarTodos.Where(Function(x) selecaoFuncao.Contains(x.CGFUNCAO)).ToList
            ElseIf fucaoNaoSelecionadosList IsNot Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.CGFUNCAO <> 0 And fucaoNaoSelecionadosList.Contains(x.CGFUNCAO) = True).ToList
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Filters ContarTodos by item. Unlike the section, employee and function filters, the ElseIf
    ''' branch here keeps rows whose Item is absent from itemNaoSelecionadosList. With that list
    ''' {5}, rows with Item 0 and 5 are dropped and every other item stays.
    ''' </summary>
    Public Sub SelecaoItens()
        Try
            Dim selecaoItem = New SelecaoItemBusiness().List(Me.Name).Select(Function(x) x.Item).ToList

            If selecaoItem.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) selecaoItem.Contains(x.Item)).ToList
            ElseIf itemNaoSelecionadosList IsNot Nothing Then
                ContarTodos = ContarTodos.Where(Function(x) x.Item <> 0 And itemNaoSelecionadosList.Contains(x.Item) = False).ToList
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same item rule as SelecaoItens, reading the same saved selection and
    ''' itemNaoSelecionadosList, but to consultaCalculoList. Exceptions are swallowed without a
    ''' message.
    ''' </summary>
    Public Sub SelecaoCalculoItens()
        Try
            Dim selecaoItem = New SelecaoItemBusiness().List(Me.Name).Select(Function(x) x.Item).ToList

            If selecaoItem.Count > 0 Then
                consultaCalculoList = consultaCalculoList.Where(Function(x) selecaoItem.Contains(x.Item)).ToList
            ElseIf itemNaoSelecionadosList IsNot Nothing Then
                consultaCalculoList = consultaCalculoList.Where(Function(x) x.Item <> 0 And itemNaoSelecionadosList.Contains(x.Item) = False).ToList
            End If

        Catch ex As Exception

        End Try
    End Sub

    Public Sub SelecaoLocalTrabalho()
        Try
            Dim selecaoLocalTrabalho = New SelecaoLocalTrabalhoBusiness().List(Me.Name).Select(Function(x) x.LocalTrabalho).ToList()

            If selecaoLocalTrabalho.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) selecaoLocalTrabalho.Contains(x.LocalTrabalho)).ToList
            ElseIf localTrabalhoNaoSelecionadosList IsNot Nothing Then
                ' Not binds looser than =, so this reads as Not (Contains = True). Rows whose
                ' LocalTrabalho is in localTrabalhoNaoSelecionadosList are excluded, as in the
                ' item filter, along with location 0.
                ContarTodos = ContarTodos.Where(Function(x) x.LocalTrabalho <> 0 And Not localTrabalhoNaoSelecionadosList.Contains(x.LocalTrabalho) = True).ToList
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checking enables the date group and moves focus to the start date so the user can type right
    ''' away. Unchecking clears both dates so no values remain inside the disabled group.
    ''' </summary>
    Private Sub dataAdmissaoCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataAdmissaoCheckBox.CheckedChanged
        If dataAdmissaoCheckBox.CheckState = CheckState.Checked Then
            dataAdmissaoGroupBox.Enabled = True
            dataInicialTextBox.Focus()
        Else
            dataAdmissaoGroupBox.Enabled = False
            dataInicialTextBox.Clear()
            dataFinalTextBox.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking, since it never tests its own state. agruparGroupBox
    ''' stays off while any of folhaResumida, brutoLiquido or brutoLiquidoResumido is checked, and
    ''' outrasOpcoesGroupBox stays off while provimento is checked.
    ''' </summary>
    Private Sub numericaRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numericaRadioButton.CheckedChanged
        If folhaResumidaCheckBox.CheckState = CheckState.Checked Or brutoLiquidoCheckBox.CheckState = CheckState.Checked Or brutoLiquidoResumidoCheckBox.CheckState = CheckState.Checked Then
            agruparGroupBox.Enabled = False
        Else
            agruparGroupBox.Enabled = True
        End If
        If provimentoCheckBox.CheckState = CheckState.Checked Then
            outrasOpcoesGroupBox.Enabled = False
        Else
            outrasOpcoesGroupBox.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies exactly the same enablement rules as numericaRadioButton_CheckedChanged, so either
    ''' ordering leaves the form in the same state.
    ''' </summary>
    Private Sub alfabeticaRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alfabeticaRadioButton.CheckedChanged
        If folhaResumidaCheckBox.CheckState = CheckState.Checked Or brutoLiquidoCheckBox.CheckState = CheckState.Checked Or brutoLiquidoResumidoCheckBox.CheckState = CheckState.Checked Then
            agruparGroupBox.Enabled = False
        Else
            agruparGroupBox.Enabled = True
        End If

        If provimentoCheckBox.CheckState = CheckState.Checked Then
            outrasOpcoesGroupBox.Enabled = False
        Else
            outrasOpcoesGroupBox.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Also runs when this button loses its check. Clearing provimentoCheckBox here raises that
    ''' box's handler if it was checked, which then runs its Else branch.
    ''' </summary>
    Private Sub secaoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles secaoRadioButton.CheckedChanged
        agruparGroupBox.Enabled = False
        outrasOpcoesGroupBox.Enabled = False
        provimentoCheckBox.CheckState = CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' Has the same effect as secaoRadioButton_CheckedChanged.
    ''' </summary>
    Private Sub funcaoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcaoRadioButton.CheckedChanged
        agruparGroupBox.Enabled = False
        outrasOpcoesGroupBox.Enabled = False
        provimentoCheckBox.CheckState = CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' Has the same effect as secaoRadioButton_CheckedChanged.
    ''' </summary>
    Private Sub geralRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles geralRadioButton.CheckedChanged
        outrasOpcoesGroupBox.Enabled = False
        agruparGroupBox.Enabled = False
        provimentoCheckBox.CheckState = CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' When checked, moves the ordering to numeric if section, function or general was chosen,
    ''' locks those three out and unchecks the three summary-type boxes. Unchecking lifts the locks
    ''' and also clears apenasEfetivoCheckBox, so it cannot stay set while disabled.
    ''' </summary>
    Private Sub provimentoCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles provimentoCheckBox.CheckedChanged
        If provimentoCheckBox.CheckState = CheckState.Checked Then
            apenasEfetivoCheckBox.Enabled = True
            If secaoRadioButton.Checked Or geralRadioButton.Checked Then
                numericaRadioButton.Checked = True
                secaoRadioButton.Checked = False
                geralRadioButton.Checked = False
            End If
            ' A second test is needed because the first only moves away from section or general;
            ' when function is the one checked, this block switches to numeric.
            If funcaoRadioButton.Checked Or geralRadioButton.Checked Then
                numericaRadioButton.Checked = True
                funcaoRadioButton.Checked = False
                geralRadioButton.Checked = False
            End If
            secaoRadioButton.Enabled = False
            funcaoRadioButton.Enabled = False
            geralRadioButton.Enabled = False
            outrasOpcoesGroupBox.Enabled = False
            ' Unchecking a box that was checked raises its CheckedChanged handler, so that
            ' handler's Else branch also runs here and sets the Enabled state of the controls it
            ' manages.
            folhaResumidaCheckBox.CheckState = CheckState.Unchecked
            brutoLiquidoCheckBox.CheckState = CheckState.Unchecked
            brutoLiquidoResumidoCheckBox.CheckState = CheckState.Unchecked
        Else
            apenasEfetivoCheckBox.CheckState = CheckState.Unchecked
            apenasEfetivoCheckBox.Enabled = False
            secaoRadioButton.Enabled = True
            funcaoRadioButton.Enabled = True
            geralRadioButton.Enabled = True
            outrasOpcoesGroupBox.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the date group disabled whenever focus leaves an unchecked box, however the group came
    ''' to be enabled.
    ''' </summary>
    Private Sub dataAdmissaoCheckBox_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles dataAdmissaoCheckBox.LostFocus
        If dataAdmissaoCheckBox.CheckState = CheckState.Unchecked Then
            dataAdmissaoGroupBox.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A result of 0 from Utils.SoDecimal marks the key as rejected; setting Handled then stops
    ''' that character from reaching the text box.
    ''' </summary>
    Private Sub valorInicialTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles valorInicialTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' When focus leaves, rewrites the text through Utils.FormatDecimal with 2. Because sender is
    ''' Object, Text is reached by late binding.
    ''' </summary>
    Private Sub valorInicialTextBox_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles valorInicialTextBox.Validating
        sender.Text = Utils.FormatDecimal(sender.Text, 2)
    End Sub

    ''' <summary>
    ''' Uses the same key filter as valorInicialTextBox_KeyPress.
    ''' </summary>
    Private Sub valorFinalTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles valorFinalTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub valorFinalTextBox_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles valorFinalTextBox.Validating
        sender.Text = Utils.FormatDecimal(sender.Text, 2)
    End Sub

    ''' <summary>
    ''' Accepts keys through Utils.SoNumeros and inserts the slashes of a dd/mm/yyyy date. KeyPress
    ''' runs before the character is inserted, so typing 1, 2, 3 gives 12, then at length 2 becomes
    ''' 12/ and the 3 lands as 12/3. At length 5 the same happens again, giving 12/34/5.
    ''' </summary>
    Private Sub dataInicialTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataInicialTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
        ' Backspace (8) and rejected keys (0) add no slash, so erasing back across a slash never
        ' adds a new one.
        If (Len(dataInicialTextBox.Text) = 2 Or Len(dataInicialTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataInicialTextBox.Text = dataInicialTextBox.Text & "/"
            ' Moving the caret to the end makes the pending digit land after the new slash.
            dataInicialTextBox.SelectionStart = Len(dataInicialTextBox.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' Applies the same date mask as dataInicialTextBox_KeyPress, for the end date.
    ''' </summary>
    Private Sub dataFinalTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataFinalTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
        If (Len(dataFinalTextBox.Text) = 2 Or Len(dataFinalTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataFinalTextBox.Text = dataFinalTextBox.Text & "/"
            dataFinalTextBox.SelectionStart = Len(dataFinalTextBox.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' Delegates to TipoCalculo on every index change, including changes made from code.
    ''' </summary>
    Private Sub tipoCalculoComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipoCalculoComboBox.SelectedIndexChanged
        TipoCalculo()
    End Sub

    ''' <summary>
    ''' When checked, forces numeric ordering the same way provimento does and disables the other
    ''' report types, grouping, ocultarValor, cargoRadioButton and pensaoAlimenticia. Unchecking
    ''' enables all of them again unconditionally, without looking at other boxes.
    ''' </summary>
    Private Sub folhaEducacaoCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles folhaEducacaoCheckBox.CheckedChanged
        If folhaEducacaoCheckBox.CheckState = CheckState.Checked Then
            If secaoRadioButton.Checked Or geralRadioButton.Checked Then
                numericaRadioButton.Checked = True
                secaoRadioButton.Checked = False
                geralRadioButton.Checked = False
            End If
            If funcaoRadioButton.Checked Or geralRadioButton.Checked Then
                numericaRadioButton.Checked = True
                funcaoRadioButton.Checked = False
                geralRadioButton.Checked = False
            End If
            secaoRadioButton.Enabled = False
            funcaoRadioButton.Enabled = False
            geralRadioButton.Enabled = False
            brutoLiquidoCheckBox.Enabled = False
            folhaResumidaCheckBox.Enabled = False
            brutoLiquidoResumidoCheckBox.Enabled = False
            agruparGroupBox.Enabled = False
            ocultarValorCheckBox.Enabled = False
            cargoRadioButton.Enabled = False
            pensaoAlimenticiaCheckBox.Enabled = False
        Else
            secaoRadioButton.Enabled = True
            funcaoRadioButton.Enabled = True
            geralRadioButton.Enabled = True
            brutoLiquidoCheckBox.Enabled = True
            folhaResumidaCheckBox.Enabled = True
            brutoLiquidoResumidoCheckBox.Enabled = True
            agruparGroupBox.Enabled = True
            ocultarValorCheckBox.Enabled = True
            cargoRadioButton.Enabled = True
            pensaoAlimenticiaCheckBox.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checking disables folhaEducacao, brutoLiquido and brutoLiquidoResumido so they cannot be
    ''' picked alongside this box. Unlike the folhaEducacao handler, it leaves cargoRadioButton and
    ''' pensaoAlimenticiaCheckBox untouched.
    ''' </summary>
    Private Sub folhaResumidaCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles folhaResumidaCheckBox.CheckedChanged
        If folhaResumidaCheckBox.CheckState = CheckState.Checked Then
            If secaoRadioButton.Checked Or geralRadioButton.Checked Then
                numericaRadioButton.Checked = True
                secaoRadioButton.Checked = False
                geralRadioButton.Checked = False
            End If
            If funcaoRadioButton.Checked Or geralRadioButton.Checked Then
                numericaRadioButton.Checked = True
                funcaoRadioButton.Checked = False
                geralRadioButton.Checked = False
            End If
            secaoRadioButton.Enabled = False
            funcaoRadioButton.Enabled = False
            geralRadioButton.Enabled = False
            brutoLiquidoCheckBox.Enabled = False
            folhaEducacaoCheckBox.Enabled = False
            brutoLiquidoResumidoCheckBox.Enabled = False
            agruparGroupBox.Enabled = False
            ocultarValorCheckBox.Enabled = False
        Else
            secaoRadioButton.Enabled = True
            funcaoRadioButton.Enabled = True
            geralRadioButton.Enabled = True
            brutoLiquidoCheckBox.Enabled = True
            folhaEducacaoCheckBox.Enabled = True
            brutoLiquidoResumidoCheckBox.Enabled = True
            agruparGroupBox.Enabled = True
            ocultarValorCheckBox.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checking enables brutoLiquidoGroupBox and naturezaAdmissão, then applies the same ordering
    ''' move and exclusions as folhaResumidaCheckBox_CheckedChanged.
    ''' </summary>
    Private Sub brutoLiquidoCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles brutoLiquidoCheckBox.CheckedChanged
        If brutoLiquidoCheckBox.CheckState = CheckState.Checked Then
            brutoLiquidoGroupBox.Enabled = True
            naturezaAdmissãoCheckBox.Enabled = True
            If secaoRadioButton.Checked Or geralRadioButton.Checked Then
                numericaRadioButton.Checked = True
                secaoRadioButton.Checked = False
                geralRadioButton.Checked = False
            End If
            If funcaoRadioButton.Checked Or geralRadioButton.Checked Then
                numericaRadioButton.Checked = True
                funcaoRadioButton.Checked = False
                geralRadioButton.Checked = False
            End If
            secaoRadioButton.Enabled = False
            funcaoRadioButton.Enabled = False
            geralRadioButton.Enabled = False
            folhaResumidaCheckBox.Enabled = False
            folhaEducacaoCheckBox.Enabled = False
            brutoLiquidoResumidoCheckBox.Enabled = False
            agruparGroupBox.Enabled = False
            ocultarValorCheckBox.Enabled = False
        Else
            ' Clears apenasBruto, apenasLiquido and naturezaAdmissão, and empties both value range
            ' boxes, so no choice is left behind in the disabled controls.
            brutoLiquidoGroupBox.Enabled = False
            apenasBrutoRadioButton.Checked = False
            apenasLiquidoRadioButton.Checked = False
            naturezaAdmissãoCheckBox.Enabled = False
            naturezaAdmissãoCheckBox.Checked = False
            secaoRadioButton.Enabled = True
            funcaoRadioButton.Enabled = True
            geralRadioButton.Enabled = True
            folhaResumidaCheckBox.Enabled = True
            folhaEducacaoCheckBox.Enabled = True
            brutoLiquidoResumidoCheckBox.Enabled = True
            agruparGroupBox.Enabled = True
            ocultarValorCheckBox.Enabled = True
            valorInicialTextBox.Clear()
            valorFinalTextBox.Clear()
        End If
    End Sub

End Class

Imports Business

Partial Public Class RelatorioGeralFuncionarioForm

    ''' <summary>
    ''' As the other layout handlers: the sort goes back to codigo and only the given sorts stay
    ''' usable.
    ''' </summary>
    Private Sub HabilitaOrdens(ParamArray ordens() As RadioButton)
        ' Codigo is checked before the others are disabled, so the checked sort is never one that
        ' has just been disabled. Only RadioButtons placed directly in GroupBox2 are visited.
        codigoRadioButton.Checked = True
        For Each rb In GroupBox2.Controls.OfType(Of RadioButton)()
            ' Codigo always stays enabled, and any other sort only if it was passed in; for
            ' example HabilitaOrdens(nomeRadioButton) leaves just codigo and nome usable.
            rb.Enabled = rb Is codigoRadioButton OrElse ordens.Contains(rb)
        Next
    End Sub

    ' The layouts without a handler of their own; each also opens the filter group that belongs to it.
    Private Sub layoutRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles CNHRadioButton.CheckedChanged, MediaIdadeRadioButton.CheckedChanged, SeparFunTodosRadioButton.CheckedChanged, aniversariantesRadioButton.CheckedChanged, categoriaRadioButton.CheckedChanged, desligadosRadioButton.CheckedChanged, faixaSalarialNomeRadioButton.CheckedChanged, fichaRegistroRadioButton.CheckedChanged, inforCalculoRadioButton.CheckedChanged, nomFuncFuncComProvAtivLotHistRadioButton.CheckedChanged, nomFuncFuncComProvAtivRadioButton.CheckedChanged, periodoCovidRadioButton.CheckedChanged
        ' Both the layout being unchecked and the one being checked raise this handler, and each
        ' group simply follows its own layout's state, so the result is the same whichever event
        ' comes first.
        vencimentoCNHGroupBox.Enabled = CNHRadioButton.Checked
        mesAniversarianteGroupBox.Enabled = aniversariantesRadioButton.Checked
        categoriaGroupBox.Enabled = categoriaRadioButton.Checked
        cargoFuncaoGroupBox.Visible = SeparFunTodosRadioButton.Checked
        anualCargoFuncaoCheckBox.Enabled = SeparFunTodosRadioButton.Checked
        ' Leaving that layout also clears the annual option, so it cannot carry over to another
        ' layout.
        If Not SeparFunTodosRadioButton.Checked Then anualCargoFuncaoCheckBox.Checked = False
        ' The unchecking event stops here, so the sort rules are applied only once, by the layout
        ' that became checked.
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        If sender Is desligadosRadioButton Then
            todosRadioButton.Checked = True
            demissaoGroupBox.Enabled = True
            motivoDesligamentoGroupBox.Enabled = True
            FlyoutPanelControl1.FlyoutPanel.ShowPopup()
            ToolStrip2.Focus()
            HabilitaOrdens(nomeRadioButton, dataDemissaoRadioButton)
        ElseIf sender Is inforCalculoRadioButton Then
            HabilitaOrdens(nomeRadioButton, secaoRadioButton, codigoFuncaoRadioButton, descricaoFuncaoRadioButton)
        ElseIf sender Is SeparFunTodosRadioButton Then
            HabilitaOrdens(nomeRadioButton, codigoFuncaoRadioButton, descricaoFuncaoRadioButton)
        ElseIf sender Is nomFuncFuncComProvAtivRadioButton OrElse sender Is nomFuncFuncComProvAtivLotHistRadioButton Then
            HabilitaOrdens(nomeRadioButton, codigoFuncaoRadioButton, descricaoFuncaoRadioButton, ordemEscolaridadeRadioButton)
        ElseIf sender Is faixaSalarialNomeRadioButton Then
            HabilitaOrdens(nomeRadioButton, faixaSalarialRadioButton)
        ElseIf sender Is categoriaRadioButton Then
            HabilitaOrdens(nomeRadioButton, ordemCategoriaRadioButton)
        ElseIf sender Is aniversariantesRadioButton Then
            HabilitaOrdens(nomeRadioButton, secaoRadioButton)
        Else
            ' Every other layout in the Handles list allows only the codigo and nome sorts.
            HabilitaOrdens(nomeRadioButton)
        End If
    End Sub

    ' Dismissal filters only mean something while the dismissed are listed.
    Private Sub funcionariosRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles todosRadioButton.CheckedChanged, naoRelacionarDemitidosRadioButton.CheckedChanged
        demissaoGroupBox.Enabled = todosRadioButton.Checked
        motivoDesligamentoGroupBox.Enabled = todosRadioButton.Checked
        If naoRelacionarDemitidosRadioButton.Checked Then
            dataInicialDemTextBox.Clear()
            dataFinalDemTextBox.Clear()
            motivoDesligamentoTextBox.Clear()
        End If
    End Sub

    ' The layouts of one tab page exclude those of the other.
    Private Sub TabPrincipal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabPrincipal.SelectedIndexChanged
        ' Picks the tab page that is not selected. Its directly placed layouts are unchecked, and
        ' then a default layout on the selected page is checked, so one layout stays active.
        Dim outra = If(TabPrincipal.SelectedTab Is TabPage1, TabPage2, TabPage1)
        For Each rb In outra.Controls.OfType(Of RadioButton)()
            rb.Checked = False
        Next
        If TabPrincipal.SelectedTab Is TabPage1 Then inforCalculoRadioButton.Checked = True Else servAdmNascSecrCarFunSecRadioButton.Checked = True
    End Sub

    ' The parts of the registration record print with the Ficha de Registro.
    Private Sub imprimirCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles dadosCalculoCheckBox.CheckedChanged, bancoPagamentoCheckBox.CheckedChanged, informacoesRAISCheckBox.CheckedChanged
        ' Only ticking a part selects the registration record layout; unticking leaves the layout
        ' as it is.
        If CType(sender, CheckBox).Checked Then fichaRegistroRadioButton.Checked = True
    End Sub

    Private Sub outrosFiltrosCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles outrosFiltrosCheckBox.CheckedChanged
        outrosFiltrosGroupBox.Enabled = outrosFiltrosCheckBox.Checked
        If outrosFiltrosCheckBox.Checked Then
            ' The flyout opens only when the other filters are switched on, and focus moves to its
            ' toolbar.
            FlyoutPanelControl2.FlyoutPanel.ShowPopup()
            ToolStrip3.Focus()
        End If
    End Sub

    ' Each pair of the other filters is one choice: ticking one clears its partner.
    Private Sub outrosFiltrosParCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles estatutarioCheckBox.CheckedChanged, celetistaCheckBox.CheckedChanged, determinadoCheckBox.CheckedChanged, indeterminadoCheckBox.CheckedChanged, politicoCheckBox.CheckedChanged, naoPoliticoCheckBox.CheckedChanged
        ' Maps each box to its partner in both directions, so ticking celetista unticks
        ' estatutario and the reverse. The unticked partner raises this handler again, but as it
        ' is not checked nothing more happens.
        Dim pares As New Dictionary(Of CheckBox, CheckBox) From {{estatutarioCheckBox, celetistaCheckBox}, {celetistaCheckBox, estatutarioCheckBox}, {determinadoCheckBox, indeterminadoCheckBox}, {indeterminadoCheckBox, determinadoCheckBox}, {politicoCheckBox, naoPoliticoCheckBox}, {naoPoliticoCheckBox, politicoCheckBox}}
        If CType(sender, CheckBox).Checked Then pares(sender).Checked = False
    End Sub

    Private Sub continuarButton_Click(sender As Object, e As EventArgs) Handles continuarButton.Click
        ' Continuar closes the flyout and runs ImprimirSQL, while voltar only closes it.
        FlyoutPanel1.HideBeakForm()
        botoesToolStrip.Focus()
        ImprimirSQL()
    End Sub

    Private Sub voltarRelatorioButton_Click(sender As Object, e As EventArgs) Handles voltarRelatorioButton.Click
        FlyoutPanel1.HideBeakForm()
        botoesToolStrip.Focus()
    End Sub

    Private Sub selecaoButton_Click(sender As Object, e As EventArgs) Handles selecaoButton.Click
        Dim selecaoForm As New SelecaoForm
        ' The selection dialog receives this form's Name.
        selecaoForm.gbtela = Me.Name
        selecaoForm.ShowDialog()
        ' The lists are read after the modal dialog closes and before it is disposed. Only the
        ' section, function and employee lists are copied back.
        Me.secoesNaoSelecionadosList = selecaoForm.secoesNaoSelecionadosList
        Me.fucaoNaoSelecionadosList = selecaoForm.fucaoNaoSelecionadosList
        Me.funcionariosNaoSelecionadosList = selecaoForm.funcionariosNaoSelecionadosList
        selecaoForm.Dispose()
    End Sub

    Private Sub dataTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataInicialAdmTextBox.KeyPress, dataFinalAdmTextBox.KeyPress, dataInicialDemTextBox.KeyPress, dataFinalDemTextBox.KeyPress, dataInicialVencTextBox.KeyPress, dataFinalVencTextBox.KeyPress
        ' The slash is let through along with digits; a 0 from SoNumeros rejects the key, and
        ' setting Handled stops it reaching the box.
        If Utils.SoNumeros(Asc(e.KeyChar), "/") = 0 Then e.Handled = True
    End Sub

    Private Sub numeroTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles categoriaTextBox.KeyPress, vinculoTextBox.KeyPress, demissaoTextBox.KeyPress, especialidadeFinalTextBox.KeyPress
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    ' Enter moves to the next field; from the last of a group to the print button.
    Private Sub campo_KeyDown(sender As Object, e As KeyEventArgs) Handles dataInicialAdmTextBox.KeyDown, dataFinalAdmTextBox.KeyDown, dataInicialDemTextBox.KeyDown, dataFinalDemTextBox.KeyDown, dataInicialVencTextBox.KeyDown, dataFinalVencTextBox.KeyDown, mesAniversarianteComboBox.KeyDown, provimentoComboBox.KeyDown, motivoDesligamentoTextBox.KeyDown
        ' Enter moves initial to final date, and the final dismissal date to the reason field. Any
        ' other field, such as dataFinalAdmTextBox, has no next field and goes to the print
        ' button.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim proximo As Control = Nothing
        If sender Is dataInicialAdmTextBox Then proximo = dataFinalAdmTextBox
        If sender Is dataInicialDemTextBox Then proximo = dataFinalDemTextBox
        If sender Is dataFinalDemTextBox Then proximo = motivoDesligamentoTextBox
        If sender Is dataInicialVencTextBox Then proximo = dataFinalVencTextBox
        If proximo IsNot Nothing Then
            proximo.Focus()
        Else
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub especialidadeFinalTextBox_TextChanged(sender As Object, e As EventArgs) Handles especialidadeFinalTextBox.TextChanged
        ' The description is looked up again on every change to the code, including text set by
        ' code.
        descricaoEspecialidadeFinalTextBox.Text = (New EspecialidadeBusiness()).GetEspecialidade(especialidadeFinalTextBox.Text)
    End Sub

    Private Sub especialidadeFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles especialidadeFinalTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' An empty code on Enter opens the search dialog, and the code chosen there raises
        ' TextChanged, which fills in the description.
        If especialidadeFinalTextBox.Text = "" Then
            Dim formPesquisaEspecialidade As New PesquisaEspecialidadeForm
            formPesquisaEspecialidade.ShowDialog()
            especialidadeFinalTextBox.Text = formPesquisaEspecialidade.especialidade
            formPesquisaEspecialidade.Dispose()
        End If
        botoesToolStrip.Focus()
        imprimirButton.Select()
    End Sub

    Private Sub motivoDesligamentoTextBox_TextChanged(sender As Object, e As EventArgs) Handles motivoDesligamentoTextBox.TextChanged
        ' The reason description follows the typed code on every change.
        descricaoMotivoDesligamentoTextBox.Text = New DemissaoBusiness().GetDescricao(motivoDesligamentoTextBox.Text)
    End Sub

End Class

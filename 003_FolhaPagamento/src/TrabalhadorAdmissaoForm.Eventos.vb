' Handles the events of a worker entry form: keystroke filters, date checks, Enter-key navigation
' and lookup dialogs for an ato normativo, a concurso and a processo. Each date box runs the same
' three handlers: KeyPress lets through only keys that SoNumeros accepts, TextChanged passes the
' box to TextBoxData, and LostFocus clears and refocuses any text that is not a 10-character date.
' The lookup buttons open a modal search form, read its result before disposing it, and then fill
' the related fields through the Business classes. Pressing Delete in most combo boxes clears the
' selection, and Enter in several fields moves the focus along a fixed chain.
Partial Public Class TrabalhadorAdmissaoForm
    Inherits System.Windows.Forms.Form

    Private Sub trabalhadorSubstitutoButton_Click(sender As Object, e As EventArgs) Handles trabalhadorSubstitutoButton.Click
        ' The substitution form is shown modally, and nothing is read back from it afterwards.
        Dim droplistTrabalhador As New SubstituicaoForm
        droplistTrabalhador.ShowDialog()
    End Sub

    Private Sub voltarButton_Click(sender As Object, e As EventArgs) Handles voltarButton.Click
        Me.Close()
    End Sub

    Private Sub buscarButton_Click(sender As Object, e As EventArgs) Handles buscarButton.Click
        ' The search needs a type, because the text before the first hyphen is passed to the
        ' search form as its filter.
        If idAtoComboBox.Text = "" Then
            MsgBox("Preencha o campo Ato Normativo antes de consultar!", MsgBoxStyle.Information)
            idAtoComboBox.Focus()
        Else
            Dim tipostring() As String
            ' Split breaks the text on every hyphen, so for text such as "3-..." element 0 is "3",
            ' and only that part reaches the search form.
            tipostring = Split(idAtoComboBox.Text, "-")
            Dim formPesquisaAtoNormativo As New PesquisaAtoNormativoForm
            formPesquisaAtoNormativo.ato = tipostring(0)
            Dim resultado As DialogResult = formPesquisaAtoNormativo.ShowDialog()
            ' The search form's codigo is read after ShowDialog returns but before Dispose, so a
            ' closed dialog still gives up its result.
            If IsNothing(formPesquisaAtoNormativo.codigo) Then
                'Impedir tela de fechar
            Else
                CarregarAto(formPesquisaAtoNormativo.codigo)
            End If
            formPesquisaAtoNormativo.Dispose()
        End If
    End Sub 'pronto

    ''' <summary>
    ''' Loads an ato by code and copies it into the form, or clears the number, year and type when
    ''' no record is found; IdAto keeps its previous value in that case, and the caller ignores the
    ''' returned object.
    ''' </summary>
    Private Function CarregarAto(codigo As String) As Business.AtoNormativo
        Dim businessAto As New Business.AtoNormativoBusiness
        Dim ato As Business.AtoNormativo

        ato = businessAto.GetAtoNormativo(codigo)

        If Not IsNothing(ato) Then
            IdAto = ato.ID
            ' This assumes Tipo counts from 1 in the same order as the combo items, so Tipo 3
            ' selects index 2; a Tipo beyond the list would throw.
            idAtoComboBox.SelectedIndex = ato.Tipo - 1
            numeroAtoTextBox.Text = ato.Numero
            anoAtoTextBox.Text = ato.Ano
        Else
            numeroAtoTextBox.Clear()
            anoAtoTextBox.Clear()
            idAtoComboBox.SelectedIndex = -1
        End If

        Return ato
    End Function 'pronto

    Private Sub idAtoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles idAtoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' sender is typed Object, so this call is late-bound and resolves at run time
                ' against the ComboBox that raised the event; -1 leaves it with no selection.
                sender.selectedindex = -1
            Case Keys.Enter
                buscarButton.Focus()
        End Select
    End Sub 'pronto

    Private Sub dataNomeacaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles dataNomeacaoTextBox.TextChanged
        Call TextBoxData(sender)
    End Sub 'pronto

    Private Sub dataNomeacaoTextBox_LostFocus(sender As Object, e As EventArgs) Handles dataNomeacaoTextBox.LostFocus
        ' VB's And evaluates both sides, which is harmless here. Text that IsDate accepts but
        ' whose length is not 10, such as 1/2/2020 with 8 characters, is still rejected, while an
        ' empty box is left alone.
        If dataNomeacaoTextBox.Text <> "" And (IsDate(dataNomeacaoTextBox.Text) = False Or dataNomeacaoTextBox.TextLength <> 10) Then
            MsgBox("Data Inválida!", MsgBoxStyle.Critical)
            dataNomeacaoTextBox.Text = ""
            ' Focus returns to the box, so the user cannot leave it with an invalid date.
            dataNomeacaoTextBox.Focus()
        Else
        End If
    End Sub 'pronto

    Private Sub dataNomeacaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataNomeacaoTextBox.KeyPress
        ' SoNumeros gets the key's code and returns 0 for a key it rejects; setting Handled then
        ' keeps the character out of the box.
        Dim tecla As Short = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then e.Handled = True
    End Sub 'pronto

    Private Sub dataPosseTextBox_TextChanged(sender As Object, e As EventArgs) Handles dataPosseTextBox.TextChanged
        Call TextBoxData(sender)
    End Sub 'pronto

    Private Sub dataPosseTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataPosseTextBox.KeyPress
        Dim tecla As Short = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then e.Handled = True
    End Sub 'pronto

    Private Sub dataPosseTextBox_LostFocus(sender As Object, e As EventArgs) Handles dataPosseTextBox.LostFocus
        If dataPosseTextBox.Text <> "" And (IsDate(dataPosseTextBox.Text) = False Or dataPosseTextBox.TextLength <> 10) Then
            MsgBox("Data Inválida!", MsgBoxStyle.Critical)
            dataPosseTextBox.Text = ""
            dataPosseTextBox.Focus()
        Else
        End If
    End Sub 'pronto

    Private Sub dataExercicioTextBox_TextChanged(sender As Object, e As EventArgs) Handles dataExercicioTextBox.TextChanged
        Call TextBoxData(sender)
    End Sub 'pronto

    Private Sub dataExercicioTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataExercicioTextBox.KeyPress
        Dim tecla As Short = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then e.Handled = True
    End Sub 'pronto

    Private Sub dataExercicioTextBox_LostFocus(sender As Object, e As EventArgs) Handles dataExercicioTextBox.LostFocus
        If Me.dataExercicioTextBox.Text <> "" And (IsDate(dataExercicioTextBox.Text) = False Or dataExercicioTextBox.TextLength <> 10) Then
            Call MsgBox("Data Inválida!", MsgBoxStyle.Critical)
            Me.dataExercicioTextBox.Text = ""
            Me.dataExercicioTextBox.Focus()
        Else
        End If
    End Sub 'pronto

    Private Sub dataTerminoTextBox_TextChanged(sender As Object, e As EventArgs) Handles dataTerminoTextBox.TextChanged
        Call TextBoxData(sender)
    End Sub 'pronto

    Private Sub dataTerminoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataTerminoTextBox.KeyPress
        Dim tecla As Short = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then e.Handled = True
    End Sub 'pronto

    Private Sub dataTerminoTextBox_LostFocus(sender As Object, e As EventArgs) Handles dataTerminoTextBox.LostFocus
        If dataTerminoTextBox.Text <> "" And (IsDate(dataTerminoTextBox.Text) = False Or dataTerminoTextBox.TextLength <> 10) Then
            MsgBox("Data Inválida!", MsgBoxStyle.Critical)
            dataTerminoTextBox.Text = ""
            dataTerminoTextBox.Focus()
        Else
        End If
    End Sub 'pronto

    Private Sub pesquisaConcursoButton_Click(sender As Object, e As EventArgs) Handles pesquisaConcursoButton.Click
        Dim formPesquisaConcurso As New PesquisaConcursoForm
        Dim resultado As DialogResult = formPesquisaConcurso.ShowDialog()
        ' The ID is copied only when the dialog returns one. Otherwise the ID, year, number and
        ' description all keep their previous values.
        If CStr(formPesquisaConcurso.ID) <> "" Then Me.IdConcursoTextBox.Text = formPesquisaConcurso.ID
        formPesquisaConcurso.Dispose()
        ' The lookup also runs when the search was cancelled, as long as a concurso ID is already
        ' in the box, so the year, number and description are refreshed from the stored ID.
        If IdConcursoTextBox.Text <> "" Then
            Dim concursoBusiness As New Business.ConcursoBusiness
            Dim concurso As Business.Concurso
            concurso = concursoBusiness.GetDescricaoConcurso(IdConcursoTextBox.Text)
            If Not IsNothing(concurso) Then
                anoConcursoTextBox.Text = concurso.Ano
                numeroConcursoTextBox.Text = concurso.Numero
                descricaoConcursoTextBox.Text = concurso.Descricao
            Else
                descricaoConcursoTextBox.Text = ""
                anoConcursoTextBox.Text = ""
                numeroConcursoTextBox.Text = ""
            End If
        End If
    End Sub 'pronto

    Private Sub classificacaoConcursoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles classificacaoConcursoTextBox.KeyPress
        Dim tecla As Short = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then e.Handled = True
    End Sub 'pronto

    Private Sub pesquisaProcessoButton_Click(sender As Object, e As EventArgs) Handles pesquisaProcessoButton.Click
        Dim formPesquisaProcesso As New PesquisaProcessoForm
        Dim resultado As DialogResult = formPesquisaProcesso.ShowDialog()
        ' Setting the text raises TextChanged, which fetches the process description. A search
        ' closed without a choice keeps the process already shown.
        If CStr(formPesquisaProcesso.codigo) <> "" Then processoTextBox.Text = formPesquisaProcesso.codigo
        formPesquisaProcesso.Dispose()
    End Sub 'pronto

    Private Sub processoTextBox_TextChanged(sender As Object, e As EventArgs) Handles processoTextBox.TextChanged
        Dim processoBusiness As New Business.ProcessoBusiness
        ' The lookup runs on every change, including each typed digit and a change to an empty
        ' box, so the description always matches the current text.
        descricaoProcessoTextBox.Text = processoBusiness.GetNumeroProcesso(processoTextBox.Text)
    End Sub 'pronto

    Private Sub processoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles processoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter opens the search only when the box is empty, so it cannot overwrite a code the
            ' user has typed.
            If processoTextBox.Text = "" Then
                Dim formPesquisaProcesso As New PesquisaProcessoForm
                Dim resultado As DialogResult = formPesquisaProcesso.ShowDialog()
                ' Unlike the search button, this path assigns codigo even when the search returns
                ' no choice, so the box may end up empty; through TextChanged the description is
                ' then looked up again.
                processoTextBox.Text = formPesquisaProcesso.codigo
                formPesquisaProcesso.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub 'pronto

    Private Sub IdConcursoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles IdConcursoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If IdConcursoTextBox.Text = "" Then
                Dim formPesquisaConcurso As New PesquisaConcursoForm
                Dim resultado As DialogResult = formPesquisaConcurso.ShowDialog()
                ' The same applies to the concurso ID, but the year, number and description are
                ' not loaded on this path; only the search button fills them.
                IdConcursoTextBox.Text = formPesquisaConcurso.ID
                formPesquisaConcurso.Dispose()
            End If
        End If
    End Sub 'pronto

    Private Sub IdConcursoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles IdConcursoTextBox.KeyPress
        Dim tecla As Short = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then e.Handled = True
    End Sub 'pronto

    Private Sub tipoContratoComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tipoContratoComboBox.SelectedIndexChanged

        ' Only the first two characters of the item text count. Items starting with 01 or 02
        ' enable clausulaCheckBox, and any other item disables it and unchecks it, so a hidden
        ' tick cannot persist.
        If Mid(tipoContratoComboBox.Text, 1, 2) = "01" Or Mid(tipoContratoComboBox.Text, 1, 2) = "02" Then
            clausulaCheckBox.Enabled = True

        Else
            clausulaCheckBox.Enabled = False
            clausulaCheckBox.CheckState = CheckState.Unchecked

        End If
        ' Items 02 and 03 add an asterisk to the end-date label. This changes only the label;
        ' nothing in this code checks that dataTerminoTextBox is filled.
        If Mid(tipoContratoComboBox.Text, 1, 2) = "02" Or Mid(tipoContratoComboBox.Text, 1, 2) = "03" Then
            dataTerminoLabel.Text = "Data do término*"
        Else
            dataTerminoLabel.Text = "Data do término"
        End If
    End Sub 'pronto

    Private Sub indicativoAdmissaoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles indicativoAdmissaoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                sender.selectedindex = -1
            Case Keys.Enter
                processoTextBox.Focus()
        End Select
    End Sub 'pronto

    Private Sub segregacaoMassaComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles segregacaoMassaComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete : sender.selectedindex = -1
        End Select
    End Sub 'pronto

    Private Sub tipoAdmissaoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles tipoAdmissaoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete : sender.selectedindex = -1
        End Select
    End Sub 'pronto

    Private Sub regimeJornadaComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles regimeJornadaComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete : sender.selectedindex = -1
        End Select
    End Sub 'pronto

    Private Sub naturezaAtividadeComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles naturezaAtividadeComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete : sender.selectedindex = -1
        End Select
    End Sub 'pronto

    Private Sub processoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles processoTextBox.KeyPress
        Dim tecla As Short = Asc(e.KeyChar)
        tecla = SoNumeros(tecla, "")
        If tecla = 0 Then e.Handled = True
    End Sub 'pronto

    Private Sub hipoteseLegalComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles hipoteseLegalComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete : sender.selectedindex = -1
        End Select
    End Sub 'pronto

    Private Sub tipoInclusaoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles tipoInclusaoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete : sender.selectedindex = -1
        End Select
    End Sub 'pronto

    Private Sub tempoParcialComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles tempoParcialComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete : sender.selectedindex = -1
        End Select
    End Sub 'pronto

    Private Sub houveEntregaDeclaracaoBensComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles houveEntregaDeclaracaoBensComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete : sender.selectedindex = -1
            Case Keys.Enter
                ' Enter moves on from this last combo box, first to botoesToolStrip and then to
                ' salvarButton.
                botoesToolStrip.Select()
                salvarButton.Select()
        End Select
    End Sub 'pronto

    Private Sub dataNomeacaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataNomeacaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            dataPosseTextBox.Focus()
        End If
    End Sub 'pronto

    Private Sub dataPosseTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataPosseTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            dataExercicioTextBox.Focus()
        End If
    End Sub 'pronto

    Private Sub dataExercicioTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataExercicioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The two tab controls are switched first because a control on a hidden tab page
            ' cannot take the focus, so the Focus call would do nothing otherwise.
            SSTab1.SelectedIndex = 0
            SSTab2.SelectedIndex = 5
            houveEntregaDeclaracaoBensComboBox.Focus()
        End If
    End Sub 'pronto

    Private Sub grupoEspecialComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles grupoEspecialComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete : sender.selectedindex = -1
        End Select
    End Sub 'pronto

    Private Sub classificacaoConcursoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles classificacaoConcursoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            grupoEspecialComboBox.Focus()
        End If
    End Sub 'pronto

    Private Sub tipoConvocacaoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles tipoConvocacaoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete : sender.selectedindex = -1
        End Select
    End Sub 'pronto
End Class

' Runs a Windows form for browsing, creating, editing, deleting and printing specialty records,
' each keyed by a function code plus a specialty code. Every read and write goes through a new
' business-layer object per call. `Carregar` pushes a record into the controls and
' `AlimentaObjeto` builds a record back from them. `Trava` switches the toolbar and panel between
' browse and edit states. The `operacao` field, set by the new and edit buttons, decides whether
' save inserts or updates and what cancel reloads. The Enter key handlers move the user through
' the fields in a fixed order, ending on the save button.
Imports Business

Public Class EspecialidadeForm
    ''' <summary>
    ''' Set only by the new and edit buttons, and read by `Trava`, save and cancel, so it keeps its
    ''' last value after a save or cancel until one of those buttons is pressed again.
    ''' </summary>
    Dim operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' The record currently shown, replaced on load, save, delete, cancel and search; the
    ''' navigation buttons use their own local variable instead.
    ''' </summary>
    Dim especialidade As Especialidade

    Private Sub EspecialidadeForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        WindowState = FormWindowState.Normal
        ' The `/` operator yields a `Double` that is rounded back to `Integer`; for a 1366x728
        ' working area and an 800x500 form the location comes out as (283, 114).
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Height) / 2)
        Activate()

        ' Opens on the last record; if none exists, `Carregar` receives `Nothing` and blanks the
        ' form.
        especialidade = New EspecialidadeBusiness().Getlast
        Carregar(especialidade)

        Trava(EnumHelper.Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub Carregar(especialidade As Especialidade)

        ' A `Nothing` record, as from an empty table or failed lookup, falls to the `Else` branch,
        ' which clears every input and deselects the combo.
        If especialidade IsNot Nothing Then

            funcaoTextBox.Text = especialidade.Funcao
            codigoEspecialidadeTextBox.Text = especialidade.Especialidade
            descricaoEspecialidadeTextBox.Text = especialidade.Nome
            vagasTextBox.Text = especialidade.Vagas

            ' The stored `Inativa` value is used directly as the combo index (0 selects item 0, 1
            ' selects item 1), and `AlimentaObjeto` writes the index back the same way, so the
            ' combo's item order must match those values.
            ativaComboBox.SelectedIndex = CInt(especialidade.Inativa)

            cboTextBox.Text = especialidade.CBO

        Else
            funcaoTextBox.Clear()
            codigoEspecialidadeTextBox.Clear()
            descricaoEspecialidadeTextBox.Clear()
            vagasTextBox.Clear()
            ativaComboBox.SelectedIndex = -1
            cboTextBox.Clear()
        End If

    End Sub

    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)

        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)
        ' When editing an existing record, the function and specialty codes that form its key are
        ' locked, so that `Update` and the cancel reload via `GetEspecialidade` still address the
        ' stored record; in every other state, new records included, both stay editable.
        If botoes = EnumHelper.Botoes.Editar And operacao = EnumHelper.OperacaoNet.Alteracao Then
            codigoEspecialidadeTextBox.ReadOnly = True
            codigoEspecialidadeTextBox.BackColor = SystemColors.ControlLight
            funcaoTextBox.ReadOnly = True
            funcaoTextBox.BackColor = SystemColors.ControlLight
        Else
            codigoEspecialidadeTextBox.ReadOnly = False
            codigoEspecialidadeTextBox.BackColor = Color.White
            funcaoTextBox.ReadOnly = False
            funcaoTextBox.BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Alimenta o objeto especialidade com os dados digitados pelo usuario
    ''' </summary>
    Private Function AlimentaObjeto() As Especialidade
        ' Builds a fresh object entirely from the screen rather than altering the loaded one, so
        ' whatever the user typed is what gets inserted, updated or deleted.
        Dim especialidade As New Especialidade
        especialidade.Especialidade = codigoEspecialidadeTextBox.Text
        especialidade.Nome = descricaoEspecialidadeTextBox.Text
        especialidade.Inativa = ativaComboBox.SelectedIndex
        especialidade.Funcao = funcaoTextBox.Text
        especialidade.Vagas = vagasTextBox.Text
        especialidade.CBO = cboTextBox.Text

        Return especialidade
    End Function

    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        ' Unlocks the panel before clearing it, so the record that was shown is wiped from every
        ' control `Utils.Limpar` covers and the user starts with an empty entry form.
        Trava(EnumHelper.Botoes.Editar)
        funcaoTextBox.Focus()
        Utils.Limpar(principalPanel, Nothing)

    End Sub

    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click

        ' An empty code box means no record is loaded, so there is nothing to edit.
        If codigoEspecialidadeTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            operacao = EnumHelper.OperacaoNet.Alteracao
            Trava(EnumHelper.Botoes.Editar)
            descricaoEspecialidadeTextBox.Focus()
        End If

    End Sub

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click


        ' Checks the description box that the function `TextChanged` lookup fills, not the code
        ' box, so the function code is accepted only when that lookup returned a non-empty
        ' description.
        If funcaoDescricaoTextBox.Text = "" Then
            MsgBox("Campo Função obrigatório em branco!", MsgBoxStyle.Information)
            funcaoDescricaoTextBox.Focus()
            Exit Sub
        End If


        If codigoEspecialidadeTextBox.Text = "" Then
            MsgBox("Campo Código obrigatório em branco!", MsgBoxStyle.Information)
            codigoEspecialidadeTextBox.Focus()
            Exit Sub
        End If

        If descricaoEspecialidadeTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatório em branco!", MsgBoxStyle.Information)
            descricaoEspecialidadeTextBox.Focus()
            Exit Sub
        End If

        ' An index of -1 means no choice, which the Delete key in the combo can also produce.
        If ativaComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Ativo obrigatório em branco", MsgBoxStyle.Information)
            ativaComboBox.Focus()
            Exit Sub
        End If

        especialidade = AlimentaObjeto()

        Dim retorno As Boolean

        If operacao = EnumHelper.OperacaoNet.Novo Then

            ' Only new records are checked for a duplicate; a count above zero rejects the save
            ' and empties the code box so another code can be typed.
            Dim verificaCodigo As Integer
            verificaCodigo = New EspecialidadeBusiness().VerificaCodigo(codigoEspecialidadeTextBox.Text)

            If verificaCodigo > 0 Then
                MsgBox("Código Já existente!", MsgBoxStyle.Information)
                codigoEspecialidadeTextBox.Focus()
                codigoEspecialidadeTextBox.Text = ""
                Exit Sub
            End If

            retorno = New EspecialidadeBusiness().Insert(especialidade)
        Else
            retorno = New EspecialidadeBusiness().Update(especialidade)
        End If

        ' On failure the form stays in edit mode with the user's input intact so the save can be
        ' retried; on success it returns to browse state with the saved values still shown.
        If retorno = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            botoesToolStrip.Focus()
            novoButton.Select()
            Trava(EnumHelper.Botoes.Inicio)
        End If

    End Sub

    Private Sub excluirButton_Click(sender As Object, e As EventArgs) Handles excluirButton.Click
        Dim retorno As Boolean

        If codigoEspecialidadeTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The confirmation comes before the employee link check, so that query runs only after the
        ' user has agreed to delete.
        If MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        ' Returns how many employees use this function and specialty pair; any positive count
        ' blocks the deletion and is shown to the user.
        Dim funcionarios = New FuncionarioBusiness().VerificaVinculoEspecialidade(funcaoTextBox.Text, codigoEspecialidadeTextBox.Text)
        If funcionarios > 0 Then
            MsgBox("A secretaria selecionada não pode ser excluída pois existem  " & funcionarios & " funcionários vinculados a ela!", MsgBoxStyle.Information)
            Exit Sub
        End If

        especialidade = AlimentaObjeto()


        retorno = New EspecialidadeBusiness().Delete(especialidade)

        If retorno = False Then
            MsgBox("Erro ao excluir regitro!", MsgBoxStyle.Critical)
        Else
            ' After a successful delete the form moves to the last remaining record, or blanks if
            ' none remain.
            especialidade = New EspecialidadeBusiness().Getlast
            Carregar(especialidade)
        End If

    End Sub

    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click

        ' A cancelled new entry has no stored record to return to, so the last record is shown; a
        ' cancelled edit reloads the stored version by the key fields that `Trava` kept locked.
        If operacao = EnumHelper.OperacaoNet.Novo Then
            especialidade = New EspecialidadeBusiness().Getlast
        Else
            especialidade = New EspecialidadeBusiness().GetEspecialidade(funcaoTextBox.Text, codigoEspecialidadeTextBox.Text)
        End If
        Carregar(especialidade)
        Trava(EnumHelper.Botoes.Inicio)

    End Sub

    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click

        Dim pesquisaEspecialidadeForm As New PesquisaEspecialidadeForm
        Dim dr As DialogResult
        dr = pesquisaEspecialidadeForm.ShowDialog
        ' The lookup runs only when the search form has set both `cFuncao` and `colEspecialidade`,
        ' so closing it without choosing leaves the current record on screen.
        If pesquisaEspecialidadeForm.cFuncao IsNot Nothing And pesquisaEspecialidadeForm.colEspecialidade IsNot Nothing Then
            especialidade = New EspecialidadeBusiness().GetEspecialidade(pesquisaEspecialidadeForm.funcao,
                                                        pesquisaEspecialidadeForm.especialidade)
            ' If the chosen key no longer resolves to a record, the form falls back to the last
            ' record instead of blanking.
            If especialidade Is Nothing Then
                especialidade = New EspecialidadeBusiness().Getlast
            End If
            Carregar(especialidade)
        End If
        pesquisaEspecialidadeForm.Dispose()

    End Sub

    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        Dim report As New Stimulsoft.Report.StiReport
        Dim dados As List(Of Especialidade) = New EspecialidadeBusiness().ListRelatorio
        Dim firma As Firma = New FirmaBusiness().GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Especialidade.mrt")
        ' Clears the report's own data connections so it reads only the business objects
        ' registered below: the company record and the full specialty list.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        report.RegData("Firma", firma)
        report.RegData("Especialidade", dados)
        report.Compile()
        report.Show()

    End Sub

    Private Sub funcaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcaoTextBox.TextChanged
        ' Re-runs on every keystroke, so the description tracks the code as it is typed, and the
        ' save validation depends on it.
        funcaoDescricaoTextBox.Text = New FuncaoBusiness().GetSingle(funcaoTextBox.Text)
    End Sub

    Private Sub cboTextBox_TextChanged(sender As Object, e As EventArgs) Handles cboTextBox.TextChanged
        descricaoCBOTextBox.Text = New CBOBusiness().GetSingle(cboTextBox.Text)
    End Sub

    Private Sub funcaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcaoTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter in an empty box opens the function search and copies the chosen code back,
            ' which fires the `TextChanged` lookup; both Enter blocks then run in order, so focus
            ' finishes on the specialty code box.
            If funcaoTextBox.Text = "" Then
                Dim pesquisaFuncaoForm As New PesquisaFuncaoForm
                Dim dr As DialogResult
                dr = pesquisaFuncaoForm.ShowDialog
                funcaoTextBox.Text = pesquisaFuncaoForm.codigo
                pesquisaFuncaoForm.Dispose()
            Else
                cboTextBox.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            codigoEspecialidadeTextBox.Focus()
        End If

    End Sub

    Private Sub cboTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles cboTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Same pattern as the function box: an empty box opens the CBO search, and in every
            ' case Enter then moves focus to the save button.
            If cboTextBox.Text = "" Then
                Dim pesquisaCBOForm As New PesquisaCBOForm
                Dim dr As DialogResult
                dr = pesquisaCBOForm.ShowDialog
                cboTextBox.Text = pesquisaCBOForm.Codigo
                pesquisaCBOForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub funcaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcaoTextBox.KeyPress
        Dim Key As Short = Asc(e.KeyChar)
        ' `Utils.SoNumeros` returning 0 marks a character to drop; setting `Handled` stops it from
        ' reaching the box. The three handlers below apply the same filter.
        Key = Utils.SoNumeros(Key, "")
        If Key = 0 Then e.Handled = True
    End Sub

    Private Sub codigoEspecialidadeTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoEspecialidadeTextBox.KeyPress
        Dim Key As Short = Asc(e.KeyChar)
        Key = Utils.SoNumeros(Key, "")
        If Key = 0 Then e.Handled = True
    End Sub

    Private Sub cboTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboTextBox.KeyPress
        Dim Key As Short = Asc(e.KeyChar)
        Key = Utils.SoNumeros(Key, "")
        If Key = 0 Then e.Handled = True
    End Sub

    Private Sub VagasTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles vagasTextBox.KeyPress
        Dim Key As Short = Asc(e.KeyChar)
        Key = Utils.SoNumeros(Key, "")
        If Key = 0 Then e.Handled = True
    End Sub

    Private Sub ativaComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ativaComboBox.KeyDown

        ' Delete clears the choice, which save then rejects; Enter leaves the `Select` and moves
        ' on to the vacancies box; any other key leaves focus where it is.
        Select Case e.KeyCode
            Case Keys.Delete
                ativaComboBox.SelectedIndex = -1
                Exit Sub
            Case Keys.Enter
            Case Else
                Exit Sub
        End Select

        vagasTextBox.Focus()


    End Sub

    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        Dim especialidade As Especialidade
        ' Unlike previous and next, first and last load whatever comes back, so an empty table
        ' blanks the form.
        especialidade = New EspecialidadeBusiness().GetFirst
        Carregar(especialidade)
    End Sub

    ''' <summary>
    ''' Stepping is keyed on the function code and then the specialty code, so a function must
    ''' already be loaded. If nothing comes back at either end, the current record stays on screen.
    ''' </summary>
    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        If funcaoTextBox.Text = "" Then Exit Sub
        Dim especialidade As Especialidade
        especialidade = New EspecialidadeBusiness().GetPrevious(funcaoTextBox.Text, codigoEspecialidadeTextBox.Text)
        If especialidade IsNot Nothing Then
            Carregar(especialidade)

        End If
    End Sub

    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        If funcaoTextBox.Text = "" Then Exit Sub
        Dim especialidade As Especialidade
        ' Mirrors the previous button using `GetNext`, keyed on the same function and specialty
        ' pair.
        especialidade = New EspecialidadeBusiness().GetNext(funcaoTextBox.Text, codigoEspecialidadeTextBox.Text)
        If especialidade IsNot Nothing Then
            Carregar(especialidade)

        End If
    End Sub

    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        Dim especialidade As Especialidade
        especialidade = New EspecialidadeBusiness().Getlast()
        Carregar(especialidade)
    End Sub

    Private Sub especialidadeTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoEspecialidadeTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            descricaoEspecialidadeTextBox.Focus()
        End If
    End Sub

    Private Sub nomeTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles descricaoEspecialidadeTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ativaComboBox.Focus()
        End If
    End Sub

    Private Sub vagasTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles vagasTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboTextBox.Focus()
        End If
    End Sub

    Private Sub EspecialidadeForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Selection made in `Load` happens before the form is visible, so it is repeated here once
        ' the form is shown.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Function VerificaAbertura()
        ' Counts any open instance, including this one once it is open, so callers can avoid
        ' opening a second copy.
        If Application.OpenForms.OfType(Of EspecialidadeForm).Any Then
            Return True
        Else
            Return False
        End If
    End Function

End Class

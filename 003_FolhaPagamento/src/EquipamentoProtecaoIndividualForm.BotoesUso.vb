' Handles the buttons, navigation, lookups and input filtering of an EPI form whose handlers
' branch on tabs 0, 1 and 2 of TabControl1: tab 0 edits an EPI record, tab 1 edits a usage record
' whose people or units are listed in selecaoGridControl, and tab 2 starts a movement with its
' dates. Each toolbar handler reads TabControl1.SelectedIndex, calls a new EPIBusiness or
' PesquisaUsoEpiBusiness instance, and then refreshes the screen through Carregar, CarregarUso and
' AlimentaGridUsoEpi. The operacao field is set by novoButton_Click and alterarButton_Click and
' read by cancelarButton_Click, while the epi and usoEpi fields hold the record loaded last. Trava
' switches the buttons between editing and idle. The checked radio button decides which search
' dialog and which description lookup selecioneTextBox uses.
Imports Business
Imports DevExpress.XtraGrid

Partial Public Class EquipamentoProtecaoIndividualForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The new code is the stored maximum plus one, computed before anything is saved; for example,
    ''' MaxCodigo returning 41 puts 42 in the code box. Each tab writes to its own code box, and tab
    ''' 2 also pre-fills today's date as dd/MM/yyyy.
    ''' </summary>
    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        If Me.TabControl1.SelectedIndex = 0 Then
            ' cancelarButton_Click checks operacao = Novo to decide whether to show the last saved
            ' record rather than re-reading the unsaved code shown on screen.
            operacao = EnumHelper.OperacaoNet.Novo
            Trava(EnumHelper.Botoes.Editar)

            Utils.Limpar(principalPanel, Nothing)
            descricaoCadastroCodigoTextBox.Focus()
            Dim novoCodigo As Integer = (New EPIBusiness).MaxCodigo
            novoCodigo += 1
            cadastroCodigoTextBox.Text = novoCodigo.ToString
        End If


        If Me.TabControl1.SelectedIndex = 1 Then
            operacao = EnumHelper.OperacaoNet.Novo
            Trava(EnumHelper.Botoes.Editar)
            ' Tab 1 also empties the grid, so no rows from the usage record loaded before stay
            ' listed under the new code.
            Utils.Limpar(principalPanel, Nothing)

            Dim novo As Integer = (New PesquisaUsoEpiBusiness).MaxCodigo
            novo += 1

            codigoUsoTextBox.Text = novo.ToString
            LimpaGridUsoEpi()

        End If

        If Me.TabControl1.SelectedIndex = 2 Then
            operacao = EnumHelper.OperacaoNet.Novo

            Trava(EnumHelper.Botoes.Editar)

            Utils.Limpar(principalPanel, Nothing)

            ' Movement codes come from their own maximum, MaxCodigoMovimentoEpi, and not from the
            ' usage maximum used by tab 1.
            Dim novoCodigo As Integer = (New PesquisaUsoEpiBusiness).MaxCodigoMovimentoEpi
            novoCodigo += 1

            codigoMovimetacaoTextBox.Text = novoCodigo.ToString
            dataMovimentacaoTextBox.Text = DateTime.Now.ToString("dd/MM/yyyy")
        End If

    End Sub

    ''' <summary>
    ''' Only tab 0 checks that a record is loaded before entering edit mode. Tab 1 enters edit mode
    ''' with no check, and tab 2 does nothing.
    ''' </summary>
    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click

        If Me.TabControl1.SelectedIndex = 0 Then
            If String.IsNullOrEmpty(cadastroCodigoTextBox.Text.Trim) Then
                MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Exclamation)
            Else
                operacao = EnumHelper.OperacaoNet.Alteracao


                Trava(EnumHelper.Botoes.Editar)
            End If
        End If

        If Me.TabControl1.SelectedIndex = 1 Then
            operacao = EnumHelper.OperacaoNet.Alteracao
            Trava(EnumHelper.Botoes.Editar)
        End If

        If Me.TabControl1.SelectedIndex = 2 Then
        End If

    End Sub

    ''' <summary>
    ''' Only tab 0 restores anything: the record is read again from the business layer, so unsaved
    ''' edits on screen are discarded. Tabs 1 and 2 do nothing.
    ''' </summary>
    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        If Me.TabControl1.SelectedIndex = 0 Then
            ' After an abandoned Novo, the code box holds a code that was never saved, so the last
            ' record is loaded instead. After Alteracao, the record is re-read by the code on
            ' screen.
            If operacao = EnumHelper.OperacaoNet.Novo Then
                epi = (New EPIBusiness).GetLast
            Else
                epi = (New EPIBusiness).GetEpi(cadastroCodigoTextBox.Text.Trim)
            End If

            Carregar(epi)
            Trava(EnumHelper.Botoes.Inicio)
        End If

        If Me.TabControl1.SelectedIndex = 1 Then
        End If

        If Me.TabControl1.SelectedIndex = 2 Then

        End If


    End Sub

    ''' <summary>
    ''' Enter moves focus along the chain descrição, certificado, data de validade, validade de
    ''' utilização only when the current box has non-blank text, so a blank field keeps the focus.
    ''' </summary>
    Private Sub descricaoCadastroCodigoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles descricaoCadastroCodigoTextBox.KeyDown
        If Not String.IsNullOrEmpty(descricaoCadastroCodigoTextBox.Text.Trim) Then
            If e.KeyCode = Keys.Enter Then
                certificadoTextBox.Focus()
            End If
        End If
    End Sub

    Private Sub certificadoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles certificadoTextBox.KeyDown
        If Not String.IsNullOrEmpty(certificadoTextBox.Text.Trim) Then
            If e.KeyCode = Keys.Enter Then
                dataValidadeTextBox.Focus()
            End If
        End If
    End Sub

    Private Sub dataValidadeTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataValidadeTextBox.KeyDown
        If Not String.IsNullOrEmpty(dataValidadeTextBox.Text.Trim) Then
            If e.KeyCode = Keys.Enter Then
                validadeUtilizacaoTextBox.Focus()
            End If
        End If
    End Sub

    Private Sub validadeUtilizacaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles validadeUtilizacaoTextBox.KeyDown
        If Not String.IsNullOrEmpty(validadeUtilizacaoTextBox.Text.Trim) Then
            If e.KeyCode = Keys.Enter Then
                ' The last field of the chain moves on with SelectNextControl: forward, tab-stop
                ' controls only, nested controls included, wrapping at the end.
                Me.SelectNextControl(validadeUtilizacaoTextBox, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(sender As Object, e As EventArgs) Handles excluirButton.Click
        If Me.TabControl1.SelectedIndex = 0 Then
            If String.IsNullOrEmpty(cadastroCodigoTextBox.Text.Trim) Then
                MsgBox("Não foi encontrado registro para exclusão!", MsgBoxStyle.Information)
                Exit Sub
            Else
                ' Tab 0 deletes only after an explicit Yes; No leaves the record in place.
                Dim resultado1 As MsgBoxResult = MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                If resultado1 = MsgBoxResult.No Then
                    Exit Sub
                End If

                ' Delete receives an object built from the current screen fields by
                ' AlimentaObjeto, not a fresh read from the business layer.
                epi = AlimentaObjeto()


                Dim deletado As Boolean = (New EPIBusiness).Delete(epi)
                If deletado = False Then
                    MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
                Else
                    ' After a successful delete the last remaining record is shown, so the screen
                    ' never keeps the deleted code.
                    epi = (New EPIBusiness()).GetLast
                    Carregar(epi)
                End If

            End If


        End If
        ' On tab 1, deletion needs both codes, no movement referencing the pair, and at least one
        ' stored row for the pair, in that order, followed by a confirmation.
        If Me.TabControl1.SelectedIndex = 1 Then

            If String.IsNullOrEmpty(codigoUsoTextBox.Text) Then
                MsgBox("Selecione um Registro para excluir.")
                Return
            End If

            If String.IsNullOrEmpty(codigoEpiTextBox.Text) Then
                MsgBox("Codigo epi não informado para excluir")
                codigoEpiTextBox.Focus()
                Return
            End If

            ' Any movement blocks the delete; for example, ContaMovimento returning 2 shows the
            ' message and stops before anything is counted or deleted.
            Dim ContaAlteraMovimentacao As Integer = (New PesquisaUsoEpiBusiness).ContaMovimento(codigoEpiTextBox.Text, codigoUsoTextBox.Text)
            If ContaAlteraMovimentacao > 0 Then
                MsgBox("Já existe movimentação para este registro. Para excluir cancele a movimentação.")
                Exit Sub
            End If

            ' When ContarUsoEpi2 returns 0, the handler ends silently with no message and no
            ' delete.
            Dim contaregistro As Integer = (New PesquisaUsoEpiBusiness).ContarUsoEpi2(codigoEpiTextBox.Text, codigoUsoTextBox.Text)

            If contaregistro > 0 Then
                Dim resultadoDialog As DialogResult = MessageBox.Show("Tem certeza que deseja excluir cadastro de uso para EPI ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If resultadoDialog = System.Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    ' Delete takes the usage code first and the EPI code second, the reverse of
                    ' the argument order used by ContaMovimento and ContarUsoEpi2.
                    Dim deletou As Boolean = (New PesquisaUsoEpiBusiness).Delete(codigoUsoTextBox.Text.Trim, codigoEpiTextBox.Text.Trim)
                    If deletou Then
                        MsgBox("Registro excluído com sucesso")
                    End If

                End If

            End If


        End If
        If Me.TabControl1.SelectedIndex = 2 Then

        End If

    End Sub

    ''' <summary>
    ''' On tab 1 the grid is filled only when a record is found. AlimentaGridUsoEpi converts both
    ''' code boxes with CInt, so it needs codes that CarregarUso has just written.
    ''' </summary>
    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        If Me.TabControl1.SelectedIndex = 0 Then
            Dim primeiro As Business.EPI = (New EPIBusiness).GetFirst
            Carregar(primeiro)
        End If

        If Me.TabControl1.SelectedIndex = 1 Then
            usoEpi = (New Business.PesquisaUsoEpiBusiness).GetFirst
            CarregarUso(usoEpi)

            If Not IsNothing(usoEpi) Then
                AlimentaGridUsoEpi()
            End If

        End If
    End Sub

    ''' <summary>
    ''' The current code is the anchor for GetPrevious. An empty code box makes the button do
    ''' nothing on either tab.
    ''' </summary>
    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        If Me.TabControl1.SelectedIndex = 0 Then
            If Not String.IsNullOrEmpty(cadastroCodigoTextBox.Text.Trim) Then
                Dim anterior As EPI = (New EPIBusiness).GetPrevious(CInt(cadastroCodigoTextBox.Text.Trim))
                ' When there is no earlier record, tab 0 keeps the current record on screen. Tab 1
                ' still calls CarregarUso, which ignores Nothing, and skips the grid reload.
                If Not anterior Is Nothing Then
                    Carregar(anterior)
                End If
            End If
        End If

        If Me.TabControl1.SelectedIndex = 1 Then

            If Not String.IsNullOrEmpty(codigoUsoTextBox.Text.Trim) Then

                usoEpi = (New Business.PesquisaUsoEpiBusiness).GetPrevious(CInt(codigoUsoTextBox.Text.Trim))
                CarregarUso(usoEpi)
                If Not IsNothing(usoEpi) Then
                    AlimentaGridUsoEpi()
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors anteriorButton_Click with GetNext: the current code is the anchor, and the screen
    ''' stays as it is when no later record exists.
    ''' </summary>
    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        If Me.TabControl1.SelectedIndex = 0 Then
            If Not String.IsNullOrEmpty(cadastroCodigoTextBox.Text.Trim) Then
                Dim proximo As EPI = (New EPIBusiness).GetNext(CInt(cadastroCodigoTextBox.Text.Trim))
                If Not proximo Is Nothing Then
                    Carregar(proximo)
                End If
            End If
        End If

        If Me.TabControl1.SelectedIndex = 1 Then

            If Not String.IsNullOrEmpty(codigoUsoTextBox.Text.Trim) Then

                usoEpi = (New Business.PesquisaUsoEpiBusiness).GetNext(CInt(codigoUsoTextBox.Text.Trim))
                CarregarUso(usoEpi)
                If Not IsNothing(usoEpi) Then
                    AlimentaGridUsoEpi()
                End If


            End If
        End If
    End Sub


    ''' <summary>
    ''' Mirrors primeiroButton_Click with GetLast, including the rule that tab 1 fills the grid only
    ''' when a record is found.
    ''' </summary>
    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        If Me.TabControl1.SelectedIndex = 0 Then
            Dim ultimo As Business.EPI = (New EPIBusiness).GetLast
            Carregar(ultimo)
        End If

        If Me.TabControl1.SelectedIndex = 1 Then

            usoEpi = (New Business.PesquisaUsoEpiBusiness).GetLast
            CarregarUso(usoEpi)

            If Not IsNothing(usoEpi) Then
                AlimentaGridUsoEpi()
            End If

        End If

    End Sub


    ''' <summary>
    ''' Each radio handler also runs when its button is unchecked, so the Checked test lets only the
    ''' newly selected kind relabel the box. Both lookup boxes are cleared so a code typed for one
    ''' kind is not read as another.
    ''' </summary>
    Private Sub funcionarioRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles funcionarioRadioButton.CheckedChanged
        If funcionarioRadioButton.Checked Then
            selecioneLabel.Text = "Funcionário"
            selecioneTextBox.Text = ""
            descricaoSelecioneTextBox.Text = ""

        End If
    End Sub

    Private Sub secretariaRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles secretariaRadioButton.CheckedChanged
        If secretariaRadioButton.Checked Then
            selecioneLabel.Text = "Secretaria"
            selecioneTextBox.Text = ""
            descricaoSelecioneTextBox.Text = ""

        End If
    End Sub

    Private Sub secaoRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles secaoRadioButton.CheckedChanged
        If secaoRadioButton.Checked Then
            selecioneLabel.Text = "Seção"
            selecioneTextBox.Text = ""
            descricaoSelecioneTextBox.Text = ""


        End If
    End Sub

    Private Sub funcaoRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles funcaoRadioButton.CheckedChanged
        If funcaoRadioButton.Checked Then
            selecioneLabel.Text = "Função"
            selecioneTextBox.Text = ""
            descricaoSelecioneTextBox.Text = ""


        End If
    End Sub

    Private Sub localTrabalhoRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles localTrabalhoRadioButton.CheckedChanged
        If localTrabalhoRadioButton.Checked Then
            selecioneLabel.Text = "Local de Trabalho"
            selecioneTextBox.Text = ""
            descricaoSelecioneTextBox.Text = ""


        End If
    End Sub

    ''' <summary>
    ''' A return of 0 from Utils.SoNumeros is treated as a rejected key, and Handled = True drops
    ''' the character before it reaches the box.
    ''' </summary>
    Private Sub selecioneTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles selecioneTextBox.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter on an empty box opens the search dialog for the checked kind. A chosen code is written
    ''' into selecioneTextBox, and the resulting TextChanged fills the description.
    ''' </summary>
    Private Sub selecioneTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles selecioneTextBox.KeyDown

        If funcionarioRadioButton.Checked Then
            If selecioneTextBox.Text = "" Then
                If e.KeyCode() = Keys.Enter Then
                    Dim pesquisa As New PesquisaFuncionarioForm
                    Dim result As DialogResult = pesquisa.ShowDialog()
                    pesquisa.Dispose()
                    ' For an employee, the code is accepted only when GetAdvertencia finds the
                    ' employee and VerificaAdvertenciaDemitido returns Nothing. A dismissed
                    ' employee triggers the message, and the box stays empty.
                    If Not pesquisa.codigo Is Nothing Then
                        Dim funcionario As Business.Funcionario = (New Business.FuncionarioBusiness).GetAdvertencia(pesquisa.codigo)
                        If Not funcionario Is Nothing Then
                            Dim demitido As Business.Funcionario = (New Business.FuncionarioBusiness).VerificaAdvertenciaDemitido(pesquisa.codigo)
                            If Not demitido Is Nothing Then
                                MsgBox("Funcionário demitido!", MsgBoxStyle.Information)
                                selecioneTextBox.Focus()
                                Exit Sub
                            End If

                            selecioneTextBox.Text = pesquisa.codigo.ToString
                        End If
                    End If
                End If
            End If
        End If
        ' For secretaria, seção, função and local de trabalho, the object returned by the lookup
        ' is not used. Only the code is written, and the description comes from
        ' selecioneTextBox_TextChanged.
        If secretariaRadioButton.Checked Then
                If selecioneTextBox.Text = "" Then
                    If e.KeyCode() = Keys.Enter Then
                        Dim pesquisa As New PesquisaSecretariaForm
                        Dim result As DialogResult = pesquisa.ShowDialog()
                        If Not pesquisa.codigo Is Nothing Then
                        Dim secretaria As Business.Secretaria = (New Business.SecretariaBusiness).GetSecretaria(pesquisa.codigo)
                        selecioneTextBox.Text = pesquisa.codigo.ToString
                        End If
                        pesquisa.Dispose()
                    End If
                End If
        End If
        If secaoRadioButton.Checked Then
                If selecioneTextBox.Text = "" Then
                    If e.KeyCode() = Keys.Enter Then
                        Dim pesquisa As New PesquisaSecaoForm
                        Dim result As DialogResult = pesquisa.ShowDialog()
                        If Not pesquisa.codigo Is Nothing Then
                        Dim secao As String = (New Business.SecaoBusiness).GetSingle(pesquisa.codigo)
                        selecioneTextBox.Text = pesquisa.codigo.ToString
                        End If
                        pesquisa.Dispose()
                    End If
                End If
        End If
        If funcaoRadioButton.Checked Then
                If selecioneTextBox.Text = "" Then
                    If e.KeyCode() = Keys.Enter Then
                        Dim pesquisa As New PesquisaFuncaoForm
                        Dim result As DialogResult = pesquisa.ShowDialog()
                        If Not pesquisa.codigo Is Nothing Then
                        Dim funcao As String = (New Business.FuncaoBusiness).GetSingle(pesquisa.codigo)
                        selecioneTextBox.Text = pesquisa.codigo.ToString
                        End If
                        pesquisa.Dispose()
                    End If
                End If
        End If
        If localTrabalhoRadioButton.Checked Then
                If selecioneTextBox.Text = "" Then
                    If e.KeyCode() = Keys.Enter Then
                        Dim pesquisa As New PesquisaLocalTrabalhoForm
                        Dim result As DialogResult = pesquisa.ShowDialog()
                        If Not pesquisa.codigo Is Nothing Then
                        Dim localTrabalho As Business.LocalTrabalho = (New Business.LocalTrabalhoBusiness).GetLocalTrabalho(pesquisa.codigo)
                        selecioneTextBox.Text = pesquisa.codigo.ToString
                        End If
                        pesquisa.Dispose()
                    End If
                End If
            End If
    End Sub

    ''' <summary>
    ''' Resolves the description for the checked kind each time the text changes. A blank box or a
    ''' lookup that returns Nothing clears the description.
    ''' </summary>
    Private Sub selecioneTextBox_TextChanged(sender As Object, e As EventArgs) Handles selecioneTextBox.TextChanged
        If funcionarioRadioButton.Checked Then
            If Not String.IsNullOrEmpty(selecioneTextBox.Text.Trim) Then
                Dim funcionario As Business.Funcionario = (New Business.FuncionarioBusiness).GetFuncionario(selecioneTextBox.Text)
                If Not funcionario Is Nothing Then
                    ' For employees and secretarias, the box text is rewritten with the record's
                    ' Codigo. That assignment raises TextChanged again, which repeats the lookup
                    ' for the rewritten text.
                    selecioneTextBox.Text = funcionario.Codigo.ToString
                    descricaoSelecioneTextBox.Text = funcionario.Nome
                Else
                    descricaoSelecioneTextBox.Text = ""
                End If
            Else
                descricaoSelecioneTextBox.Text = ""
            End If
        End If
        If secretariaRadioButton.Checked Then
            If Not String.IsNullOrEmpty(selecioneTextBox.Text.Trim) Then
                Dim secretaria = (New Business.SecretariaBusiness).GetDescricao(selecioneTextBox.Text.Trim)
                If Not secretaria Is Nothing Then
                    selecioneTextBox.Text = secretaria.Codigo.ToString
                    descricaoSelecioneTextBox.Text = secretaria.Nome
                Else
                    descricaoSelecioneTextBox.Text = ""
                End If
            Else
                descricaoSelecioneTextBox.Text = ""
            End If
        End If
        If secaoRadioButton.Checked Then
            If Not String.IsNullOrEmpty(selecioneTextBox.Text.Trim) Then
                ' Seção, função and local de trabalho lookups return only a description string, so
                ' the typed code is left as it is.
                Dim secao As String = (New Business.SecaoBusiness).GetSingle(selecioneTextBox.Text.Trim)
                If Not secao Is Nothing Then
                    descricaoSelecioneTextBox.Text = secao

                Else
                    descricaoSelecioneTextBox.Text = ""
                End If
            Else
                descricaoSelecioneTextBox.Text = ""
            End If
        End If
        If funcaoRadioButton.Checked Then
            If Not String.IsNullOrEmpty(selecioneTextBox.Text.Trim) Then
                Dim funcao As String = (New Business.FuncaoBusiness).GetSingle(selecioneTextBox.Text.Trim)
                If Not funcao Is Nothing Then
                    descricaoSelecioneTextBox.Text = funcao

                Else
                    descricaoSelecioneTextBox.Text = ""
                End If
            Else
                descricaoSelecioneTextBox.Text = ""
            End If
        End If
        If localTrabalhoRadioButton.Checked Then
            If Not String.IsNullOrEmpty(selecioneTextBox.Text.Trim) Then
                Dim localTrabalho As String = (New Business.LocalTrabalhoBusiness).GetDescricao(selecioneTextBox.Text.Trim)
                If Not localTrabalho Is Nothing Then
                    descricaoSelecioneTextBox.Text = localTrabalho

                Else
                    descricaoSelecioneTextBox.Text = ""
                End If
            Else
                descricaoSelecioneTextBox.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Whatever tab is selected, the chosen EPI is loaded into the tab 0 fields. Codigo is read
    ''' before the dialog is disposed.
    ''' </summary>
    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click
        Dim pesquisaForm As New PesquisaEPIForm
        Dim result As DialogResult = pesquisaForm.ShowDialog()
        If Not pesquisaForm.Codigo Is Nothing Then

            epi = (New EPIBusiness).GetEpi(pesquisaForm.Codigo)
            Carregar(epi)
        End If
        pesquisaForm.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps the usage code box numeric, using the same 0-means-rejected rule as
    ''' selecioneTextBox_KeyPress, because navigation and AlimentaGridUsoEpi convert its text with
    ''' CInt.
    ''' </summary>
    Private Sub codigoUsoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoUsoTextBox.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub codigoEpiTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoEpiTextBox.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter on an empty EPI code box opens the EPI search. The chosen code is kept only when
    ''' GetNome returns a value, and codigoEpiTextBox_TextChanged then fills the description.
    ''' </summary>
    Private Sub codigoEpiTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoEpiTextBox.KeyDown

        If codigoEpiTextBox.Text = "" Then
            If e.KeyCode() = Keys.Enter Then

                Dim pesquisa As New PesquisaEPIForm
                Dim result As DialogResult = pesquisa.ShowDialog()
                If Not pesquisa.Codigo Is Nothing Then
                    Dim epi = (New Business.EPIBusiness).GetNome(pesquisa.Codigo)
                    If epi IsNot Nothing Then
                        codigoEpiTextBox.Text = pesquisa.Codigo.ToString
                    End If
                End If
                pesquisa.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The description shown is the ToString of whatever GetNome returns. It is cleared when the
    ''' box is blank or nothing is found.
    ''' </summary>
    Private Sub codigoEpiTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoEpiTextBox.TextChanged
        If Not String.IsNullOrEmpty(codigoEpiTextBox.Text.Trim) Then
            Dim epi = (New Business.EPIBusiness).GetNome(codigoEpiTextBox.Text)

            If Not epi Is Nothing Then
                descricaoCodigoEpiTextBox.Text = epi.ToString
            Else
                descricaoCodigoEpiTextBox.Text = ""
            End If
        Else
            descricaoCodigoEpiTextBox.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Maps the checked radio button to a search type: funcionário 1, secretaria 2, seção 3, função
    ''' 4, local de trabalho 5. With none checked, tipoPesquisa stays at its default of 0.
    ''' </summary>
    Private Sub selecionarButton_Click(sender As Object, e As EventArgs) Handles selecionarButton.Click
        Dim pesquisaForm As New PesquisaUsoEpiForm

        Dim tipoPesquisa As Integer

        If funcionarioRadioButton.Checked Then
            tipoPesquisa = 1
        End If
        If secretariaRadioButton.Checked Then
            tipoPesquisa = 2
        End If
        If secaoRadioButton.Checked Then
            tipoPesquisa = 3
        End If
        If funcaoRadioButton.Checked Then
            tipoPesquisa = 4
        End If
        If localTrabalhoRadioButton.Checked Then
            tipoPesquisa = 5
        End If

        pesquisaForm.Tipo = tipoPesquisa

        ' A code filter is passed only when one was typed; otherwise Codigo is left unset and the
        ' dialog receives only the type.
        If Not String.IsNullOrEmpty(selecioneTextBox.Text.Trim) Then

            pesquisaForm.Codigo = CInt(selecioneTextBox.Text.Trim)
        End If

        Dim result As DialogResult = pesquisaForm.ShowDialog()
        ' ListUsoEpi is read before Dispose and replaces the grid source whatever DialogResult the
        ' dialog returned.
        Dim lista As List(Of PesquisaUsoEpi) = pesquisaForm.ListUsoEpi

        selecaoGridControl.DataSource = lista
        pesquisaForm.Dispose()

    End Sub

    ''' <summary>
    ''' Builds one PesquisaUsoEpi per data row of the grid. Every item shares the usage and EPI
    ''' codes from the text boxes, and only Chapa comes from the row; for example, 3 rows with usage
    ''' 5 and EPI 12 give three items (5, 12, chapa).
    ''' </summary>
    Private Function AlimentaObjetoUsoEpi() As List(Of PesquisaUsoEpi)
        Dim lista As New List(Of PesquisaUsoEpi)

        For i As Integer = 0 To selecaoGridView.DataRowCount - 1
            Dim usoEpi As New PesquisaUsoEpi

            If Not String.IsNullOrEmpty(codigoUsoTextBox.Text.Trim) Then
                usoEpi.Codigo = CInt(codigoUsoTextBox.Text.Trim)
            Else
                usoEpi.Codigo = Nothing
            End If

            If Not String.IsNullOrEmpty(codigoEpiTextBox.Text.Trim) Then
                usoEpi.CodigoEPI = CInt(codigoEpiTextBox.Text.Trim)
            Else
                usoEpi.CodigoEPI = Nothing
            End If


            ' The Chapa value is read from whichever column has VisibleIndex 0, so reordering grid
            ' columns changes what becomes Chapa. If no column is visible, FirstOrDefault yields
            ' Nothing.
            Dim c = selecaoGridView.GetRowCellValue(i, (From x As DevExpress.XtraGrid.Columns.GridColumn In selecaoGridView.Columns
                                                            Where x.VisibleIndex = 0).FirstOrDefault)


            If Not IsNothing(c) Then
                usoEpi.Chapa = c
            End If


            lista.Add(usoEpi)
        Next

        Return lista
    End Function

    ''' <summary>
    ''' The delete-icon column acts only while salvarButton is enabled. The row is removed from the
    ''' bound list itself, then RefreshData redraws the grid and Trava(Inicio) returns the buttons
    ''' to idle.
    ''' </summary>
    Private Sub selecaoGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles selecaoGridView.RowCellClick
        If e.Column.Name = "colImageDelete" And salvarButton.Enabled Then
            Dim r As MsgBoxResult = MsgBox("Deseja excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If r = MsgBoxResult.Yes Then
                Dim chapa = selecaoGridView.GetFocusedRowCellValue("Chapa")
                ' This cast expects the grid to be bound to a List(Of PesquisaUsoEpi), which is
                ' the kind of list selecionarButton_Click assigns.
                Dim lista As List(Of PesquisaUsoEpi) = selecaoGridControl.DataSource
                Dim usoEpi As PesquisaUsoEpi = (From x As PesquisaUsoEpi In lista
                                  Where x.Chapa = chapa).First
                lista.Remove(usoEpi)
                selecaoGridView.RefreshData()
                Trava(EnumHelper.Botoes.Inicio)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills only the two code boxes and ignores Nothing. Writing codigoEpiTextBox raises its
    ''' TextChanged, which fills the EPI description.
    ''' </summary>
    Private Sub CarregarUso(pesquisaUsoEpi As PesquisaUsoEpi)
        If Not pesquisaUsoEpi Is Nothing Then
            codigoUsoTextBox.Text = pesquisaUsoEpi.Codigo.ToString
            codigoEpiTextBox.Text = pesquisaUsoEpi.CodigoEPI.ToString
        End If

    End Sub

    ''' <summary>
    ''' Loads the rows for the current usage and EPI code pair, so both boxes must hold integers.
    ''' Focus then goes to the auto-filter row at the second visible column with its editor open, so
    ''' the user can type a filter at once; this needs at least two visible columns.
    ''' </summary>
    Private Sub AlimentaGridUsoEpi()
        selecaoGridControl.DataSource = (New Business.PesquisaUsoEpiBusiness).List(CInt(codigoUsoTextBox.Text.Trim), CInt(codigoEpiTextBox.Text.Trim))
        selecaoGridControl.Refresh()
        selecaoGridView.Focus()
        selecaoGridView.FocusedRowHandle = GridControl.AutoFilterRowHandle
        selecaoGridView.FocusedColumn = selecaoGridView.VisibleColumns(1)
        selecaoGridView.ShowEditor()
    End Sub

    ''' <summary>
    ''' Uses the same focus steps as AlimentaGridUsoEpi but with no data source, leaving the filter
    ''' row ready on an empty grid.
    ''' </summary>
    Private Sub LimpaGridUsoEpi()
        selecaoGridControl.DataSource = Nothing
        selecaoGridControl.Refresh()
        selecaoGridView.Focus()
        selecaoGridView.FocusedRowHandle = GridControl.AutoFilterRowHandle
        selecaoGridView.FocusedColumn = selecaoGridView.VisibleColumns(1)
        selecaoGridView.ShowEditor()
    End Sub

    ''' <summary>
    ''' Copies the picked date into the text box in the dd/MM/yyyy format that the manual date boxes
    ''' expect.
    ''' </summary>
    Private Sub dataMovimentacaoDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles dataMovimentacaoDateTimePicker.ValueChanged

        Dim data As Date = dataMovimentacaoDateTimePicker.Value
        dataMovimentacaoTextBox.Text = data.ToString("dd/MM/yyyy")

    End Sub

    Private Sub dataSubtituicaoDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles dataSubtituicaoDateTimePicker.ValueChanged

        Dim data As Date = dataSubtituicaoDateTimePicker.Value
        dataSubtituicaoTextBox.Text = data.ToString("dd/MM/yyyy")

    End Sub

    ''' <summary>
    ''' Inserts the slashes automatically. When an accepted key arrives and the text is 2 or 5
    ''' characters long, "/" is appended before the key itself lands; for example, "12" then "0"
    ''' gives "12/0", and "12/05" then "2" gives "12/05/2". The test keyAscii &lt;&gt; 8 keeps
    ''' Backspace from adding a slash.
    ''' </summary>
    Private Sub dataMovimentacaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataMovimentacaoTextBox.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))

        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
        If (Len(dataMovimentacaoTextBox.Text) = 2 Or Len(dataMovimentacaoTextBox.Text) = 5) And keyAscii <> 8 And keyAscii <> 0 Then
            dataMovimentacaoTextBox.Text = dataMovimentacaoTextBox.Text & "/"
            ' A SelectionStart beyond the text length places the caret at the end, so the pending
            ' character lands after the new slash.
            dataMovimentacaoTextBox.SelectionStart = Len(dataMovimentacaoTextBox.Text) + 1
        End If


    End Sub

    ''' <summary>
    ''' Applies the same slash insertion to the substitution date, so "12" then "0" becomes "12/0"
    ''' here too.
    ''' </summary>
    Private Sub dataSubtituicaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataSubtituicaoTextBox.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))

        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
        If (Len(dataSubtituicaoTextBox.Text) = 2 Or Len(dataSubtituicaoTextBox.Text) = 5) And keyAscii <> 8 And keyAscii <> 0 Then
            dataSubtituicaoTextBox.Text = dataSubtituicaoTextBox.Text & "/"
            dataSubtituicaoTextBox.SelectionStart = Len(dataSubtituicaoTextBox.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' Keeps the movement code box numeric with the same 0-means-rejected rule as the other code
    ''' boxes.
    ''' </summary>
    Private Sub codigoMovimetacaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoMovimetacaoTextBox.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub


End Class

Imports Business

''' <summary>
''' The self-employed register's toolbar (new, change, save, calculation), its code lookups, date
''' masks and the Enter chain through the two tabs. Empty lookup boxes open their search on Enter.
''' </summary>
Partial Public Class CadastroAutonomoForm

    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        ' Clearing runs before the defaults below so they are not wiped, and the next code is the
        ' value GeraCodigo returns plus one: 41 gives 42, and Nothing falls back to 0 and gives 1.
        Utils.Limpar(principalPanel, Nothing)
        ' GeraCodigo gives Nothing for the first worker.
        codigoTextBox.Text = If(New CadastroAutonomoBusiness().GeraCodigo(), 0) + 1
        digitoTextBox.Text = "0"
        ativoCheckBox.Checked = True
        tipoInscricaoComboBox.Text = "NIT"
        ' The first tab is selected before focusing because a control on a hidden tab page cannot
        ' take focus.
        TabControl.SelectTab(0)
        nomeTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click
        ' An empty code is the only check that a record is on screen before editing is unlocked.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
        nomeTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        ' The fields the screen marks with "*".
        Dim falta As String = ""
        ' The checks run in screen order and stop at the first gap, so only one field is reported
        ' at a time: with a blank name and an invalid CPF the message is "Campo Nome
        ' Obrigatório!".
        If codigoTextBox.Text = "" Then
            falta = "Código"
        ElseIf Trim(nomeTextBox.Text) = "" Then
            falta = "Nome"
        ElseIf Not IsDate(dataNascimentoTextBox.Text) Then
            falta = "Data Nascimento"
        ElseIf Not Utils.ValidaCPF(CPFTextBox.Text) Then
            falta = "CPF"
        ElseIf Not IsDate(dataInicioAtividadeTextBox.Text) Then
            falta = "Data Início Atividade"
        ElseIf sexoComboBox.SelectedIndex = -1 Then
            falta = "Sexo"
        ElseIf corComboBox.SelectedIndex = -1 Then
            falta = "Raça/Cor"
        ElseIf tipoInstrucaoComboBox.SelectedIndex = -1 Then
            falta = "Instrução"
        ElseIf nacionalidadeComboBox.SelectedIndex = -1 Then
            falta = "Nacionalidade"
        ElseIf codigoPaisTextBox.Text = "" Then
            falta = "País de Nascimento"
        ElseIf CEPTextBox.Text = "" Then
            falta = "CEP"
        ElseIf codigoCidadeEnderecoTextBox.Text = "" Then
            falta = "Cidade"
        ElseIf tipoInscricaoComboBox.Text = "" Or numeroInscricaoTextBox.Text = "" Then
            falta = "Tipo de Inscrição"
        ElseIf secaoTextBox.Text = "" Then
            falta = "Seção"
        End If
        If falta <> "" Then
            MsgBox("Campo " & falta & " Obrigatório!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim ok As Boolean
        ' The code box stays editable in a new record, so a code that already exists is refused
        ' here rather than inserted twice; VerificaCodigo above zero means the code is taken.
        If operacao = EnumHelper.OperacaoNet.Novo Then
            If New CadastroAutonomoBusiness().VerificaCodigo(CInt(codigoTextBox.Text)) > 0 Then
                MsgBox("Código já cadastrado!", MsgBoxStyle.Exclamation)
                codigoTextBox.Focus()
                Exit Sub
            End If
            ok = New CadastroAutonomoBusiness().Insert(AlimentaObjeto())
        Else
            ok = New CadastroAutonomoBusiness().Update(AlimentaObjeto())
        End If
        ' On failure the operation and the unlocked state are kept, so the user can correct and
        ' save again.
        If Not ok Then
            MsgBox("Erro ao salvar registro!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        MsgBox("Registro salvo com sucesso!", MsgBoxStyle.Information)
        ' The operation is reset and the record is read back by its code, so the screen shows what
        ' was stored, in the shared autonomo field, before the toolbar returns to its start state.
        operacao = EnumHelper.OperacaoNet.Nenhum
        autonomo = New CadastroAutonomoBusiness().GetAutonomo(CInt(codigoTextBox.Text))
        Carregar(autonomo)
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>Opens the calculation of the worker on screen.</summary>
    Private Sub calcularButton_Click(sender As Object, e As EventArgs) Handles calcularButton.Click
        ' The calculation screen needs a worker code, so nothing opens for an unsaved new screen.
        If codigoTextBox.Text = "" Then
            MsgBox("Favor Cadastrar um Autônomo!", vbInformation)
            Exit Sub
        End If
        Dim frm As New CalculoAutonomoForm
        frm.codigo = codigoTextBox.Text
        ' The check box becomes the text flag "1" or "0" that the calculation form receives, and
        ' that form opens modeless beside this one.
        frm.GeraSefip = If(geraSefipCheckBox.Checked, "1", "0")
        frm.Show()
    End Sub

    ''' <summary>SEFIP lists the worker by the NIT/PASEP number of the Dados Pessoais tab.</summary>
    Private Sub geraSefipCheckBox_Click(sender As Object, e As EventArgs) Handles geraSefipCheckBox.Click
        ' A CheckBox toggles Checked before raising Click, so this sees the new state. The message
        ' only warns and leaves the box checked.
        If geraSefipCheckBox.Checked And numeroInscricaoTextBox.Text = "" Then
            MsgBox("Para gerar a Sefip informe o Número de Inscrição (NIT/PASEP)!", MsgBoxStyle.Information)
        End If
    End Sub

#Region "Descrições"

    Private Sub CBOTextBox_TextChanged(sender As Object, e As EventArgs) Handles CBOTextBox.TextChanged
        ' Each lookup box below follows the same pattern: on every text change a new business
        ' object is asked for the description, and an empty code clears the description without a
        ' query.
        descricaoCBOTextBox.Text = If(CBOTextBox.Text = "", "", New CBOBusiness().GetSingle(CBOTextBox.Text))
    End Sub

    Private Sub codigoCidadeEnderecoTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoCidadeEnderecoTextBox.TextChanged
        Dim cidade As CidadesIBGE = Nothing
        ' A city that is not found leaves cidade as Nothing, so the name and state are both
        ' blanked the same way as for an empty code.
        If codigoCidadeEnderecoTextBox.Text <> "" Then cidade = New CidadesIBGEBusiness().GetCodigo(codigoCidadeEnderecoTextBox.Text)
        descricaoCidadeEnderecoTextBox.Text = If(cidade Is Nothing, "", cidade.Cidade)
        ufEnderecoTextBox.Text = If(cidade Is Nothing, "", cidade.Estado)
    End Sub

    Private Sub codigoLogadouroTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoLogadouroTextBox.TextChanged
        descricaoLogadouroTextBox.Text = If(codigoLogadouroTextBox.Text = "", "", New TipoLogradouroBusiness().GetNome(codigoLogadouroTextBox.Text))
    End Sub

    Private Sub codigoPaisTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoPaisTextBox.TextChanged
        descricaoPaisTextBox.Text = If(codigoPaisTextBox.Text = "", "", New PaisBusiness().GetNome(codigoPaisTextBox.Text))
    End Sub

    Private Sub codigoRetDirfTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoRetDirfTextBox.TextChanged
        descricaoRetDirfTextBoxTextBox.Text = If(codigoRetDirfTextBox.Text = "", "", New CodigoReceitaDIRFBusiness().GetNome(codigoRetDirfTextBox.Text))
    End Sub

    Private Sub funcaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcaoTextBox.TextChanged
        descricaoFuncaoTextBox.Text = If(funcaoTextBox.Text = "", "", New FuncaoBusiness().GetSingle(funcaoTextBox.Text))
    End Sub

    Private Sub localTrabalhoTextBox_TextChanged(sender As Object, e As EventArgs) Handles localTrabalhoTextBox.TextChanged
        descricaoLocalTrabalhoTextBox.Text = If(localTrabalhoTextBox.Text = "", "", New LocalTrabalhoBusiness().GetDescricao(localTrabalhoTextBox.Text))
    End Sub

    Private Sub secaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles secaoTextBox.TextChanged
        descricaoSecaoTextBox.Text = If(secaoTextBox.Text = "", "", New SecaoBusiness().GetSingle(secaoTextBox.Text))
    End Sub

    Private Sub secretariaTextBox_TextChanged(sender As Object, e As EventArgs) Handles secretariaTextBox.TextChanged
        descricaoSecretariaTextBox.Text = If(secretariaTextBox.Text = "", "", New SecretariaBusiness().GetDescricao(secretariaTextBox.Text))
    End Sub

    Private Sub dataTextBox_TextChanged(sender As Object, e As EventArgs) Handles dataNascimentoTextBox.TextChanged, dataInicioAtividadeTextBox.TextChanged, dataContratacaoTextBox.TextChanged, dataDesligamentoTextBox.TextChanged
        ' One handler serves the four date boxes, and sender tells Utils.TextBoxData which box
        ' changed.
        Utils.TextBoxData(sender)
    End Sub

    Private Sub numerosTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataInicioAtividadeTextBox.KeyPress, codigoRetDirfTextBox.KeyPress
        ' A result of 0 from SoNumeros marks the key as rejected, and setting Handled drops the
        ' character before it reaches the box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub ISSTextBox_Validated(sender As Object, e As EventArgs) Handles ISSTextBox.Validated
        ' Numeric text is rewritten with two decimals in the current culture once the box is left,
        ' so "5" becomes "5,00" under a Brazilian culture; other text is left as typed.
        If IsNumeric(ISSTextBox.Text) Then ISSTextBox.Text = FormatNumber(CDec(ISSTextBox.Text), 2)
    End Sub

    ''' <summary>The kind of disability is chosen only for a disabled worker.</summary>
    Private Sub deficienteFisicoComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles deficienteFisicoComboBox.SelectedIndexChanged
        ' Index 0 is the "yes" entry and the only one that enables the kind. Choosing index 1 also
        ' resets the kind to its first entry, while no selection only disables it.
        tipoCaracteristicasComboBox.Enabled = (deficienteFisicoComboBox.SelectedIndex = 0)
        If deficienteFisicoComboBox.SelectedIndex = 1 Then tipoCaracteristicasComboBox.SelectedIndex = 0
    End Sub

    Private Sub tipoCaracteristicasComboBox_LostFocus(sender As Object, e As EventArgs) Handles tipoCaracteristicasComboBox.LostFocus
        ' For a disabled worker, index 0 of the kind counts as not chosen as well as -1, and focus
        ' is sent back so the box cannot be left empty.
        If deficienteFisicoComboBox.SelectedIndex = 0 And tipoCaracteristicasComboBox.SelectedIndex <= 0 Then
            MsgBox("Informe o tipo de deficiência!", MsgBoxStyle.Information)
            tipoCaracteristicasComboBox.Focus()
        End If
    End Sub

    ''' <summary>The year of arrival only applies to a foreigner (any nationality but 10 and 20).</summary>
    Private Sub nacionalidadeComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles nacionalidadeComboBox.SelectedIndexChanged, nacionalidadeComboBox.LostFocus
        ' Indexes 0 and 1 are the two national entries, and no selection also counts as national.
        ' The year is cleared whenever the box is disabled, and the LostFocus event repeats the
        ' check when the combo is left.
        anoChegadaTextBox.Enabled = nacionalidadeComboBox.SelectedIndex > 1
        If Not anoChegadaTextBox.Enabled Then anoChegadaTextBox.Text = ""
    End Sub

#End Region

#Region "Enter"

    ''' <summary>Enter moves on in the screen's tab order.</summary>
    Private Sub proximoCampo_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoTextBox.KeyDown, nomeTextBox.KeyDown, dataNascimentoTextBox.KeyDown, CPFTextBox.KeyDown, ativoCheckBox.KeyDown,
            estadoCivilComboBox.KeyDown, sexoComboBox.KeyDown, corComboBox.KeyDown, alvaraComboBox.KeyDown, deficienteFisicoComboBox.KeyDown, tipoCaracteristicasComboBox.KeyDown, tipoInstrucaoComboBox.KeyDown,
            codigoPaisTextBox.KeyDown, nacionalidadeComboBox.KeyDown, anoChegadaTextBox.KeyDown, nomePaiTextBox.KeyDown, nomeMaeTextBox.KeyDown, codigoLogadouroTextBox.KeyDown, enderecoTextBox.KeyDown,
            numeroEnderecoTextBox.KeyDown, complementoTextBox.KeyDown, bairroTextBox.KeyDown, CEPTextBox.KeyDown, CEPComplementoTextBox.KeyDown, DDDTextBox.KeyDown, telefoneTextBox.KeyDown, RGTextBox.KeyDown,
            numeroCarteiraTextBox.KeyDown, serieTextBox.KeyDown, ufCarteiraComboBox.KeyDown, tipoInscricaoComboBox.KeyDown, ISSTextBox.KeyDown, atividadeComboBox.KeyDown, tipoDadosContratuaisComboBox.KeyDown,
            dataContratacaoTextBox.KeyDown, dataDesligamentoTextBox.KeyDown, codigoNaturalidadeTextBox.KeyDown
        ' The arguments move forward through tab stops only, enter nested containers, and wrap at
        ' the end.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub dataInicioAtividadeTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataInicioAtividadeTextBox.KeyDown
        ' This box has no entry in the general Enter handler, so this handler alone decides where
        ' Enter goes: back to the first tab, which must be selected before its control can take
        ' focus.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        TabControl.SelectTab(0)
        estadoCivilComboBox.Focus()
    End Sub

    Private Sub numeroInscricaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles numeroInscricaoTextBox.KeyDown
        ' The last field of the first tab hands over to the second tab's first field, selecting
        ' the tab first so the focus can land.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        TabControl.SelectTab(1)
        secaoTextBox.Focus()
    End Sub

    Private Sub codigoRetDirfTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoRetDirfTextBox.KeyDown
        ' The last field of the chain sends the cursor to the save button on the toolbar, so a
        ' further Enter or Space can save.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        botoesToolStrip.Focus()
        salvarButton.Select()
    End Sub

    ''' <summary>Enter on an empty lookup box opens its search; then the cursor moves on.</summary>
    Private Sub pesquisaCampo_KeyDown(sender As Object, e As KeyEventArgs) Handles secaoTextBox.KeyDown, secretariaTextBox.KeyDown, localTrabalhoTextBox.KeyDown, funcaoTextBox.KeyDown, CBOTextBox.KeyDown, codigoCidadeEnderecoTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Only the six boxes in the Handles list reach this handler, so the cast holds and the
        ' Else branch is the city box.
        Dim caixa As TextBox = sender
        If caixa.Text = "" Then
            Dim codigo As String = Nothing
            If caixa Is secaoTextBox Then
                ' ShowDialog blocks until the search closes, so the chosen code is read before the
                ' form is disposed.
                Dim f As New PesquisaSecaoForm : f.ShowDialog() : codigo = f.codigo : f.Dispose()
            ElseIf caixa Is secretariaTextBox Then
                Dim f As New PesquisaSecretariaForm : f.ShowDialog() : codigo = f.codigo : f.Dispose()
            ElseIf caixa Is localTrabalhoTextBox Then
                Dim f As New PesquisaLocalTrabalhoForm : f.ShowDialog() : codigo = f.codigo : f.Dispose()
            ElseIf caixa Is funcaoTextBox Then
                Dim f As New PesquisaFuncaoForm : f.ShowDialog() : codigo = f.codigo : f.Dispose()
            ElseIf caixa Is CBOTextBox Then
                Dim f As New PesquisaCBOForm : f.ShowDialog() : codigo = f.Codigo : f.Dispose()
            Else
                Dim f As New PesquisaCidadesIBGEForm : f.ShowDialog() : codigo = f.Codigo : f.Dispose()
            End If
            ' Nothing means the search closed without a choice. A returned code fires the box's
            ' TextChanged, which fills in the description.
            If codigo IsNot Nothing Then caixa.Text = codigo
        End If
        ' The cursor moves on whether the box was filled before or by the search, and also when
        ' the search was cancelled.
        SelectNextControl(caixa, True, True, True, True)
    End Sub

#End Region

End Class

Imports Business

''' <summary>
''' The dependants register: one employee at a time (browsed among those with dependants, or typed
''' or searched), the grid of his dependants and the record of the one chosen; the toolbar creates,
''' changes and deletes dependants (AFPAI08) through DependenteBusiness, and the report panel prints
''' the dependants (Modelo1) or the employees with them (Modelo2).
''' </summary>
Partial Public Class DependenteForm

    ' The combos keep the one-letter codes AFPAI08 stores, in the order of their items.
    Private Const CodigosSimNao As String = "SN"
    ''' <summary>
    ''' Each string's position matches a combo's item index, so SelectedIndex 2 of a combo using
    ''' CodigosAtivo maps to P.
    ''' </summary>
    Private Const CodigosAtivo As String = "SNP"
    Private Const CodigosEstudante As String = "NSTU"
    Private Const CodigosSexo As String = "FM"

    ''' <summary>
    ''' Gives the combo index for a stored code, using its first letter trimmed and upper-cased. For
    ''' example, Posicao("NSTU", " t") finds T at InStr 3, minus 1 gives index 2. An empty value
    ''' gives -1, which clears the combo, and a letter missing from the list also gives -1 because
    ''' InStr returns 0.
    ''' </summary>
    Private Shared Function Posicao(codigos As String, valor As String) As Integer
        Dim letra As String = Strings.Left(Trim(UCase(valor & "")), 1)
        Return If(letra = "", -1, InStr(codigos, letra) - 1)
    End Function

    ''' <summary>
    ''' The inverse of Posicao: SelectedIndex 1 in SNP gives N, and no selection gives Nothing.
    ''' </summary>
    Private Shared Function Letra(codigos As String, combo As System.Windows.Forms.ComboBox) As String
        Return If(combo.SelectedIndex < 0, Nothing, Mid(codigos, combo.SelectedIndex + 1, 1))
    End Function

    ''' <summary>
    ''' Sets the browsing state, then shows the first employee. Mostrar only sets the badge, and its
    ''' TextChanged loads the name and dependants.
    ''' </summary>
    Private Sub DependenteForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        WindowState = FormWindowState.Normal
        Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Height) / 2))
        Trava(EnumHelper.Botoes.Inicio)
        Mostrar(New DependenteBusiness().GetFirst())
    End Sub

    Private Sub DependenteForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Esc hides the report panel and resets Click, so the next Relatórios click opens the panel
    ''' again.
    ''' </summary>
    Private Sub DependenteForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            FlyoutPanel1.HideBeakForm()
            Click = 0
        End If
    End Sub

    ' While a record is edited only Salvar and Cancelar work and only its fields take input; a
    ' dependant that is changed stays with his employee.
    Private Sub Trava(botao As EnumHelper.Botoes)
        Dim editar As Boolean = (botao = EnumHelper.Botoes.Editar)
        ' Leaving Editar resets operacao, which the grid click, Enter on the employee and GotFocus
        ' read as browsing.
        If Not editar Then operacao = EnumHelper.OperacaoNet.Nenhum
        Utils.Trava(botoesToolStrip, botao, principalFrame)
        secaoGroupBox.Enabled = editar
        GroupBox1.Enabled = editar
        dependenteGridControl.Enabled = Not editar
        ' This line runs after the reset above, so the employee box is read-only only while an
        ' Alteracao is being edited.
        funcionarioTextBox.ReadOnly = (operacao = EnumHelper.OperacaoNet.Alteracao)
    End Sub

    Private Sub Mostrar(registro As Business.Funcionario)
        ' Only the badge is set here; funcionarioTextBox_TextChanged does the loading. Nothing,
        ' past either end, leaves the screen unchanged.
        If registro IsNot Nothing Then funcionarioTextBox.Text = registro.Codigo
    End Sub

    ' The employee's name and dependants; the dependant of that code (or the first) is shown.
    Private Sub AtualizaFuncionario(Optional codigoDependente As Integer = 0)
        descricaoFuncionarioTextBox.Text = ""
        dependenteList = New List(Of Business.Dependente)
        ' IsNumeric guards both lookups; any other text shows no name and an empty grid.
        If IsNumeric(funcionarioTextBox.Text) Then
            descricaoFuncionarioTextBox.Text = New DependenteBusiness().GetNome(funcionarioTextBox.Text)
            ' A Nothing list becomes empty so the grid binding and FirstOrDefault below can use
            ' it.
            dependenteList = If(New DependenteBusiness().List(funcionarioTextBox.Text), New List(Of Business.Dependente))
        End If
        dependenteGridControl.DataSource = dependenteList
        ' During Novo, a change of employee gives a fresh dependant code instead of loading one of
        ' his dependants.
        If operacao = EnumHelper.OperacaoNet.Novo Then
            codigoTextBox.Text = ProximoCodigo()
        Else
            ' When no dependant has the requested code, the first one is shown. An empty list
            ' gives Nothing, which clears the fields.
            Carregar(If(dependenteList.FirstOrDefault(Function(d) d.CODIGO = codigoDependente), dependenteList.FirstOrDefault()))
        End If
    End Sub

    ''' <summary>
    ''' Gives the next dependant code for the employee: a highest code of 3 gives 4, and none
    ''' (Nothing) gives 1. A non-numeric badge gives an empty code.
    ''' </summary>
    Private Function ProximoCodigo() As String
        If Not IsNumeric(funcionarioTextBox.Text) Then Return ""
        Return If(New DependenteBusiness().GeraCodigo(CInt(funcionarioTextBox.Text)), 0) + 1
    End Function

    Private Sub Carregar(registro As Business.Dependente)
        ' dependente is the record shown. Alterar and Excluir require it, and AlimentaObjeto takes
        ' Valor from it.
        dependente = registro
        ' Both groups are cleared first, so a Nothing record leaves blank fields.
        Utils.Limpar(secaoGroupBox, Nothing)
        Utils.Limpar(GroupBox1, Nothing)
        If registro Is Nothing Then Exit Sub
        codigoTextBox.Text = registro.CODIGO
        nomeTextBox.Text = registro.Nome
        dataNascimentoTextBox.Text = If(registro.DataNascimento.HasValue, registro.DataNascimento.Value.ToString("dd/MM/yyyy"), "")
        sexoComboBox.SelectedIndex = Posicao(CodigosSexo, registro.SEXO)
        deficienteFisicoComboBox.SelectedIndex = Posicao(CodigosSimNao, registro.Deficiente)
        ' A type or item of 0 is shown blank.
        tipoDependenteTextBox.Text = If(registro.TipoDependente = 0, "", registro.TipoDependente.ToString)
        estudanteComboBox.SelectedIndex = Posicao(CodigosEstudante, registro.ESTUDANTE)
        dataDeclaracaoTextBox.Text = If(registro.DataValidade.HasValue, registro.DataValidade.Value.ToString("dd/MM/yyyy"), "")
        trabalhaComboBox.SelectedIndex = Posicao(CodigosSimNao, registro.TRABALHA)
        salarioFamiliaComboBox.SelectedIndex = Posicao(CodigosAtivo, registro.SALARIOFAMILIA)
        impostoRendaComboBox.SelectedIndex = Posicao(CodigosAtivo, registro.IMPOSTORENDA)
        planoSaudeComboBox.SelectedIndex = Posicao(CodigosSimNao, registro.PLANOSAUDE)
        cpfTextBox.Text = registro.CPF
        incapacitadoParaTrabalhoComboBox.SelectedIndex = Posicao(CodigosSimNao, registro.IncapacitadoTrabalho)
        vencimentoTextBox.Text = If(registro.Item = 0, "", registro.Item.ToString)
    End Sub

    ' The dependant on screen, as Carregar shows it.
    Private Function AlimentaObjeto() As Business.Dependente
        Dim d As New Business.Dependente
        ' Val lets a blank badge, code, type or item become 0 instead of throwing.
        d.Chapa = CInt(Val(funcionarioTextBox.Text))
        ' Digito holds the employee's digit, which salvarButton sets just before calling this.
        d.DIGITO = Digito
        d.CODIGO = CInt(Val(codigoTextBox.Text))
        d.Nome = Trim(nomeTextBox.Text)
        ' CDate throws on an invalid date; salvarButton checks IsDate before building the object.
        d.DataNascimento = CDate(dataNascimentoTextBox.Text)
        d.SEXO = Letra(CodigosSexo, sexoComboBox)
        d.Deficiente = Letra(CodigosSimNao, deficienteFisicoComboBox)
        d.TipoDependente = CInt(Val(tipoDependenteTextBox.Text))
        d.ESTUDANTE = Letra(CodigosEstudante, estudanteComboBox)
        ' A blank or invalid validity date becomes Nothing.
        d.DataValidade = If(IsDate(dataDeclaracaoTextBox.Text), CDate(dataDeclaracaoTextBox.Text), CType(Nothing, Date?))
        d.TRABALHA = Letra(CodigosSimNao, trabalhaComboBox)
        d.SALARIOFAMILIA = Letra(CodigosAtivo, salarioFamiliaComboBox)
        d.IMPOSTORENDA = Letra(CodigosAtivo, impostoRendaComboBox)
        d.PLANOSAUDE = Letra(CodigosSimNao, planoSaudeComboBox)
        ' The CPF is stored as ClearDoc returns it.
        d.CPF = Utils.ClearDoc(cpfTextBox.Text)
        d.IncapacitadoTrabalho = Letra(CodigosSimNao, incapacitadoParaTrabalhoComboBox)
        d.Item = CInt(Val(vencimentoTextBox.Text))
        ' Valor is not on screen, so it is carried over from the loaded dependant. A new
        ' dependant, loaded as Nothing, keeps the default.
        If dependente IsNot Nothing Then d.Valor = dependente.Valor
        Return d
    End Function

    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        ' The employee shown is kept so Cancelar can return to it.
        funcionarioAnterior = funcionarioTextBox.Text
        Trava(EnumHelper.Botoes.Editar)
        ' Carregar(Nothing) also drops the current dependant, so Valor is not carried into the new
        ' one.
        Carregar(Nothing)
        codigoTextBox.Text = ProximoCodigo()
        If descricaoFuncionarioTextBox.Text = "" Then funcionarioTextBox.Focus() Else nomeTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click
        If dependente Is Nothing Then
            MsgBox("Selecione um dependente para alterar!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = EnumHelper.OperacaoNet.Alteracao
        ' The employee shown is kept so Cancelar can return to it.
        funcionarioAnterior = funcionarioTextBox.Text
        Trava(EnumHelper.Botoes.Editar)
        nomeTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        ' The required fields are listed in screen order; the first empty one gets its message and
        ' the focus.
        Dim obrigatorios = New Object(,) {{funcionarioTextBox, "Funcionário"}, {nomeTextBox, "Nome"}, {dataNascimentoTextBox, "Data Nascimento"},
            {deficienteFisicoComboBox, "Deficiente Físico"}, {tipoDependenteTextBox, "Tipo de Dependente"}, {estudanteComboBox, "Estudante"},
            {trabalhaComboBox, "Trabalha"}, {salarioFamiliaComboBox, "Salário Familia"}, {impostoRendaComboBox, "Imposto de Renda"},
            {planoSaudeComboBox, "Plano de Saúde Privado"}, {cpfTextBox, "CPF"}, {incapacitadoParaTrabalhoComboBox, "Incapacitado para o Trabalho"}}
        For i = 0 To obrigatorios.GetUpperBound(0)
            If Trim(obrigatorios(i, 0).Text) = "" Then
                MsgBox("Campo " & obrigatorios(i, 1) & " obrigatório!", MsgBoxStyle.Information)
                obrigatorios(i, 0).Focus()
                Exit Sub
            End If
        Next
        ' Looks up the employee behind the badge. His digit goes into Digito, which AlimentaObjeto
        ' reads.
        Dim titular As Business.Funcionario = New DependenteBusiness().GetDependente(funcionarioTextBox.Text)
        If titular Is Nothing Then
            MsgBox("Funcionário não encontrado!", MsgBoxStyle.Information)
            funcionarioTextBox.Focus()
            Exit Sub
        End If
        Digito = Val(titular.Digito)
        If Not IsDate(dataNascimentoTextBox.Text) Then
            MsgBox("Data de nascimento inválida!", MsgBoxStyle.Information)
            dataNascimentoTextBox.Focus()
            Exit Sub
        End If
        If dataDeclaracaoTextBox.Text <> "" And Not IsDate(dataDeclaracaoTextBox.Text) Then
            MsgBox("Data de validade da declaração inválida!", MsgBoxStyle.Information)
            dataDeclaracaoTextBox.Focus()
            Exit Sub
        End If
        ' The type description is filled only by the Tabela7 lookup, so an empty description means
        ' the typed type was not found.
        If descricaoDependenteTextBox.Text = "" Then
            MsgBox("Tipo de dependente não encontrado!", MsgBoxStyle.Information)
            tipoDependenteTextBox.Focus()
            Exit Sub
        End If
        If Not Utils.ValidaCPF(Utils.ClearDoc(cpfTextBox.Text)) Then
            MsgBox("CPF inválido!", MsgBoxStyle.Information)
            cpfTextBox.Focus()
            Exit Sub
        End If
        Dim registro As Business.Dependente = AlimentaObjeto()
        ' A result of 1 is the case the message names; any other value lets the save go on.
        If New DependenteBusiness().VerificarCpfFuncionarioDependente(registro) = 1 Then
            MsgBox("O CPF do dependente não pode ser o mesmo do funcionário!", MsgBoxStyle.Information)
            cpfTextBox.Focus()
            Exit Sub
        End If
        ' Novo inserts; any other operation updates.
        Dim salvo As Boolean = If(operacao = EnumHelper.OperacaoNet.Novo, New DependenteBusiness().Insert(registro), New DependenteBusiness().Update(registro))
        If Not salvo Then
            MsgBox("Erro ao salvar o registro!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        MsgBox("Registro salvo com sucesso!", MsgBoxStyle.Information)
        ' Trava resets operacao first, so AtualizaFuncionario reloads the list and shows the saved
        ' dependant by code instead of generating a new code.
        Trava(EnumHelper.Botoes.Inicio)
        AtualizaFuncionario(registro.CODIGO)
    End Sub

    Private Sub excluirButton_Click(sender As Object, e As EventArgs) Handles excluirButton.Click
        If dependente Is Nothing Then
            MsgBox("Selecione um dependente para excluir!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja excluir o dependente " & nomeTextBox.Text & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' Only the badge and the dependant code are sent for the delete.
        If New DependenteBusiness().Delete(New Business.Dependente With {.Chapa = CInt(Val(funcionarioTextBox.Text)), .CODIGO = dependente.CODIGO}) Then
            MsgBox("Registro excluído com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Erro ao excluir o registro!", MsgBoxStyle.Critical)
        End If
        ' The list is reloaded whether or not the delete worked, showing the first dependant.
        AtualizaFuncionario()
    End Sub

    ' Back to the employee and dependant shown before the edit.
    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        Dim codigoDependente As Integer = If(dependente Is Nothing, 0, dependente.CODIGO)
        Trava(EnumHelper.Botoes.Inicio)
        ' A changed badge is set back and its TextChanged reloads the screen. An unchanged badge
        ' is reloaded here, since setting the same text raises no TextChanged.
        If funcionarioTextBox.Text <> funcionarioAnterior Then funcionarioTextBox.Text = funcionarioAnterior Else AtualizaFuncionario(codigoDependente)
    End Sub

    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click
        Pesquisar()
    End Sub

    Private Sub Pesquisar()
        Dim pesquisa As New PesquisaFuncionarioForm
        pesquisa.ShowDialog()
        ' A cancelled search leaves codigo as Nothing and the badge as it was.
        If pesquisa.codigo IsNot Nothing Then funcionarioTextBox.Text = pesquisa.codigo
        pesquisa.Dispose()
    End Sub

    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        Mostrar(New DependenteBusiness().GetFirst())
    End Sub

    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        Mostrar(New DependenteBusiness().GetLast())
    End Sub

    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        ' Moves relative to the badge on screen, and only when that badge is numeric; Nothing at
        ' either end leaves the screen unchanged.
        If IsNumeric(funcionarioTextBox.Text) Then Mostrar(New DependenteBusiness().GetPrevious(funcionarioTextBox.Text))
    End Sub

    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        ' Moves relative to the badge on screen, and only when that badge is numeric; Nothing at
        ' either end leaves the screen unchanged.
        If IsNumeric(funcionarioTextBox.Text) Then Mostrar(New DependenteBusiness().GetNext(funcionarioTextBox.Text))
    End Sub

    Private Sub funcionarioTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioTextBox.TextChanged
        ' Every change of badge, whether typed or set by Mostrar, Pesquisar or Cancelar, reloads
        ' the name and dependants.
        AtualizaFuncionario()
    End Sub

    Private Sub funcionarioTextBox_GotFocus(sender As Object, e As EventArgs) Handles funcionarioTextBox.GotFocus
        ' The badge is remembered on focus only while browsing. During an edit,
        ' funcionarioAnterior keeps the value saved by Novo or Alterar.
        If operacao = EnumHelper.OperacaoNet.Nenhum Then funcionarioAnterior = funcionarioTextBox.Text
        funcionarioTextBox.SelectAll()
    End Sub

    ' Enter on an empty box opens the search; an employee that does not exist gives way to the one
    ' shown before.
    Private Sub funcionarioTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcionarioTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' SuppressKeyPress keeps the Enter from reaching the box as a key.
        e.SuppressKeyPress = True
        If funcionarioTextBox.Text = "" Then Pesquisar()
        ' AtualizaFuncionario clears the name and refills it from GetNome on each change, so the
        ' name stays empty when the lookup finds nothing.
        If funcionarioTextBox.Text <> "" And descricaoFuncionarioTextBox.Text = "" Then
            MsgBox("Funcionário não encontrado!", MsgBoxStyle.Information)
            funcionarioTextBox.Text = funcionarioAnterior
        ElseIf operacao <> EnumHelper.OperacaoNet.Nenhum Then
            nomeTextBox.Focus()
        End If
    End Sub

    ' Enter moves to the next field of the record (the last one hands over to Salvar) or of the
    ' report panel.
    Private Sub Campos_KeyDown(sender As Object, e As KeyEventArgs) Handles nomeTextBox.KeyDown, dataNascimentoTextBox.KeyDown, sexoComboBox.KeyDown,
            deficienteFisicoComboBox.KeyDown, tipoDependenteTextBox.KeyDown, estudanteComboBox.KeyDown, dataDeclaracaoTextBox.KeyDown, trabalhaComboBox.KeyDown,
            salarioFamiliaComboBox.KeyDown, impostoRendaComboBox.KeyDown, planoSaudeComboBox.KeyDown, cpfTextBox.KeyDown, incapacitadoParaTrabalhoComboBox.KeyDown,
            vencimentoTextBox.KeyDown, idadeInicialTextBox.KeyDown, idadeFinalTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.SuppressKeyPress = True
        ' Enter on an empty item box opens the item search before moving on.
        If sender Is vencimentoTextBox AndAlso vencimentoTextBox.Text = "" Then
            Dim pesquisa As New PesquisaItemForm
            pesquisa.ShowDialog()
            If pesquisa.Codigo IsNot Nothing Then vencimentoTextBox.Text = pesquisa.Codigo
            pesquisa.Dispose()
        End If
        ' Nothing entries end each chain: the record fields stop after vencimento, and the
        ' report's age fields stop after idadeFinal. For example, Enter on cpfTextBox finds index
        ' 11 and moves to index 12, the incapacitado combo.
        Dim ordem As Control() = {nomeTextBox, dataNascimentoTextBox, sexoComboBox, deficienteFisicoComboBox, tipoDependenteTextBox, estudanteComboBox,
            dataDeclaracaoTextBox, trabalhaComboBox, salarioFamiliaComboBox, impostoRendaComboBox, planoSaudeComboBox, cpfTextBox, incapacitadoParaTrabalhoComboBox,
            vencimentoTextBox, Nothing, idadeInicialTextBox, idadeFinalTextBox, Nothing}
        Dim proximo As Control = ordem(Array.IndexOf(ordem, sender) + 1)
        ' vencimento is the last record field, so it hands over to Salvar; idadeFinal goes on to
        ' the link box.
        If proximo Is Nothing And sender Is vencimentoTextBox Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        ElseIf proximo Is Nothing Then
            vinculoTextBox.Focus()
        Else
            ' TabPage1 is selected before planoSaude is focused.
            If proximo Is planoSaudeComboBox Then TabControl1.SelectedTab = TabPage1
            proximo.Focus()
        End If
    End Sub

    Private Sub Numeros_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoTextBox.KeyPress, funcionarioTextBox.KeyPress, tipoDependenteTextBox.KeyPress,
            vencimentoTextBox.KeyPress, cpfTextBox.KeyPress, idadeInicialTextBox.KeyPress, idadeFinalTextBox.KeyPress, vinculoTextBox.KeyPress
        ' Every numeric box shares this filter; a 0 from SoNumeros cancels the key.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Data_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataNascimentoTextBox.KeyPress, dataDeclaracaoTextBox.KeyPress
        ' SoData decides which keys a date box accepts, given the box itself; a 0 result cancels
        ' the key.
        If Utils.SoData(sender, Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    ' Dates are written dd/MM/yyyy as they are typed; the birth date gives the age.
    Private Sub Data_TextChanged(sender As Object, e As EventArgs) Handles dataNascimentoTextBox.TextChanged, dataDeclaracaoTextBox.TextChanged
        Utils.TextBoxData(sender)
        ' The age is worked out only for a full, valid 10-character date such as 15/03/2010, so
        ' partial typing shows no age.
        idadeTextBox.Text = If(Len(dataNascimentoTextBox.Text) = 10 AndAlso IsDate(dataNascimentoTextBox.Text), Utils.BuscaIdadeGlobal(CDate(dataNascimentoTextBox.Text)).ToString, "")
    End Sub

    Private Sub Data_LostFocus(sender As Object, e As EventArgs) Handles dataNascimentoTextBox.LostFocus, dataDeclaracaoTextBox.LostFocus
        Dim caixa As TextBox = sender
        ' An invalid date is rejected with a message and blanked when the box loses focus, so the
        ' box is left holding either a valid date or nothing.
        If caixa.Text <> "" AndAlso Not IsDate(caixa.Text) Then
            MsgBox("Data inválida!", MsgBoxStyle.Information)
            caixa.Text = ""
        End If
    End Sub

    Private Sub tipoDependenteTextBox_TextChanged(sender As Object, e As EventArgs) Handles tipoDependenteTextBox.TextChanged
        ' Appending an empty string turns a Nothing name into text; non-numeric input shows no
        ' description.
        descricaoDependenteTextBox.Text = If(IsNumeric(tipoDependenteTextBox.Text), New Tabela7Business().GetNome(tipoDependenteTextBox.Text) & "", "")
    End Sub

    Private Sub vencimentoTextBox_TextChanged(sender As Object, e As EventArgs) Handles vencimentoTextBox.TextChanged
        ' Appending an empty string turns a Nothing description into text; non-numeric input shows
        ' no description.
        descricaoVencimentoTextBox.Text = If(IsNumeric(vencimentoTextBox.Text), New ItemBusiness().GetDescricaoDetalhada(CInt(vencimentoTextBox.Text)) & "", "")
    End Sub

    ' A row of the grid shows that dependant (not while a record is edited).
    Private Sub dependenteGridView_Click(sender As Object, e As EventArgs) Handles dependenteGridView.Click
        ' TryCast gives Nothing when no dependant row is focused, which clears the fields.
        If operacao = EnumHelper.OperacaoNet.Nenhum Then Carregar(TryCast(dependenteGridView.GetFocusedRow(), Business.Dependente))
    End Sub

    Private Sub dependenteGridView_KeyDown(sender As Object, e As KeyEventArgs) Handles dependenteGridView.KeyDown
        ' Enter on the grid acts as a click.
        If e.KeyCode = Keys.Enter Then dependenteGridView_Click(sender, e)
    End Sub

#Region "Relatório"

    ' Relatórios opens and closes the report panel.
    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        ' Click counts the toggles: an odd count hides the panel and an even count shows it. For
        ' example, at 1 the next click hides the panel and sets Click to 2.
        If Click Mod 2 Then
            FlyoutPanel1.HideBeakForm()
        Else
            principalFlyoutPanel.FlyoutPanel.ShowPopup()
        End If
        Click += 1
    End Sub

    Private Sub cancelarRelatorioButton_Click(sender As Object, e As EventArgs) Handles cancelarRelatorioButton.Click
        FlyoutPanel1.HideBeakForm()
        ' Resetting Click keeps the next Relatórios click opening the panel.
        Click = 0
    End Sub

    Private Sub selecaoButton_Click(sender As Object, e As EventArgs) Handles selecaoButton.Click
        Dim selecao As New SelecaoForm
        ' SelecaoForm is given this screen's name, and the list it hands back is what Selecionado
        ' checks.
        selecao.gbtela = Me.Name
        selecao.ShowDialog()
        funcionariosNaoSelecionadosList = selecao.funcionariosNaoSelecionadosList
        selecao.Dispose()
    End Sub

    ' Modelo1 lists dependants (by code or name, link); Modelo2 the employees with theirs.
    Private Sub modelo_CheckedChanged(sender As Object, e As EventArgs) Handles modelo1RadioButton.CheckedChanged, modelo2RadioButton.CheckedChanged
        ' Only the chosen model's options can be changed.
        modelo1GroupBox.Enabled = modelo1RadioButton.Checked
        modelo2GroupBox.Enabled = modelo2RadioButton.Checked
    End Sub

    ' Printing only the employee on screen leaves no room for a selection, link or dismissed filter.
    Private Sub filtro_CheckedChanged(sender As Object, e As EventArgs) Handles funcionarioTelaCheckBox.CheckedChanged, demitidoCheckBox.CheckedChanged,
            femininoCheckBox.CheckedChanged, masculinoCheckBox.CheckedChanged
        selecaoButton.Enabled = Not funcionarioTelaCheckBox.Checked
        vinculoTextBox.Enabled = Not funcionarioTelaCheckBox.Checked
        demitidoCheckBox.Enabled = Not funcionarioTelaCheckBox.Checked
    End Sub

    ' The employees kept by the selection (saved for this screen, or handed back by SelecaoForm).
    Private Function Selecionado(chapa As Integer, salvos As List(Of Integer)) As Boolean
        ' The tests run in order: the employee on screen passes everything, a saved selection
        ' overrides SelecaoForm's list, and with neither every employee passes. Badge 0 never
        ' passes SelecaoForm's list.
        If funcionarioTelaCheckBox.Checked Then Return True
        If salvos.Count > 0 Then Return salvos.Contains(chapa)
        If funcionariosNaoSelecionadosList IsNot Nothing Then Return chapa <> 0 And funcionariosNaoSelecionadosList.Contains(chapa)
        Return True
    End Function

    ' Sex and age of a dependant, when the panel limits them.
    Private Function Filtra(d As Business.Dependente, salvos As List(Of Integer)) As Boolean
        Dim sexo As String = Strings.Left(Trim(UCase(d.SEXO & "")), 1)
        ' Sex is limited only when exactly one of feminino and masculino is ticked; both or
        ' neither let every sex through. For example, feminino alone keeps only F.
        If femininoCheckBox.Checked <> masculinoCheckBox.Checked AndAlso sexo <> If(femininoCheckBox.Checked, "F", "M") Then Return False
        ' A blank age limit is ignored, and the limits are inclusive, so 7 to 14 keeps ages 7 and
        ' 14.
        If idadeInicialTextBox.Text <> "" AndAlso d.Idade < Val(idadeInicialTextBox.Text) Then Return False
        If idadeFinalTextBox.Text <> "" AndAlso d.Idade > Val(idadeFinalTextBox.Text) Then Return False
        Return Selecionado(d.Chapa, salvos)
    End Function

    Private Sub imprimirRelatorioButton_Click(sender As Object, e As EventArgs) Handles imprimirRelatorioButton.Click
        Dim sql As String = ""
        ' Each condition begins with AND, so the pieces join in any combination. For example, link
        ' 2 with demitido ticked gives " AND A7.VINCRAIS = 2 AND A7.ATIVID = 0".
        If funcionarioTelaCheckBox.Checked Then
            If Not IsNumeric(funcionarioTextBox.Text) Then
                MsgBox("Não há funcionário na tela!", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' The employee on screen is filtered by badge alone; the link and dismissed filters
            ' are ignored in that case.
            sql = " AND A7.CHAPA = " & CInt(funcionarioTextBox.Text)
        Else
            If IsNumeric(vinculoTextBox.Text) Then sql &= " AND A7.VINCRAIS = " & CInt(vinculoTextBox.Text)
            If demitidoCheckBox.Checked Then sql &= " AND A7.ATIVID = 0"
        End If
        ' The saved selection for this screen, as badges. An absent list becomes empty, which lets
        ' Selecionado fall through to SelecaoForm's list.
        Dim salvos As List(Of Integer) = If(New SelecaoFuncionarioBusiness().List(Me.Name), New List(Of SelecaoFuncionario)).Select(Function(x) CInt(x.Codigo)).ToList()
        Dim report As New Stimulsoft.Report.StiReport
        If modelo1RadioButton.Checked Then
            ' Modelo1 keeps the dependants that pass the sex, age and selection filters, sorted by
            ' name or by badge and then dependant code.
            Dim lista = If(New DependenteBusiness().ListDependente(sql), New List(Of Business.Dependente)).Where(Function(d) Filtra(d, salvos))
            lista = If(alfabeticaRadioButton.Checked, lista.OrderBy(Function(d) d.Nome), lista.OrderBy(Function(d) d.Chapa).ThenBy(Function(d) d.CODIGO))
            report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Dependente.mrt")
            report.RegData("Dependente", lista.ToList)
        Else
            ' Modelo2 filters the dependants the same way. Employees must pass the selection and,
            ' when comDependente is ticked, keep at least one dependant after those filters.
            Dim dependentes = If(New DependenteBusiness().ListFuncionarioComDependente(sql), New List(Of Business.Dependente)).Where(Function(d) Filtra(d, salvos)).ToList
            Dim funcionarios = If(New DependenteBusiness().ListFuncionario(sql), New List(Of Business.Dependente)).Where(Function(f) Selecionado(f.Chapa, salvos) And
                (Not comDependenteCheckBox.Checked OrElse dependentes.Any(Function(d) d.Chapa = f.Chapa))).OrderBy(Function(f) f.Chapa).ToList
            report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_DependenteFuncionario.mrt")
            report.RegData("Funcionario", funcionarios)
            report.RegData("Dependente", dependentes)
        End If
        ' Both models use only the registered data: the dictionary databases are cleared, then the
        ' user and firm are set before compiling.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
        report.RegData("Firma", New FirmaBusiness().GetFirma())
        report.Compile()
        report.Show()
    End Sub

#End Region

End Class

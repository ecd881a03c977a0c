' Runs the data tab of the pension registration form. It copies a CadastroPensao record into the
' controls, builds a record back from them, and drives the new, edit, save, delete, cancel and
' search buttons through CadastroPensaoBusiness. The form fields operacao and pensao carry state
' between handlers: new or edit sets operacao, Trava switches the toolbar and tab frames, and save
' validates, calls AlimentaObjeto, then writes two tables in sequence. The city, section and
' provider code boxes fill their description boxes from TextChanged, so setting their Text in
' Carregar also refreshes those descriptions.
Imports Business
Imports System.Math

Partial Public Class CadastroPensaoForm
    Inherits Form

    ''' <summary>
    ''' Fills every control from the given record. A Nothing record leaves all controls as they are,
    ''' so callers passing the result of GetLast or GetPensao keep the old screen when no record
    ''' comes back.
    ''' </summary>
    Public Sub Carregar(ByVal pensao As CadastroPensao)
        If Not pensao Is Nothing Then
            codigoTextBox.Text = CStr(pensao.Codigo)
            nomeTextBox.Text = pensao.NOME
            ' Nullable dates show as an empty box. AlimentaObjeto turns an empty box back into
            ' Nothing, so a missing date survives a load and save round trip.
            If pensao.DataNascimento Is Nothing Then
                dataNascimentoTextBox.Text = ""
            Else
                dataNascimentoTextBox.Text = CStr(pensao.DataNascimento.Value)
            End If
            If pensao.DataAdmissao Is Nothing Then
                dataInclusaoTextBox.Text = ""
            Else
                dataInclusaoTextBox.Text = CStr(pensao.DataAdmissao.Value)
            End If
            CPFTextBox.Text = pensao.CPF
            RGTextBox.Text = pensao.RG
            orgaoTextBox.Text = pensao.RGOrgao
            If pensao.DataExpedicao Is Nothing Then
                dataExpedicaoTextBox.Text = ""
            Else
                dataExpedicaoTextBox.Text = CStr(pensao.DataExpedicao.Value)
            End If
            ' Qualificacao is stored 1-based while the combo index is 0-based: a stored 3 selects
            ' index 2. AlimentaObjeto adds the 1 back.
            qualificacaoComboBox.SelectedIndex = pensao.Qualificacao - 1
            especificarTextBox.Text = pensao.Especificar
            enderecoTextBox.Text = pensao.ENDERECO
            numeroEnderecoTextBox.Text = pensao.NUMERO
            complementoTextBox.Text = pensao.Complemento
            bairroTextBox.Text = pensao.BAIRRO
            Dim cidade As CidadesIBGE
            ' With no stored IBGE code, the city is looked up by its stored name to recover the
            ' code and state.
            If pensao.CodigoCidadeIBGE = "" Then
                cidade = New CidadesIBGEBusiness().GetNome(pensao.CIDADE)
                If Not cidade Is Nothing Then
                    ' Setting the code fires codigoCidadeTextBox_TextChanged, which overwrites the
                    ' description with the IBGE name. The next line must come after it so the
                    ' stored city name is what stays on screen.
                    codigoCidadeTextBox.Text = cidade.Codigo
                    descricaoCidadeTextBox.Text = pensao.CIDADE
                    ufTextBox.Text = cidade.Estado
                Else
                    ' Clear also fires TextChanged, which empties the description and UF. That is
                    ' why the stored name is written again only afterwards.
                    codigoCidadeTextBox.Clear()
                    ufTextBox.Clear()
                    descricaoCidadeTextBox.Text = pensao.CIDADE
                End If
            Else
                ' Here the TextChanged lookup alone fills the city description and UF from the
                ' stored code.
                codigoCidadeTextBox.Text = pensao.CodigoCidadeIBGE
            End If
            CEPTextBox.Text = pensao.CEP
            extensaoCEPTextBox.Text = pensao.EXT_CEP
            ' A stored zero and a missing number both show as blank. Saving a blank box stores
            ' Nothing, so a zero is not written back.
            If pensao.DDD = 0 Or pensao.DDD Is Nothing Then
                DDDTextBox.Text = ""
            Else
                DDDTextBox.Text = CStr(pensao.DDD.Value)
            End If
            If pensao.TELEFONE = 0 Or pensao.TELEFONE Is Nothing Then
                telefoneTextBox.Text = ""
            Else
                telefoneTextBox.Text = CStr(pensao.TELEFONE.Value)
            End If
            If pensao.celddd = 0 Or pensao.celddd Is Nothing Then
                DDDCelularTextBox.Text = ""
            Else
                DDDCelularTextBox.Text = CStr(pensao.celddd.Value)
            End If
            If pensao.celfone = 0 Or pensao.celfone Is Nothing Then
                celularTextBox.Text = ""
            Else
                celularTextBox.Text = CStr(pensao.celfone.Value)
            End If
            eMailTextBox.Text = pensao.EMail
            ' Writing the section and provider codes fires their TextChanged handlers, which load
            ' the matching descriptions.
            codigoSecaoTextBox.Text = CStr(pensao.SECAO)
            codigoProvedorTextBox.Text = CStr(pensao.ProvedorPensao)
            If pensao.EncerraPensao Is Nothing Then
                desligamentoPensaoTextBox.Text = ""
            Else
                desligamentoPensaoTextBox.Text = CStr(pensao.EncerraPensao.Value)
            End If
            ' Any non-zero flag counts as checked. AlimentaObjeto writes back only 0 or 1.
            If pensao.GerarTransparencia = 0 Then
                portalTransparenciaCheckBox.CheckState = CheckState.Unchecked
            Else
                portalTransparenciaCheckBox.CheckState = CheckState.Checked
            End If
            convenioTextBox.Text = CStr(pensao.IDConvenios)
            If pensao.BCOPAGTO Is Nothing Then
                codigoContaTextBox.Text = ""
            Else
                codigoContaTextBox.Text = CStr(pensao.BCOPAGTO.Value)
            End If
            codigoAgenciaTextBox.Text = pensao.AGENCIA
            numeroContaTextBox.Text = pensao.NROCONTA
            tipoContaComboBox.Text = pensao.TipoConta
        End If
    End Sub

    ''' <summary>
    ''' Sets the toolbar and the tab frames for the given button state. principalFrame1 and
    ''' principalFrame2 are hidden only while editing.
    ''' </summary>
    Private Sub Trava(ByVal tipoBotoes As EnumHelper.Botoes)
        Utils.Trava(botoesToolStrip, tipoBotoes, principalFrame, Nothing)

        ' Both frames are made visible before the check below. Any state other than Editar then
        ' leaves the tab control unlocked, including leaving edit mode after a save or cancel.
        principalFrame1.Visible = True 'retira a trava do tabControl
        principalFrame2.Visible = True 'retira a trava do tabControl

        If tipoBotoes = EnumHelper.Botoes.Editar Then
            principalFrame1.Visible = False 'trava o tabControl
            principalFrame2.Visible = False 'trava o tabControl

            ' The code can be typed only for a new record. During an edit it is read-only and
            ' greyed, so the key used by UpdateAFPAI09/UpdateAFPAI07 and VerificaCodigo cannot
            ' change under the user.
            If operacao = EnumHelper.OperacaoNet.Novo Then
                codigoTextBox.ReadOnly = False
                codigoTextBox.BackColor = Color.White
            ElseIf operacao = EnumHelper.OperacaoNet.Alteracao Then
                codigoTextBox.ReadOnly = True
                codigoTextBox.BackColor = System.Drawing.SystemColors.ControlLight
            End If
        Else
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Starts a new record: edit mode, cleared panel, then the lowest free code is proposed.
    ''' </summary>
    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click

        operacao = EnumHelper.OperacaoNet.Novo 'controla a operacao que o mesmo esta fazendo como se fosse uma variavel global


        Trava(EnumHelper.Botoes.Editar)

        Utils.Limpar(principalPanel, Nothing)

        ' Tries codes from 1 upward and takes the first for which GeraCodigo returns 0. If 1 and 2
        ' return non-zero and 3 returns 0, the box gets 3. A Nothing result compares as not true,
        ' so it does not count as free. If no code qualifies, the loop sets nothing.
        For i As Integer = 1 To 999999

            Dim codigo As Integer? = New CadastroPensaoBusiness().GeraCodigo(i)

            If codigo = 0 Then
                codigoTextBox.Text = CStr(i)
                nomeTextBox.Focus()
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Edits the record already loaded. Only the mode changes here, and the controls keep the
    ''' loaded values.
    ''' </summary>
    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click

        operacao = EnumHelper.OperacaoNet.Alteracao 'controla a operacao que o mesmo esta fazendo como se fosse uma variavel global

        Trava(EnumHelper.Botoes.Editar)

        nomeTextBox.Focus()

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order. The first failure shows a message, focuses the field and exits
    ''' before anything is written, so only a fully checked form reaches AlimentaObjeto.
    ''' </summary>
    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click


        If codigoTextBox.Text = "" Then
            MsgBox("Campo Código obrigatório em branco!")
            codigoTextBox.Focus()
            Exit Sub
        End If

        If nomeTextBox.Text = "" Then
            MsgBox("Campo nome obrigatório em branco!", MsgBoxStyle.Information)
            nomeTextBox.Focus()
            Exit Sub
        End If

        If dataNascimentoTextBox.Text = "" Then
            MsgBox("Campo Data de Nascimento obrigatório em branco!", MsgBoxStyle.Information)
            dataNascimentoTextBox.Focus()
            Exit Sub
        End If

        If CPFTextBox.Text = "" Then
            MsgBox("Campo CPF obrigatório em branco!", MsgBoxStyle.Critical)
            CPFTextBox.Focus()
            Exit Sub
        End If

        ' CPF is checked with Utils.ValidaCPF only once the blank case above has been ruled out.
        If CPFTextBox.Text <> "" Then
            If Utils.ValidaCPF(CPFTextBox.Text) = False Then
                MsgBox("Campo CPF inválido!", MsgBoxStyle.Information)
                CPFTextBox.Focus()
                Exit Sub
            End If
        End If

        If qualificacaoComboBox.Text = "" Then
            MsgBox("Campo Qualificação obrigatório em branco!", MsgBoxStyle.Information)
            qualificacaoComboBox.Focus()
            Exit Sub
        End If
        ' A qualification whose text starts with "06" also needs the Especificar box filled. Other
        ' choices leave it optional.
        If Mid(qualificacaoComboBox.Text, 1, 2) = "06" Then
            If especificarTextBox.Text = "" Then
                MsgBox("É obrigatório especificar a qualificação.", MsgBoxStyle.Information)
                especificarTextBox.Focus()
                Exit Sub
            End If
        End If

        If codigoSecaoTextBox.Text = "" Then
            MsgBox("Campo Seção obrigatório em branco!", MsgBoxStyle.Information)
            codigoSecaoTextBox.Focus()
            Exit Sub
        End If


        If codigoProvedorTextBox.Text = "" Then
            MsgBox("Provedor da pensão é obrigatório.", MsgBoxStyle.Information)
            codigoProvedorTextBox.Focus()
            Exit Sub
        End If

        ' The message depends on VerificaConvenio. A count above zero gives the short message;
        ' otherwise the message also names the menus where entity accounts and convenios are set
        ' up. Either way the last tab is opened on the convenio field.
        If convenioTextBox.Text = "" Then
            Dim resultado = New ConvenioBusiness().VerificaConvenio
            If resultado > 0 Then
                MsgBox("Campo Convênio obrigatório.", MsgBoxStyle.Information)
            Else
                MsgBox("Campo Convênio obrigatório." & vbCrLf & vbCrLf & _
                       "Entre nos menus:" & vbCrLf & _
                       "Arquivos > Bancos > Cadastro de Contas da Entidade: para cadastrar as contas da Entidade." & vbCrLf & _
                       "Arquivos > Bancos > Cadastro de Convênios: para cadastrar os convênios.", MsgBoxStyle.Information)
            End If
            TabControl.SelectTab(TabControl.TabCount - 1)
            convenioTextBox.Focus()
            Exit Sub
        End If

        ' A blank bank box counts as an invalid convenio. The bank number it holds is converted
        ' with CInt in the account check below.
        If bancoTextBox.Text = "" Then
            MsgBox("Campo Convênio inválido.", MsgBoxStyle.Information)
            convenioTextBox.Focus()
            Exit Sub
        End If

        ' A payment account is optional. When one is given, VerificaConta must find it under the
        ' convenio's bank: a result of 0 means the account belongs to another bank, and save
        ' stops.
        If codigoContaTextBox.Text <> "" Then
            Dim resultado = New CadastroPensaoBusiness().VerificaConta(CInt(codigoContaTextBox.Text), CInt(Me.bancoTextBox.Text))
            If resultado = 0 Then
                MsgBox("Banco da agência selecionado não corresponde ao mesmo banco do convênio.", MsgBoxStyle.Information)
                TabControl.SelectTab(TabControl.TabCount - 1)
                codigoContaTextBox.Focus()
                Exit Sub
            End If
        End If

        ' The built record is kept in the form field pensao as well as being passed to the insert
        ' or update calls.
        pensao = AlimentaObjeto()

        Dim resposta As Boolean

        If operacao = EnumHelper.OperacaoNet.Novo Then

            ' A new record must not reuse an existing code. Another user may have taken the code
            ' proposed by novoButton_Click since then.
            Dim vefCodigo = New CadastroPensaoBusiness().VerificaCodigo(CInt(codigoTextBox.Text))

            If vefCodigo > 0 Then
                MsgBox("Código Já existente!", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                Exit Sub
            End If
            resposta = New CadastroPensaoBusiness().InsertAFPAI09(pensao) 'insert no banco
            ' AFPAI09 is written first. With AndAlso, AFPAI07 is only written when that returned
            ' True, and resposta is False if either call fails.
            resposta = resposta AndAlso New CadastroPensaoBusiness().InsertAFPAI07(pensao) 'insert no banco

        Else
            ' An edit needs the code to exist still, for example if it was deleted elsewhere after
            ' loading.
            Dim vefCodigo = New CadastroPensaoBusiness().VerificaCodigo(CInt(codigoTextBox.Text))

            If vefCodigo = 0 Then
                MsgBox("Código não encontrado para alterar!", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                Exit Sub
            End If
            resposta = New CadastroPensaoBusiness().UpdateAFPAI09(pensao) 'update no banco
            resposta = resposta AndAlso New CadastroPensaoBusiness().UpdateAFPAI07(pensao) 'update no AFPAI07

        End If

        If resposta = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' On success the form goes back to the second-to-last tab and leaves edit mode. On
            ' failure it stays in edit mode so the user can retry.
            TabControl.SelectTab(TabControl.TabCount - 2)
            Trava(EnumHelper.Botoes.Inicio)
        End If

    End Sub


    ''' <summary>
    ''' Builds a new CadastroPensao from the controls. Code, section, provider and convenio go
    ''' through CInt and would throw on an empty box, so this relies on the blank checks in
    ''' salvarButton_Click. Filled date boxes go through CDate with the current culture.
    ''' </summary>
    Public Function AlimentaObjeto() As CadastroPensao
        Dim pensao As New CadastroPensao

        pensao.Codigo = CInt(codigoTextBox.Text)
        pensao.NOME = nomeTextBox.Text
        If Not dataNascimentoTextBox.Text = "" Then
            pensao.DataNascimento = CDate(dataNascimentoTextBox.Text)
        Else
            pensao.DataNascimento = Nothing
        End If
        If Not dataInclusaoTextBox.Text = "" Then
            pensao.DataAdmissao = CDate(dataInclusaoTextBox.Text)
        Else
            pensao.DataAdmissao = Nothing
        End If
        pensao.CPF = CPFTextBox.Text
        pensao.RG = RGTextBox.Text
        pensao.RGOrgao = orgaoTextBox.Text
        If Not dataExpedicaoTextBox.Text = "" Then
            pensao.DataExpedicao = CDate(dataExpedicaoTextBox.Text)
        Else
            pensao.DataExpedicao = Nothing
        End If
        ' With nothing selected, SelectedIndex is -1 and this stores 0.
        pensao.Qualificacao = qualificacaoComboBox.SelectedIndex + 1
        pensao.Especificar = especificarTextBox.Text
        pensao.ENDERECO = enderecoTextBox.Text
        pensao.NUMERO = numeroEnderecoTextBox.Text
        pensao.Complemento = complementoTextBox.Text
        pensao.BAIRRO = bairroTextBox.Text
        ' The IBGE code, city name and UF are copied as shown, including whatever the lookups last
        ' put in the description and UF boxes.
        pensao.CodigoCidadeIBGE = codigoCidadeTextBox.Text
        pensao.CIDADE = descricaoCidadeTextBox.Text
        pensao.UF = ufTextBox.Text
        pensao.CEP = CEPTextBox.Text
        pensao.EXT_CEP = extensaoCEPTextBox.Text
        ' Blank phone boxes become Nothing. Filled ones go through CInt, so a value outside the
        ' Integer range throws.
        If Me.DDDTextBox.Text = "" Then
            pensao.DDD = Nothing
        Else
            pensao.DDD = CInt(Me.DDDTextBox.Text)
        End If
        If Me.telefoneTextBox.Text = "" Then
            pensao.TELEFONE = Nothing
        Else
            pensao.TELEFONE = CInt(Me.telefoneTextBox.Text)
        End If
        If Me.DDDCelularTextBox.Text = "" Then
            pensao.celddd = Nothing
        Else
            pensao.celddd = CInt(Me.DDDCelularTextBox.Text)
        End If
        If Me.celularTextBox.Text = "" Then
            pensao.celfone = Nothing
        Else
            pensao.celfone = CInt(Me.celularTextBox.Text)
        End If

        pensao.EMail = eMailTextBox.Text
        pensao.SECAO = CInt(codigoSecaoTextBox.Text)
        pensao.ProvedorPensao = CInt(codigoProvedorTextBox.Text)
        If Not desligamentoPensaoTextBox.Text = "" Then
            pensao.EncerraPensao = CDate(desligamentoPensaoTextBox.Text)
        Else
            pensao.EncerraPensao = Nothing
        End If
        ' The checkbox maps to 0 when unchecked and 1 otherwise, including the indeterminate
        ' state.
        If Me.portalTransparenciaCheckBox.CheckState = CheckState.Unchecked Then
            pensao.GerarTransparencia = 0
        Else
            pensao.GerarTransparencia = 1
        End If
        pensao.IDConvenios = CInt(convenioTextBox.Text)
        If codigoContaTextBox.Text = "" Then
            pensao.BCOPAGTO = Nothing
        Else
            pensao.BCOPAGTO = CInt(codigoContaTextBox.Text)
        End If
        pensao.AGENCIA = codigoAgenciaTextBox.Text
        pensao.NROCONTA = numeroContaTextBox.Text
        pensao.TipoConta = tipoContaComboBox.Text

        Return pensao

    End Function

    ''' <summary>
    ''' Deletes the displayed record after two guards: no existing calculation for the pensioner,
    ''' and the user's confirmation.
    ''' </summary>
    Private Sub excluirButton_Click(sender As Object, e As EventArgs) Handles excluirButton.Click

        Dim resposta As Boolean = True

        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' A count above zero from VerificaCalculo blocks deletion entirely, before the user is
        ' asked anything.
        Dim temCalculo = New CadastroPensaoBusiness().VerificaCalculo(CInt(codigoTextBox.Text))

        If temCalculo > 0 Then
            MsgBox("O registro não pode ser excluído." & vbCrLf & _
                   "Existe cálculo para o pensionista. [AFPAI12]", MsgBoxStyle.Information)
            Exit Sub
        End If


        If MsgBox("Todos os registros dessa chapa serão excluídos. Tem Certeza que deseja continuar?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Deletes from AFPAI09 first and from AFPAI07 only if that succeeded, the same order used
        ' for insert and update.
        resposta = New CadastroPensaoBusiness().DeleteAFPAI09(CInt(codigoTextBox.Text))
        resposta = resposta AndAlso New CadastroPensaoBusiness().DeleteAFPAI07(CInt(codigoTextBox.Text))

        If resposta = False Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            MsgBox("Registro excluído com sucesso.", MsgBoxStyle.Information)
            ' After a delete the screen shows the record from GetLast. If that returns Nothing,
            ' Carregar leaves the deleted record's values on screen.
            pensao = New CadastroPensaoBusiness().GetLast()
            Carregar(pensao)
        End If

    End Sub

    ''' <summary>
    ''' Drops the edits. A new record was never stored, so the last record is shown instead; an edit
    ''' reloads the stored version of the same code.
    ''' </summary>
    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click

        If operacao = EnumHelper.OperacaoNet.Novo Then
            pensao = New CadastroPensaoBusiness().GetLast()
        Else
            ' The code box is read-only during an edit, so it still holds the loaded code here.
            pensao = New CadastroPensaoBusiness().GetPensao(CInt(codigoTextBox.Text))
        End If

        Carregar(pensao)

        TabControl.SelectTab(TabControl.TabCount - 2)
        Trava(EnumHelper.Botoes.Inicio)

    End Sub

    ''' <summary>
    ''' Opens the search dialog modally and loads the chosen record. The dialog's result is not
    ''' checked: a Nothing codigo alone means nothing was picked.
    ''' </summary>
    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click

        Dim pesquisaForm As New PesquisaCadastroPensaoForm

        Dim resposta As DialogResult = pesquisaForm.ShowDialog

        If Not pesquisaForm.codigo Is Nothing Then
            pensao = New CadastroPensaoBusiness().GetPensao(CInt(pesquisaForm.codigo))
            Carregar(pensao)
        End If
        ' The dialog is disposed only after its codigo has been read.
        pesquisaForm.Dispose()

    End Sub

    ''' <summary>
    ''' Runs on every text change, including keystrokes and the assignments in Carregar and
    ''' codigoCidadeTextBox_KeyDown. An unknown or partial code empties the description and UF.
    ''' </summary>
    Private Sub codigoCidadeTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoCidadeTextBox.TextChanged
        Dim cidades As CidadesIBGE = New CidadesIBGEBusiness().GetCodigo(codigoCidadeTextBox.Text)
        If Not cidades Is Nothing Then
            descricaoCidadeTextBox.Text = cidades.Cidade
            ufTextBox.Text = cidades.Estado
        Else
            descricaoCidadeTextBox.Clear()
            ufTextBox.Clear()
        End If
    End Sub

    Private Sub codigoCidadeTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoCidadeTextBox.KeyDown
        ' Enter on an empty code opens the city search. The code it returns is written back, which
        ' fires the TextChanged lookup above.
        If e.KeyCode = Keys.Enter Then
            If codigoCidadeTextBox.Text = "" Then
                Dim pesquisaCidadesForm As New PesquisaCidadesIBGEForm()
                Dim result As DialogResult = pesquisaCidadesForm.ShowDialog()
                codigoCidadeTextBox.Text = pesquisaCidadesForm.Codigo
                pesquisaCidadesForm.Dispose()
            End If
        End If
        ' Enter always moves on to CEP, whether or not the search ran.
        If e.KeyCode = Keys.Enter Then
            CEPTextBox.Focus()
        End If
    End Sub

    Private Sub codigoCidadeTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoCidadeTextBox.KeyPress
        ' Any key for which Utils.SoNumeros returns 0 is marked handled, so the character never
        ' reaches the box. The same filter is used on the section, provider and record code boxes.
        Dim Tecla As Short = CShort(Asc(e.KeyChar))
        Tecla = Utils.SoNumeros(Tecla, "")
        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Looks up the section description on every change, so a partial or unknown code shows
    ''' whatever GetSingle returns for it.
    ''' </summary>
    Private Sub codigoSecaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoSecaoTextBox.TextChanged
        descricaoSecaoTextBox.Text = New SecaoBusiness().GetSingle(codigoSecaoTextBox.Text)
    End Sub

    Private Sub codigoSecaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoSecaoTextBox.KeyDown
        ' Enter on an empty section code opens the section search and writes its code back, which
        ' triggers the description lookup. Enter then moves on to the provider field.
        If codigoSecaoTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim pesquisaSecaoForm As New PesquisaSecaoForm
                Dim resposta As DialogResult = pesquisaSecaoForm.ShowDialog
                codigoSecaoTextBox.Text = pesquisaSecaoForm.codigo
                pesquisaSecaoForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            codigoProvedorTextBox.Focus()
        End If
    End Sub

    Private Sub codigoSecaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoSecaoTextBox.KeyPress
        Dim Tecla As Short = CShort(Asc(e.KeyChar))
        Tecla = Utils.SoNumeros(Tecla, "")
        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The provider is looked up as an employee: FuncionarioBusiness.GetNome fills the name box on
    ''' every change of the code.
    ''' </summary>
    Private Sub codigoProvedorTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoProvedorTextBox.TextChanged
        descricaoProvedorTextBox.Text = New FuncionarioBusiness().GetNome(codigoProvedorTextBox.Text)
    End Sub

    Private Sub codigoProvedorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoProvedorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If codigoProvedorTextBox.Text = "" Then
                Dim pesquisaFuncionarioForm As New PesquisaFuncionarioForm
                ' The employee search is scoped to the current year and month held in
                ' Business.Shared.
                pesquisaFuncionarioForm.Ano = CStr(Business.[Shared].Ano)
                pesquisaFuncionarioForm.Mes = CStr(Business.[Shared].Mes)
                Dim resposta As DialogResult = pesquisaFuncionarioForm.ShowDialog
                codigoProvedorTextBox.Text = pesquisaFuncionarioForm.codigo
                pesquisaFuncionarioForm.Dispose()
            End If
        End If
        ' Enter moves on to the pension end date, whether or not the search ran.
        If e.KeyCode = Keys.Enter Then
            desligamentoPensaoTextBox.Focus()
        End If
    End Sub

    Private Sub codigoProvedorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoProvedorTextBox.KeyPress
        Dim Tecla As Short = CShort(Asc(e.KeyChar))
        Tecla = Utils.SoNumeros(Tecla, "")
        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Each date box passes itself to Utils.TextBoxData on every change. The four handlers differ
    ''' only in which box raises the event.
    ''' </summary>
    Private Sub dataNascimentoTextBox_TextChanged(sender As Object, e As EventArgs) Handles dataNascimentoTextBox.TextChanged
        Utils.TextBoxData(CType(sender, TextBox))
    End Sub

    Private Sub dataInclusaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles dataInclusaoTextBox.TextChanged
        Utils.TextBoxData(CType(sender, TextBox))
    End Sub

    Private Sub dataExpedicaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles dataExpedicaoTextBox.TextChanged
        Utils.TextBoxData(CType(sender, TextBox))
    End Sub

    Private Sub desligamentoPensaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles desligamentoPensaoTextBox.TextChanged
        Utils.TextBoxData(CType(sender, TextBox))
    End Sub

    ''' <summary>
    ''' Only keys passed by Utils.SoNumeros reach the record code box.
    ''' </summary>
    Private Sub codigoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoTextBox.KeyPress
        Dim Tecla As Short = CShort(Asc(e.KeyChar))
        Tecla = Utils.SoNumeros(Tecla, "")
        If Tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus along the fixed order code, name, birth date, inclusion date, CPF, RG,
    ''' issuing body, issue date.
    ''' </summary>
    Private Sub codigoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            nomeTextBox.Focus()
        End If
    End Sub

    Private Sub nomeTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles nomeTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The birth date field is on the second-to-last tab, so that tab is selected before
            ' focusing it.
            TabControl.SelectTab(TabControl.TabCount - 2)
            dataNascimentoTextBox.Focus()
        End If
    End Sub

    Private Sub dataNascimentoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataNascimentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            dataInclusaoTextBox.Focus()
        End If
    End Sub

    Private Sub dataInclusaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataInclusaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            CPFTextBox.Focus()
        End If
    End Sub

    Private Sub CPFTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles CPFTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            RGTextBox.Focus()
        End If
    End Sub

    Private Sub RGTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles RGTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            orgaoTextBox.Focus()
        End If
    End Sub

    Private Sub orgaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles orgaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            dataExpedicaoTextBox.Focus()
        End If
    End Sub
End Class

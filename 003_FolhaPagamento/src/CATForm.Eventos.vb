Imports Business

''' <summary>
''' The CAT screen's toolbar, its lookups (worker, eSocial accident type, generating situation,
''' municipality, body part, causing agent), the Enter chain through the tabs and the witness
''' import. Lookup boxes hold "[ENTER]" while empty, and Enter on them opens their search.
''' </summary>
Partial Public Class CATForm

    ''' <summary>
    ''' Focusing the toolstrip first lets Select put the keyboard highlight on the Novo button, so
    ''' the screen opens ready to start a new CAT.
    ''' </summary>
    Private Sub CATForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        ' The operation mode set here decides two things: what Cancelar reloads, and whether
        ' Salvar inserts or updates.
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        Utils.Limpar(principalPanel, Nothing)
        ' Limpar may already have put the placeholder back through Codigo_TextChanged; the If only
        ' fills boxes that are still empty.
        For Each caixa In {AcidentadoTextBox, TipoESocialTextBox, SituacaoTextBox, MunicipioTextBox, ParteCorpoTextBox, AgenteCausadorTextBox}
            If caixa.Text = "" Then caixa.Text = "[ENTER]"
        Next
        LimparListas()
        ' The grids are bound to the fresh lists from LimparListas, so the Incluir handlers read
        ' back the same list objects from DataSource.
        PartesCorpoGridControl.DataSource = CATPartesCorpoList
        AgenteCausadorGridControl.DataSource = CATAgenteCausadorList
        ' GeraCodigo gives Nothing for the firm's first CAT.
        CodigoTextBox.Text = If(New CATBusiness().GeraCodigo(), 0) + 1
        ' The employer row comes back untyped, so its columns are read through Coluna; a missing
        ' row or column gives "" because Convert.ToString turns Nothing into an empty string.
        Dim empregador = New CATBusiness().GetEmpregador()
        EmpregadorTextBox.Text = Convert.ToString(Coluna(empregador, "CODFIRMA"))
        EmpregadorDescricaoTextBox.Text = Convert.ToString(Coluna(empregador, "NOMFIRMA"))
        ' Checking Inicial raises its CheckedChanged only when the state changes; that handler
        ' clears and disables the origin CAT fields.
        InicialRadioButton.Checked = True
        ' CheckedChanged does not fire when Empregador is already checked, so the handler is
        ' called directly to refill the inscription that Limpar cleared.
        If EmpregadorRadioButton.Checked Then EmpregadorRadioButton_CheckedChanged(EmpregadorRadioButton, EventArgs.Empty) Else EmpregadorRadioButton.Checked = True
        TabPrincipal.SelectTab(0)
        AcidentadoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click
        ' An empty code means no CAT is loaded, so there is nothing to edit.
        If CodigoTextBox.Text = "" Then
            MsgBox("Não Existe Registro para Alterar!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = EnumHelper.OperacaoNet.Alteracao
        ' The lists become new and empty, but the grids keep the CAT's stored rows; both Incluir
        ' handlers take the list back from the grid's DataSource before adding, so those rows are
        ' kept.
        LimparListas()
        Trava(EnumHelper.Botoes.Editar)
        TabPrincipal.SelectTab(0)
        DataEmissaoTextBox.Focus()
    End Sub

    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        ' A cancelled new CAT goes back to the last one; a cancelled edit reloads the CAT on screen.
        If operacao = EnumHelper.OperacaoNet.Novo Then
            ' After a new CAT is cancelled, the last stored one is shown; with none stored, the
            ' screen and both grids are cleared.
            CAT = New CATBusiness().GetLast()
            If CAT Is Nothing Then
                Utils.Limpar(principalPanel, Nothing)
                PartesCorpoGridControl.DataSource = Nothing
                AgenteCausadorGridControl.DataSource = Nothing
            End If
        Else
            ' Val reads the leading digits of the code box, so "42" reloads CAT 42 and drops the
            ' unsaved changes.
            CAT = New CATBusiness().GetCAT(Val(CodigoTextBox.Text))
        End If
        ' Clearing the queued updates and flags keeps a later save from replaying work from the
        ' cancelled edit.
        LimparListas()
        Carregar(CAT)
        ' Inicio puts the toolbar back in its browsing state.
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>Drops what an unsaved edit queued for the body parts and causing agents.</summary>
    Private Sub LimparListas()
        ' New lists are made instead of calling Clear, because these fields may point at the very
        ' list a grid is showing, and Clear would empty that grid too.
        CATPartesCorpoList = New List(Of Business.CATPartesCorpo)
        CATAgenteCausadorList = New List(Of Business.CATAgentesCausadores)
        CATPartesCorpoUPDATEList.Clear()
        CATAgenteCausadorUPDATEList.Clear()
        AlterarParteCorpo = False
        AlterarAgenteCausador = False
        IncluirNaAlteracaoParteCorpo = False
        IncluirNaAlteracaoAgenteCausador = False
        ' A zero ID makes the next row built by AlimentaParteCorpo or AlimentaAgenteCausador count
        ' as new, so Salvar inserts it instead of updating.
        IDPartesCorpo = 0
        IDAgenteCausador = 0
    End Sub

    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        Navegar(New CATBusiness().GetFirst())
    End Sub

    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        Navegar(New CATBusiness().GetLast())
    End Sub

    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        ' With no CAT on screen there is no code to step from, so previous and next do nothing.
        If CodigoTextBox.Text <> "" Then Navegar(New CATBusiness().GetPrevious(Val(CodigoTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        If CodigoTextBox.Text <> "" Then Navegar(New CATBusiness().GetNext(Val(CodigoTextBox.Text)))
    End Sub

    ''' <summary>Shows the CAT found; at either end (Nothing) the current one stays.</summary>
    Private Sub Navegar(dados As Business.CAT)
        If dados Is Nothing Then Exit Sub
        ' The CAT field is kept in step with the screen; Salvar and Cancelar overwrite it with
        ' what they reload.
        CAT = dados
        Carregar(CAT)
    End Sub

    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click
        Dim frm As New PesquisaCATForm
        frm.ShowDialog()
        ' An empty codigo means the search closed without a choice, and the CAT on screen stays.
        If Not String.IsNullOrEmpty(frm.codigo) Then Navegar(New CATBusiness().GetCAT(frm.codigo))
        frm.Dispose()
    End Sub

    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        If CodigoTextBox.Text = "" Then
            MsgBox("Não foi encontrado registro para impressão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' One row per body part and causing agent of the CAT on screen.
        Dim lista = New CATBusiness().ListRelatorio()
        ' Only the rows whose Codigo equals the code on screen are kept; Val turns the box text
        ' "42" into 42 for the comparison.
        If lista IsNot Nothing Then lista = lista.Where(Function(x) x.Codigo = Val(CodigoTextBox.Text)).ToList
        ' Both Nothing from ListRelatorio and an empty result after filtering end with the same
        ' message.
        If lista Is Nothing OrElse lista.Count = 0 Then
            MsgBox("Não foram encontrados dados para impressão da CAT!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The worker on screen is loaded into the Funcionario field and registered as the report's
        ' "funcionario" data.
        Funcionario = New FuncionarioBusiness().GetFuncionario(AcidentadoTextBox.Text)

        Dim report As New Stimulsoft.Report.StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\CAT.mrt")
        ' The connections saved in the template are removed, so the report reads only the data
        ' registered below.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
        ' The names given to RegData must match the data source names in the CAT.mrt template.
        report.RegData("firma", New FirmaBusiness().GetFirma())
        report.RegData("cat", lista)
        report.RegData("funcionario", Funcionario)
        report.Compile()
        report.Show()
    End Sub

    ''' <summary>The CAT's origin number and date only apply to reopening and death communication.</summary>
    Private Sub InicialRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles InicialRadioButton.CheckedChanged
        ' Fields are cleared only when Inicial becomes checked. Checking Reabertura or Comunicação
        ' de Óbito unchecks Inicial, which raises this handler again, and the lines below
        ' re-enable the fields.
        If InicialRadioButton.Checked Then
            CatOrigemTextBox.Text = ""
            DataCatTextBox.Text = ""
        End If
        ' Disabled fields are also skipped by the Enter chain in Campo_KeyDown.
        CatOrigemTextBox.Enabled = Not InicialRadioButton.Checked
        DataCatTextBox.Enabled = Not InicialRadioButton.Checked
    End Sub

    ''' <summary>When the employer issues the CAT, its inscription is the firm's CNPJ.</summary>
    Private Sub EmpregadorRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles EmpregadorRadioButton.CheckedChanged
        ' The handler runs on both check and uncheck; only a check reloads the inscription. Other
        ' emitters leave CGCTextBox as the user types it.
        If EmpregadorRadioButton.Checked Then
            CGCTextBox.Text = Utils.ExtrairNumero(Convert.ToString(Coluna(New CATBusiness().GetEmpregador(), "CgcEmpregador")))
        End If
    End Sub

#Region "Lookups"

    ''' <summary>
    ''' Fills the description of a code box from its table. An emptied box gets the "[ENTER]"
    ''' placeholder back and turns read-only, so Enter opens its search.
    ''' </summary>
    Private Sub Codigo_TextChanged(sender As Object, e As EventArgs) Handles AcidentadoTextBox.TextChanged, TipoESocialTextBox.TextChanged, SituacaoTextBox.TextChanged, MunicipioTextBox.TextChanged, ParteCorpoTextBox.TextChanged, AgenteCausadorTextBox.TextChanged
        Dim caixa As TextBox = sender
        ' Setting the placeholder below raises TextChanged again; this exit stops the second pass
        ' from looking up "[ENTER]" as a code.
        If caixa.Text = "[ENTER]" Then Exit Sub
        ' Any real code makes the box editable again, even one that was made read-only as an empty
        ' placeholder.
        caixa.ReadOnly = False
        Dim codigo As String = caixa.Text
        ' The boxes are told apart by reference, so each one fills only its own description
        ' fields.
        If caixa Is AcidentadoTextBox Then
            AcidentadoDescricaoTextBox.Text = If(codigo = "", "", New FuncionarioBusiness().GetNome(codigo))
        ElseIf caixa Is TipoESocialTextBox Then
            TipoDescricaoTextBox.Text = If(codigo = "", "", New TipoAcidenteeSocialBusiness().GetDescricao(codigo))
        ElseIf caixa Is SituacaoTextBox Then
            SituacaoDescricaoTextBox.Text = If(codigo = "", "", New SituacaoGeradoraAcidenteBusiness().GetDescricao(codigo))
        ElseIf caixa Is MunicipioTextBox Then
            ' A municipality fills both the city name and its state; an empty code or an unknown
            ' one clears both.
            Dim cidade As CidadesIBGE = If(codigo = "", Nothing, New CidadesIBGEBusiness().GetCodigo(codigo))
            MunicipioDescricaoTextBox.Text = If(cidade Is Nothing, "", cidade.Cidade)
            MunicipioUFTextBox.Text = If(cidade Is Nothing, "", cidade.Estado)
        ElseIf caixa Is ParteCorpoTextBox Then
            ParteCorpoDescricaoTextBox.Text = If(codigo = "", "", New CATPartesCorpoBusiness().GetDescricao(codigo))
        Else
            ' The agent row is untyped, so description and type go through Coluna and become ""
            ' when the row is Nothing.
            Dim agente = If(codigo = "", Nothing, New CATAgentesCausadoresBusiness().GetAgenteCausador(codigo))
            AgenteCausadorDescricaoTextBox.Text = Convert.ToString(Coluna(agente, "Descricao"))
            TipoAgenteCausadorTextBox.Text = Convert.ToString(Coluna(agente, "Tipo"))
        End If
        ' Once the box is emptied, the lookups above have already cleared the descriptions, so the
        ' box can safely go back to its placeholder.
        If codigo = "" Then
            caixa.Text = "[ENTER]"
            ' A read-only box ignores typing, so Enter in Campo_KeyDown is the only way to give it
            ' a code.
            caixa.ReadOnly = True
            ' White keeps the read-only box looking like an editable one instead of taking the
            ' greyed read-only colour.
            caixa.BackColor = Color.White
        End If
    End Sub

    ''' <summary>A column of a row that Dapper returns untyped, whatever the case of its name.</summary>
    Private Shared Function Coluna(linha As Object, nome As String) As Object
        ' TryCast gives Nothing both for a Nothing row and for any row that is not a dictionary,
        ' so every caller gets Nothing instead of an exception.
        Dim campos = TryCast(linha, IDictionary(Of String, Object))
        If campos Is Nothing Then Return Nothing
        ' For example, "codfirma" finds the key CODFIRMA; when no key matches, FirstOrDefault
        ' returns an empty pair whose Value is Nothing.
        Return campos.FirstOrDefault(Function(p) String.Equals(p.Key, nome, StringComparison.OrdinalIgnoreCase)).Value
    End Function

    ''' <summary>Opens the search of a code box and returns the code chosen ("" when none).</summary>
    Private Function Pesquisar(caixa As TextBox) As String
        If caixa Is AcidentadoTextBox Then
            Dim frm As New PesquisaFuncionarioForm
            frm.ShowDialog()
            frm.Dispose()
            ' The chosen code is read from the search form's codigo field; it is "" or Nothing
            ' when the search was left without a choice.
            Return frm.codigo
        ElseIf caixa Is MunicipioTextBox Then
            Dim frm As New PesquisaCidadesIBGEForm
            frm.ShowDialog()
            frm.Dispose()
            Return frm.Codigo
        ElseIf caixa Is TipoESocialTextBox Then
            Return PesquisaTabela("Tipo de Acidente (eSocial)", New TipoAcidenteeSocialBusiness().ListPesquisaForm())
        ElseIf caixa Is SituacaoTextBox Then
            Return PesquisaTabela("Situação Geradora do Acidente", New SituacaoGeradoraAcidenteBusiness().ListPesquisaForm())
        ElseIf caixa Is ParteCorpoTextBox Then
            Dim partes = New CATPartesCorpoBusiness().ListPesquisaForm()
            ' The parts are projected to rows with a Codigo property, because PesquisaTabela reads
            ' that column. A Nothing list becomes an empty grid.
            Return PesquisaTabela("Parte do Corpo Atingida", If(partes, New List(Of CATPartesCorpo)).Select(Function(x) New With {.Codigo = x.CodParteAtingida, x.Descricao}).ToList)
        Else
            Dim agentes = New CATAgentesCausadoresBusiness().ListPesquisaForm()
            ' Agents also carry their Tipo, so the grid shows it as a column beside the
            ' description.
            Return PesquisaTabela("Agente Causador", If(agentes, New List(Of CATAgentesCausadores)).Select(Function(x) New With {.Codigo = x.CodAgenteCausador, x.Descricao, x.Tipo}).ToList)
        End If
    End Function

    ''' <summary>
    ''' Search over a list whose rows have a Codigo (the CAT's reference tables, the CIPA committees):
    ''' a grid with its filter row; double-click or Enter picks the row's Codigo, Esc leaves without.
    ''' </summary>
    Friend Shared Function PesquisaTabela(titulo As String, lista As Object) As String
        ' If the user leaves with Esc or closes the window, codigo stays "" and callers treat that
        ' as no choice.
        Dim codigo As String = ""
        ' Using disposes the form, the grid and the view when the search closes.
        Using frm As New Form, grid As New DevExpress.XtraGrid.GridControl, view As New DevExpress.XtraGrid.Views.Grid.GridView
            frm.Text = "Pesquisa " & titulo & "  (Tecle ESC para sair)"
            frm.Size = New Size(640, 400)
            frm.StartPosition = FormStartPosition.CenterScreen
            grid.Dock = DockStyle.Fill
            grid.MainView = view
            view.OptionsBehavior.Editable = False
            view.OptionsView.ShowAutoFilterRow = True
            view.OptionsView.ShowGroupPanel = False
            ' The list's properties become the grid columns, and the filter row above them filters
            ' the rows as the user types.
            grid.DataSource = lista
            Dim escolher = Sub()
                               ' Negative handles cover both the auto filter row and an empty
                               ' grid, so Enter on the filter row picks nothing.
                               If view.FocusedRowHandle < 0 Then Exit Sub
                               codigo = Convert.ToString(view.GetFocusedRowCellValue("Codigo"))
                               ' Setting DialogResult on a modal form closes it, and ShowDialog
                               ' below then returns.
                               frm.DialogResult = DialogResult.OK
                           End Sub
            AddHandler grid.DoubleClick, Sub() escolher()
            ' KeyPress carries Enter as character 13, the same choice a double-click makes.
            AddHandler grid.KeyPress, Sub(s, ev) If ev.KeyChar = ChrW(13) Then escolher()
            AddHandler grid.KeyDown, Sub(s, ev) If ev.KeyCode = Keys.Escape Then frm.Close()
            frm.Controls.Add(grid)
            frm.ShowDialog()
        End Using
        Return codigo
    End Function

#End Region

#Region "Teclado"

    ''' <summary>
    ''' Enter moves through the fields in the order of the tabs, opening the tab of the next field.
    ''' On an empty code box it first opens that box's search. The last field hands over to Salvar.
    ''' </summary>
    Private Sub Campo_KeyDown(sender As Object, e As KeyEventArgs) Handles AcidentadoTextBox.KeyDown, DataEmissaoTextBox.KeyDown, ResponsavelTextBox.KeyDown,
            InicialRadioButton.KeyDown, ReaberturaRadioButton.KeyDown, ComunicacaoObitoRadioButton.KeyDown, CatOrigemTextBox.KeyDown, DataCatTextBox.KeyDown,
            EmissaoComboBox.KeyDown, EmpregadorRadioButton.KeyDown, SindicatoRadioButton.KeyDown, MedicoRadioButton.KeyDown, SeguradoDependenteRadioButton.KeyDown,
            AutoridadeRadioButton.KeyDown, CGCTextBox.KeyDown, DataAcidenteTextBox.KeyDown, HoraTextBox.KeyDown, HorasTrabalhadasTextBox.KeyDown,
            AfastamentoComboBox.KeyDown, UltimoDiaTextBox.KeyDown, RegistroPolicialComboBox.KeyDown, MorteComboBox.KeyDown, DataObitoTextBox.KeyDown,
            TipoAcidenteComboBox.KeyDown, TipoESocialTextBox.KeyDown, SituacaoTextBox.KeyDown, SituacaoDescricaoTextBox.KeyDown, TipoLocalComboBox.KeyDown,
            LogradouroTextBox.KeyDown, NumeroTextBox.KeyDown, EspecificacaoTextBox.KeyDown, CNPJTextBox.KeyDown, MunicipioTextBox.KeyDown,
            MunicipioCEPTextBox.KeyDown, ParteCorpoTextBox.KeyDown, LateralidadeComboBox.KeyDown, AgenteCausadorTextBox.KeyDown,
            Testemunha1TextBox.KeyDown, Endereco1TextBox.KeyDown, Bairro1TextBox.KeyDown, CEP1TextBox.KeyDown, Cidade1TextBox.KeyDown, UF1TextBox.KeyDown,
            Telefone1TextBox.KeyDown, Testemunha2TextBox.KeyDown, Endereco2TextBox.KeyDown, Bairro2TextBox.KeyDown, CEP2TextBox.KeyDown,
            Cidade2TextBox.KeyDown, UF2TextBox.KeyDown, Telefone2TextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim campo As Control = sender
        If campo Is AcidentadoTextBox Or campo Is TipoESocialTextBox Or campo Is SituacaoTextBox Or campo Is MunicipioTextBox Or
           campo Is ParteCorpoTextBox Or campo Is AgenteCausadorTextBox Then
            ' An empty or placeholder box opens its search first. If nothing is chosen, the box
            ' keeps its text, and Enter still moves on.
            If campo.Text = "" Or campo.Text = "[ENTER]" Then
                Dim codigo As String = Pesquisar(campo)
                If Not String.IsNullOrEmpty(codigo) Then campo.Text = codigo
            End If
        End If
        ' A radio group and a description box stand at the place of their first field.
        If TypeOf campo Is RadioButton Then campo = If(campo.Parent Is EmpregadorRadioButton.Parent, EmpregadorRadioButton, InicialRadioButton)
        If campo Is SituacaoDescricaoTextBox Then campo = SituacaoTextBox
        ' The Incluir buttons sit in the chain, so Enter after Lateralidade or the agent box lands
        ' on the button that adds the row.
        Dim ordem As Control() = {AcidentadoTextBox, DataEmissaoTextBox, ResponsavelTextBox, InicialRadioButton, CatOrigemTextBox, DataCatTextBox,
            EmissaoComboBox, EmpregadorRadioButton, CGCTextBox, DataAcidenteTextBox, HoraTextBox, HorasTrabalhadasTextBox, AfastamentoComboBox,
            UltimoDiaTextBox, RegistroPolicialComboBox, MorteComboBox, DataObitoTextBox, TipoAcidenteComboBox, TipoESocialTextBox, SituacaoTextBox,
            TipoLocalComboBox, LogradouroTextBox, NumeroTextBox, EspecificacaoTextBox, CNPJTextBox, MunicipioTextBox, MunicipioCEPTextBox,
            ParteCorpoTextBox, LateralidadeComboBox, IncluirParteCorpoButton, AgenteCausadorTextBox, IncluirAgenteCausadorButton,
            Testemunha1TextBox, Endereco1TextBox, Bairro1TextBox, CEP1TextBox, Cidade1TextBox, UF1TextBox, Telefone1TextBox,
            Testemunha2TextBox, Endereco2TextBox, Bairro2TextBox, CEP2TextBox, Cidade2TextBox, UF2TextBox, Telefone2TextBox}
        ' A control missing from the array gives IndexOf -1, so i becomes 0 and Enter goes back to
        ' the worker box.
        Dim i As Integer = Array.IndexOf(ordem, campo) + 1
        ' Fields switched off by their option (the origin CAT of an initial CAT) are skipped.
        While i < ordem.Length AndAlso Not ordem(i).Enabled
            i += 1
        End While
        ' Suppressing the key keeps Enter from reaching the control itself once focus has been
        ' moved.
        e.SuppressKeyPress = True
        ' After Telefone2, the last field, focus goes to the save button on the toolbar.
        If i >= ordem.Length Then
            botoesToolStrip.Focus()
            salvarButton.Select()
            Exit Sub
        End If
        ' Opens the tabs that hold the next field, outermost last.
        Dim pai As Control = ordem(i).Parent
        While pai IsNot Nothing
            ' A TabPage's parent is its TabControl, so selecting the page there makes the field
            ' visible before it takes focus.
            If TypeOf pai Is TabPage Then CType(pai.Parent, TabControl).SelectedTab = pai
            pai = pai.Parent
        End While
        ordem(i).Focus()
    End Sub

    ''' <summary>Codes, numbers, CEPs, phones and dates take digits (dates get their slashes from TextChanged).</summary>
    Private Sub Numero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles AcidentadoTextBox.KeyPress, AgenteCausadorTextBox.KeyPress, ParteCorpoTextBox.KeyPress,
            SituacaoTextBox.KeyPress, MunicipioTextBox.KeyPress, CEP1TextBox.KeyPress, CEP2TextBox.KeyPress, MunicipioCEPTextBox.KeyPress, CGCTextBox.KeyPress,
            CNPJTextBox.KeyPress, CatOrigemTextBox.KeyPress, NumeroTextBox.KeyPress, Telefone1TextBox.KeyPress, Telefone2TextBox.KeyPress,
            DataAcidenteTextBox.KeyPress, DataCatTextBox.KeyPress, DataEmissaoTextBox.KeyPress, DataObitoTextBox.KeyPress, UltimoDiaTextBox.KeyPress,
            HoraTextBox.KeyPress, HorasTrabalhadasTextBox.KeyPress
        ' SoNumeros returning 0 rejects the key; the second argument lists extra characters to
        ' allow, and none are allowed here.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    ''' <summary>The eSocial accident codes are written with dots (1.0.01).</summary>
    Private Sub TipoESocialTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TipoESocialTextBox.KeyPress
        ' Same rule as Numero_KeyPress, but the dot is allowed as well.
        If Utils.SoNumeros(Asc(e.KeyChar), ".") = 0 Then e.Handled = True
    End Sub

    Private Sub MunicipioUFTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MunicipioUFTextBox.KeyPress
        ' Character 8 is Backspace, let through so the state box can still be corrected.
        If Asc(e.KeyChar) <> 8 AndAlso Utils.SoLETRAS(Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub Data_TextChanged(sender As Object, e As EventArgs) Handles DataAcidenteTextBox.TextChanged, DataCatTextBox.TextChanged, DataEmissaoTextBox.TextChanged,
            DataObitoTextBox.TextChanged, UltimoDiaTextBox.TextChanged
        Utils.TextBoxData(sender)
    End Sub

    Private Sub Hora_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles HoraTextBox.Validating, HorasTrabalhadasTextBox.Validating
        ' When FormatTime rejects the text, the message is shown and e.Cancel keeps the focus in
        ' the box until the time is valid.
        If Utils.FormatTime(sender) = False Then
            MsgBox("Formato inválido! Use 4 Números. Exemplo (12:30)", MsgBoxStyle.Information)
            CType(sender, TextBox).Focus()
            e.Cancel = True
        End If
    End Sub

#End Region

#Region "Partes do corpo, agentes e testemunhas"

    Private Sub IncluirAgenteCausadorButton_Click(sender As Object, e As EventArgs) Handles IncluirAgenteCausadorButton.Click
        ' Both the placeholder and an empty box count as no agent chosen.
        If AgenteCausadorTextBox.Text = "[ENTER]" Or AgenteCausadorTextBox.Text = "" Then
            MsgBox("Selecione um Agente Causador!", MsgBoxStyle.Information)
            AgenteCausadorTextBox.Focus()
            Exit Sub
        End If

        ' The grid shows a sorted copy built below, and after Alterar it holds the stored rows, so
        ' the list is taken back from the grid before anything is changed.
        If AgenteCausadorGridControl.DataSource IsNot Nothing Then CATAgenteCausadorList = AgenteCausadorGridControl.DataSource

        If operacao = EnumHelper.OperacaoNet.Alteracao Then
            ' AlterarAgenteCausador is set when a stored agent is clicked in the grid; its ID is
            ' in IDAgenteCausador.
            If AlterarAgenteCausador Then
                ' The agent clicked in the grid is replaced by the edited one.
                Dim anterior = CATAgenteCausadorList.FirstOrDefault(Function(x) x.ID = IDAgenteCausador)
                If anterior IsNot Nothing Then CATAgenteCausadorList.Remove(anterior)
            Else
                ' This flag makes Salvar insert the agents that still have ID 0.
                IncluirNaAlteracaoAgenteCausador = True
            End If
        End If

        ' The new row copies IDAgenteCausador, so a replacement keeps the stored ID for its
        ' Update, and a new agent gets 0.
        CATAgenteCausador = AlimentaAgenteCausador()
        CATAgenteCausadorList.Add(CATAgenteCausador)
        If AlterarAgenteCausador Then CATAgenteCausadorUPDATEList.Add(CATAgenteCausador)
        ' The ID goes back to 0, so the next agent added is built as a new row.
        IDAgenteCausador = 0

        AgenteCausadorTextBox.Clear()
        ' Rows are sorted by ID for the grid, so IDs 5, 0 and 3 show as 0, 3, 5, with the unsaved
        ' rows first.
        AgenteCausadorGridControl.DataSource = CATAgenteCausadorList.OrderBy(Function(x) x.ID).ToList
        AgenteCausadorGridView.RefreshData()
        AgenteCausadorGridControl.Enabled = True

        ' Answering No moves the Enter flow on to the first witness.
        If MsgBox("Deseja Adicionar Novos Agentes Causadores?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            AgenteCausadorTextBox.Focus()
        Else
            TabPrincipal.SelectTab(TestemunhasPage)
            TabTestemunha.SelectTab(Testemunha1Page)
            Testemunha1TextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' While editing, a click on the delete column removes the body part (a stored one is marked
    ''' deleted); a click elsewhere brings the part back to its fields to be changed.
    ''' </summary>
    Private Sub PartesCorpoGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles PartesCorpoGridView.RowCellClick
        ' Clicks act only while the save button is enabled; header and filter rows have negative
        ' handles and are ignored.
        If Not salvarButton.Enabled Or e.RowHandle < 0 Then Exit Sub
        Dim parte As Business.CATPartesCorpo = PartesCorpoGridView.GetRow(e.RowHandle)
        If parte Is Nothing Then Exit Sub
        If e.Column Is colImagemDelete Then
            If MsgBox("Deseja excluir esse registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
            ' A stored row, with ID above 0, is deleted from the database at once rather than at
            ' save, so Cancelar cannot bring it back. An unsaved row only leaves the list.
            If parte.ID > 0 Then
                If Not New CATPartesCorpoBusiness().Delete(parte) Then
                    MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
            ' The list is taken from the grid, so Remove acts on the rows the grid shows, and
            ' RefreshData redraws them.
            CATPartesCorpoList = PartesCorpoGridControl.DataSource
            CATPartesCorpoList.Remove(parte)
            PartesCorpoGridView.RefreshData()
            Exit Sub
        End If
        ParteCorpoTextBox.Text = parte.CodParteAtingida
        ' The stored side is a number held as text; Val turns it back into the combo index.
        LateralidadeComboBox.SelectedIndex = Val(parte.Lateralidade)
        ' Only a stored row in edit mode becomes a replacement. Otherwise the click just refills
        ' the fields, and the next Incluir adds another row.
        If operacao = EnumHelper.OperacaoNet.Alteracao And parte.ID > 0 Then
            IDPartesCorpo = parte.ID
            AlterarParteCorpo = True
        End If
        ParteCorpoTextBox.Focus()
    End Sub

    Private Sub AgenteCausadorGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles AgenteCausadorGridView.RowCellClick
        ' Same rules as for the body parts: clicks count only while editing, and the delete column
        ' removes the row.
        If Not salvarButton.Enabled Or e.RowHandle < 0 Then Exit Sub
        Dim agente As Business.CATAgentesCausadores = AgenteCausadorGridView.GetRow(e.RowHandle)
        If agente Is Nothing Then Exit Sub
        If e.Column Is colImagemDelete2 Then
            If MsgBox("Deseja excluir esse registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
            If agente.ID > 0 Then
                If Not New CATAgentesCausadoresBusiness().Delete(agente) Then
                    MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
            CATAgenteCausadorList = AgenteCausadorGridControl.DataSource
            CATAgenteCausadorList.Remove(agente)
            AgenteCausadorGridView.RefreshData()
            Exit Sub
        End If
        ' Agents have no laterality, so only the code goes back to its box; Codigo_TextChanged
        ' fills the description and the type.
        AgenteCausadorTextBox.Text = agente.CodAgenteCausador
        If operacao = EnumHelper.OperacaoNet.Alteracao And agente.ID > 0 Then
            IDAgenteCausador = agente.ID
            AlterarAgenteCausador = True
        End If
        AgenteCausadorTextBox.Focus()
    End Sub

    Private Sub Importar1Button_Click(sender As Object, e As EventArgs) Handles Importar1Button.Click
        ' Both witnesses share ImportarTestemunha, each passing its own set of boxes.
        ImportarTestemunha(Testemunha1TextBox, Endereco1TextBox, Bairro1TextBox, CEP1TextBox, Cidade1TextBox, UF1TextBox, Telefone1TextBox)
    End Sub

    Private Sub Importar2Button_Click(sender As Object, e As EventArgs) Handles Importar2Button.Click
        ImportarTestemunha(Testemunha2TextBox, Endereco2TextBox, Bairro2TextBox, CEP2TextBox, Cidade2TextBox, UF2TextBox, Telefone2TextBox)
    End Sub

    ''' <summary>Fills a witness from an employee picked in the search.</summary>
    Private Sub ImportarTestemunha(nome As TextBox, endereco As TextBox, bairro As TextBox, cep As TextBox, cidade As TextBox, uf As TextBox, telefone As TextBox)
        Dim frm As New PesquisaFuncionarioForm
        frm.ShowDialog()
        frm.Dispose()
        ' A search closed without a choice leaves the witness as it was.
        If String.IsNullOrEmpty(frm.codigo) Then Exit Sub
        Dim testemunha = New CATBusiness().GetFuncionario(frm.codigo)
        ' An employee code with no data leaves the witness unchanged; otherwise all seven boxes
        ' are overwritten.
        If testemunha Is Nothing Then Exit Sub
        nome.Text = testemunha.Nome
        endereco.Text = testemunha.Endereco
        bairro.Text = testemunha.Bairro
        cep.Text = testemunha.CEP
        cidade.Text = testemunha.Cidade
        uf.Text = testemunha.UF
        telefone.Text = testemunha.Telefone
    End Sub

#End Region

#Region "Arquivos"

    Private Sub InstrucoesDePreenchimentoDoFormularioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InstrucoesDePreenchimentoDoFormularioToolStripMenuItem.Click
        AbrirArquivo("C:\SyveLio\Folha_Net\arquivos\CAT_Instrucoes_Preenchimento.pdf")
    End Sub

    Private Sub ManualDeInstrucoesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManualDeInstrucoesToolStripMenuItem.Click
        AbrirArquivo("C:\SyveLio\Folha_Net\arquivos\CAT_Manual_Instrucoes.pdf")
    End Sub

    ''' <summary>Opens a document with the program the system has for it.</summary>
    Private Sub AbrirArquivo(arquivo As String)
        ' Checking first replaces the exception Process.Start would throw for a missing file with
        ' a message showing the path.
        If Not IO.File.Exists(arquivo) Then
            MsgBox("Arquivo não encontrado: " & arquivo, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Process.Start(arquivo)
    End Sub

#End Region

End Class

' Validates, saves and deletes a CAT record together with its body-part and causing-agent rows,
' and builds the objects those calls need from the form's controls. Saving checks the required
' fields in tab order. It then either inserts a new record followed by its grid rows, or updates
' an existing one by applying the queued update lists and inserting the rows with ID 0 added
' during the edit. Form-level flags set while adding body parts and agents decide which of those
' edit steps run, and a successful save resets all of them. The body-part add handler keeps the
' grid's data source, the working list and the update list in step, and the Alimenta functions
' read the current control values each time they are called.
Partial Public Class CATForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every check runs before any write, and each failed check shows a message, selects the tab
    ''' holding the field, focuses it and exits, so only the first missing field is reported per
    ''' click.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles salvarButton.Click

        ' A lookup field still holding the literal text "[ENTER]" counts as not filled, and the
        ' eSocial type, situation and municipality fields use the same test.
        If AcidentadoTextBox.Text = "[ENTER]" Then
            MsgBox("Informe o Trabalhor Acidentado!", MsgBoxStyle.Information)
            AcidentadoTextBox.Focus()
            Exit Sub
        End If

        ' The original CAT number and date are required only for the reopening and death-notice
        ' types, so an initial CAT skips both checks.
        If ReaberturaRadioButton.Checked Or ComunicacaoObitoRadioButton.Checked Then
            If CatOrigemTextBox.Text = "" Then
                MsgBox("Informe a CAT de Origem!", MsgBoxStyle.Information)
                ' Tab indices count back from the end of the collection, so TabCount - 3 keeps
                ' pointing at the same tab only as long as no tab is added after it.
                TabPrincipal.SelectTab(TabPrincipal.TabCount - 3)
                CatOrigemTextBox.Focus()
                Exit Sub
            End If

            If DataCatTextBox.Text = "" Then
                MsgBox("Informe a Data da CAT!", MsgBoxStyle.Information)
                TabPrincipal.SelectTab(TabPrincipal.TabCount - 3)
                DataCatTextBox.Focus()
                Exit Sub
            End If
        End If

        If EmissaoComboBox.SelectedIndex = -1 Then
            MsgBox("Selecione um campo válido! (A CAT foi emitida por)", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 3)
            EmissaoComboBox.Focus()
            Exit Sub
        End If

        If DataAcidenteTextBox.Text = "" Then
            MsgBox("Informe a Data do Acidente!", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            ' The inner tab is also chosen relative to its end: the accident fields use TabCount -
            ' 4, the place fields TabCount - 3 and the two grids TabCount - 2.
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 4)
            DataAcidenteTextBox.Focus()
            Exit Sub
        End If

        If HoraTextBox.Text = "" Then
            MsgBox("Informe o Horário do Acidente!", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 4)
            HoraTextBox.Focus()
            Exit Sub
        End If

        If HorasTrabalhadasTextBox.Text = "" Then
            MsgBox("Informe a Quantidade de Horas Trabalhadas Antes do Acidente!", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 4)
            HorasTrabalhadasTextBox.Focus()
            Exit Sub
        End If

        If AfastamentoComboBox.SelectedIndex = -1 Then
            MsgBox("Selecione se Houve Afastamento!", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 4)
            AfastamentoComboBox.Focus()
            Exit Sub
        End If

        If RegistroPolicialComboBox.SelectedIndex = -1 Then
            MsgBox("Selecione se Houve Registro Policial!", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 4)
            RegistroPolicialComboBox.Focus()
            Exit Sub
        End If

        If MorteComboBox.SelectedIndex = -1 Then
            MsgBox("Selecione se Houve Morte!", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 4)
            MorteComboBox.Focus()
            Exit Sub
        ElseIf MorteComboBox.SelectedIndex = 1 Then
            If DataObitoTextBox.Text = "" Then
                MsgBox("Informe a Data do Óbito!", MsgBoxStyle.Information)
                TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
                TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 4)
                DataObitoTextBox.Focus()
                Exit Sub
            End If
        End If

        If TipoAcidenteComboBox.SelectedIndex = -1 Then
            MsgBox("Selecione o Tipo de Acidente!", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 4)
            TipoAcidenteComboBox.Focus()
            Exit Sub
        End If

        If TipoESocialTextBox.Text = "[ENTER]" Then
            MsgBox("Selecione um Tipo de Acidente! (eSocial)", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 4)
            TipoESocialTextBox.Focus()
            Exit Sub
        End If

        If SituacaoTextBox.Text = "[ENTER]" Then
            MsgBox("Selecione uma Situação Geradora do Acidente! (eSocial)", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 4)
            SituacaoTextBox.Focus()
            Exit Sub
        End If

        If TipoLocalComboBox.SelectedIndex = -1 Then
            MsgBox("Selecione um Tipo de Local!", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 3)
            TipoLocalComboBox.Focus()
            Exit Sub
        End If

        If EspecificacaoTextBox.Text = "" Then
            MsgBox("Informe a Especificação do Local!", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 3)
            EspecificacaoTextBox.Focus()
            Exit Sub
        End If

        If MunicipioTextBox.Text = "[ENTER]" Then
            MsgBox("Informe o Município Onde Ocorreu o Acidente!", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 3)
            MunicipioTextBox.Focus()
            Exit Sub
        End If

        ' DataRowCount counts the grid's rows, so at least one body part and one agent must be
        ' added through their include buttons before the record can be saved.
        If PartesCorpoGridView.DataRowCount = 0 Then
            MsgBox("Inclua ao Menos Uma Parte do Corpo Atingida!", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 2)
            ParteCorpoTextBox.Focus()
            Exit Sub
        End If

        If AgenteCausadorGridView.DataRowCount = 0 Then
            MsgBox("Inclua ao Menos Um Agente Causador!", MsgBoxStyle.Information)
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 2)
            AgenteCausadorTextBox.Focus()
            Exit Sub
        End If

        ' The record is built only now that the controls are validated, and it replaces the
        ' form-level CAT that the cleanup at Fim deletes.
        CAT = AlimentaObjeto()
        ' Marks that this click inserted the main record, so the cleanup at Fim deletes a record
        ' only then and never touches an existing record being edited.
        Dim catInserido As Boolean = False

        ' A new record is inserted before its body parts and agents. The first failed insert jumps
        ' to Fim, where the record and the rows inserted before it are removed.
        If operacao = EnumHelper.OperacaoNet.Novo Then

            result = (New Business.CATBusiness).Insert(CAT)

            If result = True Then
                catInserido = True
                ' The grid's data source is read back as the list to insert, so the rows added
                ' through the include button are saved with the new record.
                CATPartesCorpoList = PartesCorpoGridControl.DataSource

                If CATPartesCorpoList Is Nothing = False Then
                    For i = 0 To CATPartesCorpoList.Count - 1
                        result = (New Business.CATPartesCorpoBusiness).Insert(CATPartesCorpoList(i))
                        If result = False Then GoTo Fim
                    Next
                End If

                CATAgenteCausadorList = AgenteCausadorGridControl.DataSource

                If CATAgenteCausadorList Is Nothing = False Then
                    For i = 0 To CATAgenteCausadorList.Count - 1
                        result = (New Business.CATAgentesCausadoresBusiness).Insert(CATAgenteCausadorList(i))
                        If result = False Then GoTo Fim
                    Next
                End If

            Else
                GoTo Fim
            End If

        Else

            ' Any operation other than Novo is treated as an edit and updates the existing record
            ' in place.
            result = (New Business.CATBusiness).Update(CAT)

            If result = False Then
                GoTo Fim
            End If

        End If

        ' These updates run only when a body part was replaced through the include button in edit
        ' mode, since that is where each replacement was queued.
        If operacao = EnumHelper.OperacaoNet.Alteracao Then

            If AlterarParteCorpo = True Then
                If CATPartesCorpoUPDATEList IsNot Nothing Then
                    For i = 0 To CATPartesCorpoUPDATEList.Count - 1
                        result = (New Business.CATPartesCorpoBusiness).Update(CATPartesCorpoUPDATEList(i))
                        If result = False Then GoTo Fim
                    Next
                    ' The queue is emptied only after every update succeeded, so a failure leaves
                    ' it intact for the next attempt.
                    CATPartesCorpoUPDATEList.Clear()
                End If
            End If
        End If

        If operacao = EnumHelper.OperacaoNet.Alteracao Then

            If AlterarAgenteCausador = True Then
                If CATAgenteCausadorUPDATEList IsNot Nothing Then
                    For i = 0 To CATAgenteCausadorUPDATEList.Count - 1
                        result = (New Business.CATAgentesCausadoresBusiness).Update(CATAgenteCausadorUPDATEList(i))
                        If result = False Then GoTo Fim
                    Next
                    CATAgenteCausadorUPDATEList.Clear()
                End If
            End If
        End If

        ' Only the parts added while editing are inserted here, and IncluirParteCorpoButton_Click
        ' is what sets IncluirNaAlteracaoParteCorpo for them.
        If operacao = EnumHelper.OperacaoNet.Alteracao Then

            If IncluirNaAlteracaoParteCorpo = True Then
                If CATPartesCorpoList Is Nothing = False Then
                    ' The list may be the grid's, sorted by ID, so the parts added in this edit
                    ' are the ones not stored yet (ID 0), wherever they stand.
                    For Each novaParte In CATPartesCorpoList.Where(Function(x) x.ID = 0).ToList
                        result = (New Business.CATPartesCorpoBusiness).Insert(novaParte)
                        If result = False Then GoTo Fim
                    Next
                End If
            End If
        End If

        If operacao = EnumHelper.OperacaoNet.Alteracao Then

            If IncluirNaAlteracaoAgenteCausador = True Then
                If CATAgenteCausadorList IsNot Nothing Then
                    For Each novoAgente In CATAgenteCausadorList.Where(Function(x) x.ID = 0).ToList
                        result = (New Business.CATAgentesCausadoresBusiness).Insert(novoAgente)
                        ' Leaving the loop on the first failure still falls through to Fim with
                        ' result False, the same outcome as the jumps above.
                        If result = False Then Exit For
                    Next
                End If
            End If
        End If

Fim:
        ' result holds the outcome of the last call made, so it is False only when that step
        ' failed, and on an edit the updates that succeeded earlier stay written.
        If result = False Then
            If catInserido Then
                ' A new record left partly saved is removed so the next save inserts it whole.
                Dim desfazer As Object = (New Business.CATPartesCorpoBusiness).DeleteCompleto(AlimentaParteCorpo())
                desfazer = (New Business.CATAgentesCausadoresBusiness).DeleteCompleto(AlimentaAgenteCausador())
                desfazer = (New Business.CATBusiness).Delete(CAT)
            End If
            MsgBox("Erro ao Salvar!", MsgBoxStyle.Critical)
        Else

            ' Clearing the flags stops the next save from replaying updates or inserts that have
            ' already run.
            AlterarAgenteCausador = False
            AlterarParteCorpo = False
            IncluirNaAlteracaoAgenteCausador = False
            IncluirNaAlteracaoParteCorpo = False

            Trava(EnumHelper.Botoes.Inicio)

            ' After saving, the form shows the record returned by GetLast rather than reloading
            ' the one it just saved.
            CAT = New Business.CATBusiness().GetLast()
            Carregar(CAT)
        End If

    End Sub

    ''' <summary>
    ''' Returns an untyped object built from the current control values with no validation of its
    ''' own, which is why the delete handler can also call it on whatever the form shows.
    ''' </summary>
    Private Function AlimentaObjeto()

        Dim CAT As New Business.CAT

        CAT.Acidentado = AcidentadoTextBox.Text
        CAT.Codigo = CodigoTextBox.Text
        CAT.Responsavel = ResponsavelTextBox.Text


        ' An empty date box becomes Nothing instead of being assigned as text, and the last day
        ' and death date are handled the same way.
        If DataEmissaoTextBox.Text = "" Then
            CAT.DataEmissao = Nothing
        Else
            CAT.DataEmissao = DataEmissaoTextBox.Text
        End If

        ' TipoCAT is 0, 1 or 2 depending on the radio button, and an initial CAT keeps the origin
        ' number but never an origin date. If no button is checked, these fields stay unassigned.
        If InicialRadioButton.Checked = True Then
            CAT.TipoCAT = 0
            CAT.NFCatOrig = CatOrigemTextBox.Text
            CAT.DtCatOrig = Nothing
        ElseIf ReaberturaRadioButton.Checked = True Then
            CAT.TipoCAT = 1
            CAT.NFCatOrig = CatOrigemTextBox.Text
            CAT.DtCatOrig = DataCatTextBox.Text
        ElseIf ComunicacaoObitoRadioButton.Checked = True Then
            CAT.TipoCAT = 2
            CAT.NFCatOrig = CatOrigemTextBox.Text
            CAT.DtCatOrig = DataCatTextBox.Text
        End If

        ' The combo index is shifted to start at 1, so the first item gives IniciatCat 1, while
        ' the yes/no style combos below store their raw index.
        CAT.IniciatCat = EmissaoComboBox.SelectedIndex + 1

        ' Emitente follows the radio button order from 0 to 4 and stays at its default when no
        ' button is checked.
        If EmpregadorRadioButton.Checked = True Then
            CAT.Emitente = 0
        ElseIf SindicatoRadioButton.Checked = True Then
            CAT.Emitente = 1
        ElseIf MedicoRadioButton.Checked = True Then
            CAT.Emitente = 2
        ElseIf SeguradoDependenteRadioButton.Checked = True Then
            CAT.Emitente = 3
        ElseIf AutoridadeRadioButton.Checked = True Then
            CAT.Emitente = 4
        End If

        CAT.NriNsc = CGCTextBox.Text
        CAT.Empregador = EmpregadorTextBox.Text


        CAT.DataAcidente = DataAcidenteTextBox.Text
        CAT.HoraAcidente = HoraTextBox.Text
        CAT.Apos = HorasTrabalhadasTextBox.Text
        CAT.Afastamento = AfastamentoComboBox.SelectedIndex

        If UltimoDiaTextBox.Text = "" Then
            CAT.UltimoDia = Nothing
        Else
            CAT.UltimoDia = UltimoDiaTextBox.Text
        End If

        CAT.Registro = RegistroPolicialComboBox.SelectedIndex
        CAT.Morte = MorteComboBox.SelectedIndex


        If DataObitoTextBox.Text = "" Then
            CAT.DtObito = Nothing
        Else
            CAT.DtObito = DataObitoTextBox.Text
        End If

        CAT.TipoAcidente = TipoAcidenteComboBox.SelectedIndex
        CAT.TipoAcidenteeSocial = TipoESocialTextBox.Text
        CAT.CodSitGeradora = SituacaoTextBox.Text

        ' The loop maps the selected index to the stored code: indices 0 to 5 give index + 1 (for
        ' example 2 gives 3), and index 6 gives 9 because the ElseIf catches it on the first pass.
        ' Any other index, including -1, leaves TpLocaleSocial unassigned.
        For i = 0 To 5
            If TipoLocalComboBox.SelectedIndex = i Then
                CAT.TpLocaleSocial = TipoLocalComboBox.SelectedIndex + 1
                Exit For
            ElseIf TipoLocalComboBox.SelectedIndex = 6 Then
                CAT.TpLocaleSocial = TipoLocalComboBox.SelectedIndex + 3
                Exit For
            End If
        Next

        CAT.EspecificacaoLocalAcidente = EspecificacaoTextBox.Text
        CAT.CNPJ = CNPJTextBox.Text
        CAT.DescLogradouro = LogradouroTextBox.Text
        CAT.NFLograd = NumeroTextBox.Text
        CAT.CodMunic = MunicipioTextBox.Text
        CAT.Municipio = MunicipioDescricaoTextBox.Text
        CAT.UF = MunicipioUFTextBox.Text
        CAT.CodPostal = MunicipioCEPTextBox.Text

        CAT.Testemunha1 = Testemunha1TextBox.Text
        CAT.Endereco1 = Endereco1TextBox.Text
        CAT.Bairro1 = Bairro1TextBox.Text
        CAT.CEP1 = CEP1TextBox.Text
        CAT.Municipio1 = Cidade1TextBox.Text
        CAT.UF1 = UF1TextBox.Text
        CAT.Telefone1 = Telefone1TextBox.Text

        CAT.Testemunha2 = Testemunha2TextBox.Text
        CAT.Endereco2 = Endereco2TextBox.Text
        CAT.Bairro2 = Bairro2TextBox.Text
        CAT.CEP2 = CEP2TextBox.Text
        CAT.Municipio2 = Cidade2TextBox.Text
        CAT.UF2 = UF2TextBox.Text
        CAT.Telefone2 = Telefone2TextBox.Text

        Return CAT

    End Function

    ''' <summary>
    ''' A delete needs a loaded record code, and the objects passed on are rebuilt from the
    ''' controls, so the delete acts on the code shown in CodigoTextBox.
    ''' </summary>
    Private Sub excluirButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles excluirButton.Click

        If CodigoTextBox.Text = "" Then
            MsgBox("Não foi encontrado registro para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim CAT As Object = AlimentaObjeto()
        Dim CATPartesCorpo As Object = AlimentaParteCorpo()
        Dim CATAgenteCausador As Object = AlimentaAgenteCausador()

        ' Each delete runs only if the previous one succeeded, so any failure decides the message.
        Dim result As Object = (New Business.CATBusiness).Delete(CAT)
        If result = True Then result = (New Business.CATPartesCorpoBusiness).DeleteCompleto(CATPartesCorpo)
        If result = True Then result = (New Business.CATAgentesCausadoresBusiness).DeleteCompleto(CATAgenteCausador)

        If result = False Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            CAT = New Business.CATBusiness().GetLast()

            ' When no record is left, every panel is cleared before Carregar is called with
            ' Nothing.
            If CAT Is Nothing Then
                Utils.Limpar(principalPanel, Nothing)
                Utils.Limpar(InicialPanel, Nothing)
                Utils.Limpar(LocalAcidentePanel, Nothing)
                Utils.Limpar(DadosAcidentePanel, Nothing)
                Utils.Limpar(PartesCorpoPanel, Nothing)
                Utils.Limpar(Testemunha1Panel, Nothing)
                Utils.Limpar(Testemunha2Panel, Nothing)
            End If

            Carregar(CAT)
        End If
    End Sub

    'Parte do corpo atingida'

    Private Sub IncluirParteCorpoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IncluirParteCorpoButton.Click

        ' Both the part code and the laterality must be chosen before a row is built, otherwise
        ' nothing is added to the list.
        If ParteCorpoTextBox.Text = "[ENTER]" Then
            MsgBox("Selecione uma Parte do Corpo Atingida!", MsgBoxStyle.Information)
            ParteCorpoTextBox.Focus()
            Exit Sub
        End If

        If LateralidadeComboBox.SelectedIndex = -1 Then
            MsgBox("Selecione um valor para Lateralidade!", MsgBoxStyle.Information)
            LateralidadeComboBox.Focus()
            Exit Sub
        End If

        ' In edit mode with AlterarParteCorpo set, the focused grid row is replaced: its
        ' description is split on " - " and the first piece is taken as the code, so "X - Y" gives
        ' "X".
        If operacao = EnumHelper.OperacaoNet.Alteracao Then
            If AlterarParteCorpo = True Then
                Dim values() As String
                values = Split(PartesCorpoGridView.GetFocusedRowCellValue("Descricao"), " - ")
                CATPartesCorpoList = PartesCorpoGridControl.DataSource
                ' First throws if no row has that code, so the focused row must still be in the
                ' grid's list.
                CATPartesCorpo = (From item In CATPartesCorpoList Where item.CodParteAtingida = values(0)).First

                CATPartesCorpoList.Remove(CATPartesCorpo)
                PartesCorpoGridView.RefreshData()
            Else
                ' Otherwise the addition is only flagged, and the save then inserts the rows whose
                ' ID is still 0.
                IncluirNaAlteracaoParteCorpo = True
            End If
        End If

        ' When the grid has no data source yet, the existing CATPartesCorpoList is used, so it
        ' must already hold a list at this point.
        If PartesCorpoGridControl.DataSource Is Nothing = False Then
            CATPartesCorpoList = PartesCorpoGridControl.DataSource
        End If

        CATPartesCorpo = AlimentaParteCorpo()
        CATPartesCorpoList.Add(CATPartesCorpo)

        ' A replacement is also queued for update, so the save writes it over the stored row
        ' instead of inserting it.
        If AlterarParteCorpo = True Then
            CATPartesCorpoUPDATEList.Add(CATPartesCorpo)
        End If


        LimparPartesCorpo()
        ' OrderBy with ToList binds a new sorted list, so the grid's source and CATPartesCorpoList
        ' are separate lists until the next click reads the source back.
        PartesCorpoGridControl.DataSource = CATPartesCorpoList.OrderBy(Function(x) x.ID).ToList
        PartesCorpoGridView.RefreshData()

        PartesCorpoGridControl.Enabled = True

        If MsgBox("Deseja Adicionar Novas Partes do Corpo Atingidas?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ParteCorpoTextBox.Focus()
        Else
            ' Declining pauses for one second on the UI thread, then moves to the last inner tab
            ' so entry continues with the causing agents.
            System.Threading.Thread.Sleep(1000)
            TabDadosAcidente.SelectTab(TabDadosAcidente.TabCount - 1)
            AgenteCausadorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears the part code and the laterality selection so the next part starts empty.
    ''' </summary>
    Sub LimparPartesCorpo()
        ParteCorpoTextBox.Clear()
        LateralidadeComboBox.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Builds one body-part row from the entry controls and form fields. Descricao is built as code
    ''' &amp; " - " &amp; description, which is the text the include handler splits to recover the
    ''' code.
    ''' </summary>
    Public Function AlimentaParteCorpo()

        Dim CATPartesCorpo As New Business.CATPartesCorpo

        CATPartesCorpo.ImagemDelete = My.Resources.excluirButton

        ' The ID comes from IDPartesCorpo, and rows whose ID is 0 are the ones the edit-mode save
        ' inserts.
        CATPartesCorpo.ID = IDPartesCorpo
        CATPartesCorpo.CodigoCAT = CodigoTextBox.Text
        CATPartesCorpo.Descricao = ParteCorpoTextBox.Text & " - " & ParteCorpoDescricaoTextBox.Text
        CATPartesCorpo.CodParteAtingida = ParteCorpoTextBox.Text
        ' Both the index and the shown text of the laterality combo are stored on the row.
        CATPartesCorpo.Lateralidade = LateralidadeComboBox.SelectedIndex
        CATPartesCorpo.LateralidadeDescricao = LateralidadeComboBox.Text

        Return CATPartesCorpo

    End Function

    ''' <summary>
    ''' Builds a causing-agent row for the grid, and also serves the save cleanup and the delete
    ''' handler as a delete object carrying the current CAT code.
    ''' </summary>
    Public Function AlimentaAgenteCausador()

        Dim CATAgenteCausador As New Business.CATAgentesCausadores

        CATAgenteCausador.ImagemDelete = My.Resources.excluirButton

        ' As with the body parts, the row carries the CAT code and the agent's code, with the
        ' description built as code & " - " & description for the grid.
        CATAgenteCausador.ID = IDAgenteCausador
        CATAgenteCausador.CodigoCAT = CodigoTextBox.Text
        CATAgenteCausador.CodAgenteCausador = AgenteCausadorTextBox.Text
        CATAgenteCausador.Tipo = TipoAgenteCausadorTextBox.Text
        CATAgenteCausador.Descricao = AgenteCausadorTextBox.Text & " - " & AgenteCausadorDescricaoTextBox.Text

        Return CATAgenteCausador

    End Function

    ''' <summary>
    ''' Passes this form's ToolStrip and main frame to Utils.Trava with the requested button state,
    ''' and a successful save calls it with Inicio.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        'Trava os botões localizado na ToolStrip e o painel (frame) principal.
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)
    End Sub

End Class

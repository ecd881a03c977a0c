Imports Business

''' <summary>
''' The positions/functions register: its toolbar, the vacancy-history toolbar, the department and
''' blocked-item lists, the two report flyouts, the code lookups and the Enter chain of the tabs.
''' </summary>
Partial Public Class CadastroCargosFuncoesForm

#Region "Barra principal"

    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        ' Mode Novo is what salvarButton_Click and cancelarButton_Click test to choose insert or
        ' return to the last record, so it is set before anything else.
        operacao = EnumHelper.OperacaoNet.Novo
        ' Trava is called before the fields are cleared, so the editing controls are in place
        ' before they are reset and given defaults.
        Trava(EnumHelper.Botoes.Editar)
        Utils.Limpar(principalPanel, Nothing)
        ' Limpar leaves radio buttons alone: the regime and the kind of the position shown are cleared here.
        cltRadioButton.Checked = False : estatutarioRadioButton.Checked = False
        funcaoRadioButton.Checked = False : cargoRadioButton.Checked = False : beneficioPrevidenciarioRadioButton.Checked = False
        ' The department, blocked-item and history grids are unbound so that nothing from the
        ' previous position shows against the new, unsaved code.
        secretariaGridControl.DataSource = Nothing
        itemGridControl.DataSource = Nothing
        historicoGridControl.DataSource = Nothing
        ' The suggested code is the last code plus one; with no positions at all it is 1. For
        ' example, if the last position is 57, the box shows 58. Integer addition happens before
        ' the value is put in the text box.
        Dim ultimo = New CargosFuncoesBusiness().Getlast()
        codigoTextBox.Text = If(ultimo Is Nothing, 0, ultimo.CODFUN) + 1
        cadastroAtivoCheckBox.Checked = True
        Situacao = 1
        ' Vacation periodicity defaults to 12 on a new record; salvarButton_Click refuses an empty
        ' periodicity.
        periodicidadeTextBox.Text = "12"
        ' The first tab is shown so that the description box receiving focus is visible.
        TabPrincipal.SelectTab(0)
        descricaoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click
        ' An empty code means no record is loaded, for instance after deleting the last one, so
        ' there is nothing to edit.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Mode Alteracao makes salvarButton_Click call Update, not Insert. The code box keeps its
        ' value, and that value is the key of the update.
        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
        descricaoTextBox.Focus()
    End Sub

    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        ' A cancelled new position goes back to the last one; a cancelled edit reloads the one on screen.
        If operacao = EnumHelper.OperacaoNet.Novo Then
            ' When the table is empty, Getlast returns Nothing and the panel is cleared; Carregar
            ' then receives that Nothing.
            cargos = New CargosFuncoesBusiness().Getlast()
            If cargos Is Nothing Then Utils.Limpar(principalPanel, Nothing)
        Else
            ' Reloading from the database drops every unsaved edit on screen. Val turns a
            ' non-numeric code into 0.
            cargos = New CargosFuncoesBusiness().GetCargosFuncoes(CInt(Val(codigoTextBox.Text)))
        End If
        ' The mode is reset before Carregar, so handlers fired while the record is loaded see no
        ' operation in progress.
        operacao = EnumHelper.OperacaoNet.Nenhum
        Carregar(cargos)
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        ' The fields the screen marks with "*".
        Dim falta As String = ""
        ' Val gives 0 for an empty or non-numeric code, so both are reported as missing. The
        ' checks run in screen order, and only the first missing field is named.
        If Val(codigoTextBox.Text) = 0 Then
            falta = "Código"
        ElseIf Trim(descricaoTextBox.Text) = "" Then
            falta = "Descrição"
        ElseIf formaProvimentoComboBox.SelectedIndex = -1 Then
            falta = "Forma de Provimento"
        ElseIf faixaIniTextBox.Text = "" Then
            falta = "Faixa Salarial"
        ElseIf periodicidadeTextBox.Text = "" Then
            falta = "Periodicidade Férias"
        ElseIf cboTextBox.Text = "" Then
            falta = "CBO 2002"
        ElseIf Not cltRadioButton.Checked And Not estatutarioRadioButton.Checked Then
            falta = "Regime Jurídico"
        End If
        If falta <> "" Then
            MsgBox("Campo " & falta & " Obrigatório!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' An empty date is allowed; only text that cannot be read as a date is rejected.
        If dataVigenciaTextBox.Text <> "" And Not IsDate(dataVigenciaTextBox.Text) Then
            MsgBox("Data de vigência inválida!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim negocio As New CargosFuncoesBusiness
        Dim codigo As Integer = CInt(Val(codigoTextBox.Text))
        Dim ok As Boolean
        If operacao = EnumHelper.OperacaoNet.Novo Then
            ' A result above zero from GeraCodigo means the code is taken, as the message shows.
            ' codigoTextBox_LostFocus runs the same test earlier, but it is repeated here because
            ' the box may never have lost focus.
            If negocio.GeraCodigo(codigo) > 0 Then
                MsgBox("Código já cadastrado!", MsgBoxStyle.Exclamation)
                codigoTextBox.Focus()
                Exit Sub
            End If
            ok = negocio.Insert(AlimentaObjeto())
        Else
            ' With AndAlso, the description is copied to the employee table only when the position
            ' update succeeds, and a failure in either step shows the error.
            ok = negocio.Update(AlimentaObjeto()) AndAlso negocio.UpdateAFPAI07Desc(codigo, descricaoTextBox.Text)
        End If
        If Not ok Then
            MsgBox("Erro ao salvar registro!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The two options carry the salary band and the CBO over to the employees of the function.
        If atualizaFaixaCheckBox.Checked Then
            ' The band's value is written with two decimals, or as "0" when the band is not found.
            ' For example, a band worth 1500 is written as "1,500.00" in the current number
            ' format.
            Dim faixa = New FaixaSalarialBusiness().GetFaixaSalarialValor(faixaIniTextBox.Text)
            Dim valor As String = If(faixa Is Nothing, "0", FormatNumber(faixa.Valor, 2))
            ' If() turns a Nothing result into an empty list, so the loop simply does nothing.
            ' Each employee found is updated in two tables with the same band and value.
            For Each f In If(negocio.VerificaFaixaSalarial(codigo, faixaIniTextBox.Text), New List(Of Funcionario))
                negocio.UpdateAFPAI07FaixaSalarial(f.Codigo, codigo, faixaIniTextBox.Text, valor)
                negocio.UpdateLOTACAOAGPFaixaSalarial(f.Codigo, codigo, faixaIniTextBox.Text, valor)
            Next
        End If
        If atualizaCBOCheckBox.Checked Then
            For Each f In If(negocio.VerificaFuncionario(codigo, faixaIniTextBox.Text), New List(Of Funcionario))
                ' The CBO is written only for employees whose AFPAI09 row exists (count above
                ' zero); employees without one are skipped.
                If negocio.VerificaAFPAI09(f.Codigo, Val(f.Digito)) > 0 Then negocio.UpdateAFPAI09CBO(cboTextBox.Text, f.Codigo, f.Digito)
            Next
        End If

        MsgBox("Registro salvo com sucesso!", MsgBoxStyle.Information)
        operacao = EnumHelper.OperacaoNet.Nenhum
        ' The record is read back from the database, so the screen shows what was stored and not
        ' what was typed.
        cargos = negocio.GetCargosFuncoes(codigo)
        Carregar(cargos)
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>
    ''' A function held by active employees cannot go; one held only by former employees is made
    ''' inactive instead of deleted.
    ''' </summary>
    Private Sub excluirButton_Click(sender As Object, e As EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim negocio As New CargosFuncoesBusiness
        Dim codigo As Integer = CInt(Val(codigoTextBox.Text))
        ' Active employees block the operation outright, before the user is asked anything.
        If negocio.VerificaFuncAtivCadFunc(codigo) > 0 Then
            MsgBox("Existem funcionários ativos cadastrados nesta função, exclusão não permitida!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Any remaining link means the function only has former employees. Answering No leaves the
        ' record unchanged, and in both cases the method returns without deleting.
        If negocio.VerificaFuncionarioFuncao(codigo) > 0 Then
            If MsgBox("Existem funcionários cadastrados nesta função. Deseja inativá-la?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                negocio.UpdateFuncaoAtiva(codigo)
                Carregar(negocio.GetCargosFuncoes(codigo))
            End If
            Exit Sub
        End If
        ' The code and description in the prompt are read from the screen, so they name the record
        ' about to be removed.
        If MsgBox("Tem certeza que deseja excluir o Cargo/Função:" & vbCrLf & " " & codigoTextBox.Text & " - " & descricaoTextBox.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        If Not negocio.Delete(codigo) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' After a delete the first position is shown; if none remain, the panel is cleared.
        cargos = negocio.GetFirst()
        If cargos Is Nothing Then Utils.Limpar(principalPanel, Nothing)
        Carregar(cargos)
    End Sub

    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click
        ' ShowDialog blocks until the search closes. An empty codigo means nothing was picked, and
        ' the current record stays.
        Dim frm As New PesquisaFuncaoForm
        frm.ShowDialog()
        If Not String.IsNullOrEmpty(frm.codigo) Then Navegar(New CargosFuncoesBusiness().GetCargosFuncoes(CInt(Val(frm.codigo))))
        frm.Dispose()
    End Sub

    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        Navegar(New CargosFuncoesBusiness().GetFirst())
    End Sub

    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        ' Previous and next are found relative to the code on screen. Navegar ignores a Nothing
        ' result, so at the first or last record the button does nothing.
        If codigoTextBox.Text <> "" Then Navegar(New CargosFuncoesBusiness().GetPrevious(CInt(Val(codigoTextBox.Text))))
    End Sub

    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text <> "" Then Navegar(New CargosFuncoesBusiness().GetNext(CInt(Val(codigoTextBox.Text))))
    End Sub

    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        Navegar(New CargosFuncoesBusiness().Getlast())
    End Sub

    ''' <summary>Shows the position found; at either end (Nothing) the current one stays.</summary>
    Private Sub Navegar(dados As CargosFuncoes)
        If dados Is Nothing Then Exit Sub
        ' cargos holds the record on screen; cancelarButton_Click and salvarButton_Click replace
        ' it the same way.
        cargos = dados
        Carregar(cargos)
    End Sub

    Private Sub PreencherCodigoTCE_Click(sender As Object, e As EventArgs) Handles PreencherCódigoTCEFormatadoComCódigoDoCargo4DígitosToolStripMenuItem.Click
        ' UpdateCodigoTCE works on the whole table. Only the record on screen is reloaded
        ' afterwards, so it shows any code that was just filled in.
        If New CargosFuncoesBusiness().UpdateCodigoTCE() Then
            MsgBox("Código TCE preenchido nos cargos sem código!", MsgBoxStyle.Information)
            If codigoTextBox.Text <> "" Then Navegar(New CargosFuncoesBusiness().GetCargosFuncoes(CInt(Val(codigoTextBox.Text))))
        Else
            MsgBox("Erro ao preencher o Código TCE!", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>The record on screen as the Business class writes it (the inverse of Carregar).</summary>
    Private Function AlimentaObjeto() As CargosFuncoes
        Dim c As New CargosFuncoes
        ' simNao maps the first item to "S", the second to "N", and no selection or any later item
        ' to "". indice stores the 1-based position or Nothing, so the third item (index 2) is
        ' stored as 3.
        Dim simNao = Function(cb As System.Windows.Forms.ComboBox) If(cb.SelectedIndex = 0, "S", If(cb.SelectedIndex = 1, "N", ""))
        Dim indice = Function(cb As System.Windows.Forms.ComboBox) If(cb.SelectedIndex = -1, CType(Nothing, Integer?), cb.SelectedIndex + 1)
        ' An empty or non-numeric box becomes Nothing instead of 0, so blank optional fields are
        ' stored as null.
        Dim inteiro = Function(t As TextBox) If(IsNumeric(t.Text), CType(CInt(t.Text), Integer?), Nothing)
        Dim valor = Function(t As TextBox) If(IsNumeric(t.Text), CType(CDec(t.Text), Decimal?), Nothing)
        c.CODFUN = CInt(Val(codigoTextBox.Text))
        c.DESCRICAO = descricaoTextBox.Text
        c.FuncaoAtiva = cadastroAtivoCheckBox.Checked
        ' The provision form is stored as text holding its 1-based position; an empty string means
        ' no selection.
        c.PROVIMENTO = If(formaProvimentoComboBox.SelectedIndex = -1, "", CStr(formaProvimentoComboBox.SelectedIndex + 1))
        c.FXINI = faixaIniTextBox.Text
        c.FMSS = valor(descontoRPPSTextBox)
        ' Val gives 0 for an empty box, although salvarButton_Click already requires a value.
        c.Periodicidade = CInt(Val(periodicidadeTextBox.Text))
        c.CBO = cboTextBox.Text
        c.PisoSalarial = valor(pisoSalarialTextBox)
        c.Anuenio = simNao(anuenioComboBox)
        c.Quinquenio = simNao(quinquenioComboBox)
        c.CALC14 = simNao(decimoQuartoSalComboBox)
        c.DecimoTerceiro = simNao(decimoTerceiroSalComboBox)
        c.EvolucaoFuncional = simNao(evolucaoFuncionalComboBox)
        c.ProgressaoFaixaSalarial = progressaoFaixaSalCheckBox.Checked
        c.SextaParte = simNao(sextaParteComboBox)
        c.SPAnos = inteiro(anosTextBox)
        c.SPPorcentagem = inteiro(porcentagemTextBox)
        c.Patronal = valor(PatronalTextBox)
        c.ADICIONAL = simNao(atsComboBox)
        c.Ats_s = simNao(atsSobrepoeComboBox)
        c.CodFunFirma1 = inteiro(codigoCargoTextBox)
        c.IDCarreira = inteiro(codigoCarreiraPublicaTextBox)
        ' The numbered progression boxes map onto the numbered properties of the same slot.
        For i = 1 To 40
            ' Controls.Find searches nested containers, and its first result is indexed directly.
            ' The boxes ano1..ano40 and faixa1..faixa40 must each exist, and CallByName must find
            ' properties ANO1..ANO40 and Faixa1..Faixa40 on CargosFuncoes, or an exception is
            ' thrown.
            CallByName(c, "ANO" & i, CallType.Let, inteiro(Controls.Find("ano" & i & "ProgFaixaTextBox", True)(0)))
            CallByName(c, "Faixa" & i, CallType.Let, Controls.Find("faixa" & i & "ProgFaixaTextBox", True)(0).Text)
        Next
        For i = 1 To 35
            ' The horizontal progression has 35 slots, stored in PHAno1..PHAno35 and
            ' PHFX1..PHFX35.
            CallByName(c, "PHAno" & i, CallType.Let, inteiro(Controls.Find("ano" & i & "ProgHorTextBox", True)(0)))
            CallByName(c, "PHFX" & i, CallType.Let, Controls.Find("faixa" & i & "ProgHorTextBox", True)(0).Text)
        Next
        c.PORC = inteiro(porcentagemProgFaixaTextBox)
        c.GeraAudesp = If(geraAudespCheckBox.Checked, 1, 0)
        c.CodigoTCE = codigoTCETextBox.Text
        c.CargoPolitico = If(cargoPoliticoComboBox.SelectedIndex = -1, "", CStr(cargoPoliticoComboBox.SelectedIndex + 1))
        c.HORAS_MEN = inteiro(jornadaMensalTextBox)
        c.HORAS_SEM = inteiro(jornadaSemanalTextBox)
        c.Vagas = inteiro(vagasTextBox)
        ' Regime is 1 for CLT, 2 for statutory, and Nothing when neither is checked.
        c.Regime = If(cltRadioButton.Checked, 1, If(estatutarioRadioButton.Checked, 2, CType(Nothing, Integer?)))
        c.TipoCargo = indice(tipoCargoComboBox)
        c.Escolaridade = indice(escolaridadeComboBox)
        c.ExercicioAtividade = indice(exercicioAtividadeComboBox)
        ' Kind of record is 1 for function, 2 for position, 3 for pension benefit, and Nothing
        ' when none is checked.
        c.TipoCadastro = If(funcaoRadioButton.Checked, 1, If(cargoRadioButton.Checked, 2, If(beneficioPrevidenciarioRadioButton.Checked, 3, CType(Nothing, Integer?))))
        ' A date that cannot be parsed, or an empty box, is stored as Nothing.
        c.DtVigencia = If(IsDate(dataVigenciaTextBox.Text), CType(CDate(dataVigenciaTextBox.Text), DateTime?), Nothing)
        c.Responsavel = If(responsavelEntidadeCheckBox.Checked, 1, 0)
        c.Confianca = If(funcaoConfiancaCheckBox.Checked, 1, 0)
        c.observacao = observacaoTextBox.Text
        c.AcumCargo = indice(acumuloCargoComboBox)
        c.DedicExcl = simNao(dedicacaoExclusivaComboBox)
        c.ContagemEsp = indice(contagemEspecialComboBox)
        Return c
    End Function

#End Region

#Region "Relatórios"

    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        ' Each report has its own flyout. Moving focus into its toolstrip lets the keyboard reach
        ' the options.
        FlyoutPanel1.ShowPopup()
        imprimirToolStrip.Focus()
    End Sub

    Private Sub imprimirCarreirasButton_Click(sender As Object, e As EventArgs) Handles imprimirCarreirasButton.Click
        FlyoutPanel2.ShowPopup()
        imprimirCarreirasToolStrip.Focus()
    End Sub

    Private Sub cancelarRelatorioButton_Click(sender As Object, e As EventArgs) Handles cancelarRelatorioButton.Click, cancelarCarreiraRelButton.Click
        ' Both cancel buttons share this handler, so both flyouts are hidden whichever one is
        ' open, and focus goes back to the main toolbar.
        FlyoutPanel1.HidePopup()
        FlyoutPanel2.HidePopup()
        botoesToolStrip.Focus()
    End Sub

    ''' <summary>The positions list; the vacancy layouts add the value of the band and the filled posts.</summary>
    Private Sub imprimirRelatorioButton_Click(sender As Object, e As EventArgs) Handles imprimirRelatorioButton.Click
        ' Each option becomes a filter on the A6 alias, passed to the Business class; an option
        ' left unset adds nothing.
        Dim audesp As String = If(audespCheckBox.Checked, " AND A6.GeraAudesp = 1", "")
        Dim ativas As String = If(funcoesAtivasCheckBox.Checked, " AND A6.FuncaoAtiva = 1", "")
        Dim provimento As String = If(provimentoComboBox.SelectedIndex = -1, "", " AND A6.PROVIMENTO = " & (provimentoComboBox.SelectedIndex + 1))
        ' The sort clause is appended to the provision fragment, so that argument is never empty
        ' even when no provision is chosen.
        provimento &= If(alfabeticaRadioButton.Checked, " ORDER BY A6.DESCRICAO", " ORDER BY A6.CODFUN")
        Dim negocio As New CargosFuncoesBusiness
        Dim dados As Object
        Dim layout As String
        If vagasRadioButton.Checked Or vagasprovidasRadioButton.Checked Then
            ' The two vacancy layouts use the vacancy list; every other option uses the plain
            ' list.
            Dim lista = negocio.ListRelatorioVagas(audesp, ativas, provimento)
            If lista IsNot Nothing Then
                For Each v In lista
                    v.Providas = negocio.BuscaVagasProvidas(v.CODFUN)
                    ' A position with no vacancies counts as 0. For example, 10 vacancies with 7
                    ' filled gives 3 unfilled; no vacancies with 2 filled gives -2.
                    v.NaoProvidas = If(v.Vagas, 0) - v.Providas
                Next
            End If
            dados = lista
            layout = If(vagasRadioButton.Checked, "relatorio_CargosVagasReferencia.mrt", "relatorio_CargosVagasProvidas.mrt")
        Else
            dados = negocio.ListRelatorio(audesp, ativas, provimento)
            layout = If(referenciaSalarialRadioButton.Checked, "relatorio_CargosReferencia.mrt", "relatorio_CargosFuncoes.mrt")
        End If
        ' dados is declared Object, so Count is resolved at run time on whichever list was loaded.
        ' OrElse stops Count from being read on Nothing.
        If dados Is Nothing OrElse dados.Count = 0 Then
            MsgBox("Não foram encontrados dados para impressão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim report As New Stimulsoft.Report.StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\" & layout)
        ' Connections saved in the layout are removed, so the report reads only the data
        ' registered below under "firma" and "cargos".
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
        report.RegData("firma", New FirmaBusiness().GetFirma())
        report.RegData("cargos", dados)
        ' The layout is compiled after the data and the user variable are set, and then previewed.
        report.Compile()
        report.Show()
        FlyoutPanel1.HidePopup()
    End Sub

    Private Sub imprimirCarreiraRelButton_Click(sender As Object, e As EventArgs) Handles imprimirCarreiraRelButton.Click
        Dim filtro As String = ""
        ' Each test overwrites the previous one, so the last checked option wins. With none
        ' checked the filter is empty and every position is listed.
        If funcaoTelaRadioButton.Checked Then filtro = " AND A6.CODFUN = " & CInt(Val(codigoTextBox.Text))
        If funcoesAtivasRadioButton.Checked Then filtro = " AND A6.FuncaoAtiva = 1"
        If funcoesInativasRadioButton.Checked Then filtro = " AND A6.FuncaoAtiva = 0"
        ' No Audesp filter is passed, and the list is always sorted by code.
        Dim lista = New CargosFuncoesBusiness().ListRelatorio("", filtro, " ORDER BY A6.CODFUN")
        If lista Is Nothing OrElse lista.Count = 0 Then
            MsgBox("Não foram encontrados dados para impressão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim report As New Stimulsoft.Report.StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_CarreirasCargos.mrt")
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
        report.RegData("firma", New FirmaBusiness().GetFirma())
        report.RegData("cargos", lista)
        ' The careers are registered in full; pairing them with the positions is left to the
        ' layout.
        report.RegData("carreiras", New CarreirasPublicasBusiness().List())
        report.Compile()
        report.Show()
        FlyoutPanel2.HidePopup()
    End Sub

#End Region

#Region "Histórico de vagas"

    Private Sub novoHistoricoButton_Click(sender As Object, e As EventArgs) Handles novoHistoricoButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Selecione um Cargo/Função!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' IdHistorico 0 marks that no history row is selected. The update methods receive it as
        ' the entry's Id.
        operacaoHistorico = OperacaoHistoricoNet.Novo
        LimparHistoricoVagas()
        IdHistorico = 0
        TravaHistorico(BotoesHistorico.Editar)
        ' Checking Não triggers simRadioButton_CheckedChanged, which disables and clears the
        ' legal-act group for the new entry.
        naoRadioButton.Checked = True
        tipoAlteracaoComboBox.Focus()
    End Sub

    Private Sub alterarHistoricoButton_Click(sender As Object, e As EventArgs) Handles alterarHistoricoButton.Click
        ' IdHistorico is non-zero only after a grid row is clicked, and CarregarHistorico resets
        ' it to 0.
        If IdHistorico = 0 Then
            MsgBox("Selecione um histórico para alterar!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacaoHistorico = OperacaoHistoricoNet.Alteracao
        TravaHistorico(BotoesHistorico.Editar)
        tipoAlteracaoComboBox.Focus()
    End Sub

    Private Sub cancelarHistoricoButton_Click(sender As Object, e As EventArgs) Handles cancelarHistoricoButton.Click
        LimparHistoricoVagas()
        IdHistorico = 0
        operacaoHistorico = OperacaoHistoricoNet.Nenhum
        TravaHistorico(BotoesHistorico.Inicio)
    End Sub

    Private Sub salvarHistoricoButton_Click(sender As Object, e As EventArgs) Handles salvarHistoricoButton.Click
        ' Validation stops at the first failing rule. Vacancies of 0 or a non-numeric value are
        ' treated as missing.
        If tipoAlteracaoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Tipo de Alteração Obrigatório!", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf Val(vagaAlteracaoTextBox.Text) = 0 Then
            MsgBox("Campo Vagas Obrigatório!", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf Not IsDate(dataHistoricoTextBox.Text) Then
            MsgBox("Campo Data Histórico Obrigatório!", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf simRadioButton.Checked And (idAtoComboBox.SelectedIndex = -1 Or Not IsDate(dataTextBox.Text)) Then
            MsgBox("Informe o Ato Normativo e a sua data!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The change type is stored as its 1-based position. The inclusion date is always today,
        ' including when an existing entry is updated.
        Dim h As New Business.HistoricoVagas With {
            .Id = IdHistorico, .CodFun = CInt(Val(codigoTextBox.Text)), .TipoAlteracao = tipoAlteracaoComboBox.SelectedIndex + 1,
            .Vagas = CInt(Val(vagaAlteracaoTextBox.Text)), .DATAHISTORICO = CDate(dataHistoricoTextBox.Text), .DtInclusao = Today}
        If simRadioButton.Checked Then
            h.Ato = 1
            h.TipoAto = idAtoComboBox.SelectedIndex + 1
            h.NumeroAto = numeroTextBox.Text
            ' A non-numeric year is stored as Nothing instead of failing the save.
            h.AnoAto = If(IsNumeric(anoTextBox.Text), CType(CInt(anoTextBox.Text), Integer?), Nothing)
            h.Data = CDate(dataTextBox.Text)
        End If
        Dim negocio As New Business.HistoricoVagasBusiness
        Dim ok As Boolean
        If operacaoHistorico = OperacaoHistoricoNet.Novo Then
            ' Separate insert and update methods are used with and without an act. The Não path
            ' never sets the act fields.
            ok = If(simRadioButton.Checked, negocio.InsertSim(h), negocio.InsertNao(h))
        Else
            ok = If(simRadioButton.Checked, negocio.UpdateSim(h), negocio.UpdateNao(h))
        End If
        If Not ok Then
            MsgBox("Erro ao salvar histórico!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The mode is reset before the reload; CarregarHistorico then clears the edit fields and
        ' the selected Id.
        operacaoHistorico = OperacaoHistoricoNet.Nenhum
        CarregarHistorico()
        TravaHistorico(BotoesHistorico.Inicio)
    End Sub

    Private Sub excluirHistoricoButton_Click(sender As Object, e As EventArgs) Handles excluirHistoricoButton.Click
        If IdHistorico = 0 Then
            MsgBox("Selecione um histórico para excluir!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Only a Yes answer continues; any other answer leaves the entry.
        If MsgBox("Deseja excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        If Not New Business.HistoricoVagasBusiness().Delete(IdHistorico) Then
            MsgBox("Erro ao excluir histórico!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        CarregarHistorico()
    End Sub

    ''' <summary>Reloads the history grid and the vacancies it adds up to.</summary>
    Private Sub CarregarHistorico()
        ' History is read for the code on screen; a non-numeric code reads as 0.
        historicoList = New Business.HistoricoVagasBusiness().ListHistorico(CInt(Val(codigoTextBox.Text)))
        ' An empty or Nothing list unbinds the grid, so no rows are shown.
        historicoGridControl.DataSource = If(historicoList Is Nothing OrElse historicoList.Count = 0, Nothing, historicoList)
        historicoGridControl.RefreshDataSource()
        LimparHistoricoVagas()
        IdHistorico = 0
        ' AtualizaVagas and VerificaVagas run after the list and selection are reset, so they see
        ' the reloaded history.
        AtualizaVagas()
        VerificaVagas()
    End Sub

    Private Sub historicoGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles historicoGridView.RowCellClick
        Dim h As Business.HistoricoVagas = TryCast(historicoGridView.GetRow(e.RowHandle), Business.HistoricoVagas)
        ' Clicks are ignored while an entry is being edited (save enabled), so selecting a row
        ' cannot overwrite typed data. Or evaluates both sides, but neither side reads h.
        If h Is Nothing Or salvarHistoricoButton.Enabled Then Exit Sub
        IdHistorico = h.Id
        ' A stored type of 2 selects index 1; Nothing gives -1, which means no selection.
        tipoAlteracaoComboBox.SelectedIndex = If(h.TipoAlteracao, 0) - 1
        vagaAlteracaoTextBox.Text = If(h.Vagas Is Nothing, "", CStr(h.Vagas))
        dataHistoricoTextBox.Text = If(h.DATAHISTORICO Is Nothing, "", h.DATAHISTORICO.Value.ToString("dd/MM/yyyy"))
        ' Setting a radio button runs simRadioButton_CheckedChanged, which enables or clears the
        ' act group. The act fields are filled after that, so they are not wiped.
        If h.Ato = 1 Then simRadioButton.Checked = True Else naoRadioButton.Checked = True
        ' A missing type, or one above the item count, gives -1 (no selection). A type of 3
        ' selects index 2.
        idAtoComboBox.SelectedIndex = If(h.TipoAto Is Nothing OrElse h.TipoAto > idAtoComboBox.Items.Count, 0, h.TipoAto) - 1
        numeroTextBox.Text = h.NumeroAto
        anoTextBox.Text = If(h.AnoAto Is Nothing, "", CStr(h.AnoAto))
        dataTextBox.Text = If(h.Data Is Nothing, "", h.Data.Value.ToString("dd/MM/yyyy"))
    End Sub

    ''' <summary>The legal act is filled only for a change backed by one.</summary>
    Private Sub simRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles simRadioButton.CheckedChanged, naoRadioButton.CheckedChanged
        ' The group is shared by both radio buttons, so its state always follows Sim.
        fundamentoLegalGroupBox.Enabled = simRadioButton.Checked
        If Not simRadioButton.Checked Then Utils.Limpar(fundamentoLegalGroupBox, Nothing)
    End Sub

    Private Sub buscarButton_Click(sender As Object, e As EventArgs) Handles buscarButton.Click
        Dim frm As New PesquisaAtoNormativoForm
        frm.ShowDialog()
        frm.Dispose()
        ' An empty code means the search was closed without a pick.
        If String.IsNullOrEmpty(frm.codigo) Then Exit Sub
        Dim ato = New AtoNormativoBusiness().GetAtoNormativo(frm.codigo)
        If ato Is Nothing Then Exit Sub
        ' Val reads the act's type. A value of 4 selects index 3, and one above the item count
        ' gives -1.
        idAtoComboBox.SelectedIndex = If(Val(ato.Tipo) > idAtoComboBox.Items.Count, 0, Val(ato.Tipo)) - 1
        numeroTextBox.Text = ato.Numero
        anoTextBox.Text = ato.Ano
        dataTextBox.Text = If(ato.DataPublicacao Is Nothing, "", ato.DataPublicacao.Value.ToString("dd/MM/yyyy"))
    End Sub

    ''' <summary>The constitutions carry neither number nor year.</summary>
    Private Sub idAtoComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles idAtoComboBox.SelectedIndexChanged
        ' Number and year are enabled only from the third entry on, and they are emptied when
        ' disabled.
        numeroTextBox.Enabled = idAtoComboBox.SelectedIndex > 1
        anoTextBox.Enabled = numeroTextBox.Enabled
        ' In a single-line If, both statements after the colon run only when the condition holds.
        If Not numeroTextBox.Enabled Then numeroTextBox.Text = "" : anoTextBox.Text = ""
    End Sub

#End Region

#Region "Secretarias e itens bloqueados"

    Private Sub salvarFuncaoSecretariaButton_Click(sender As Object, e As EventArgs) Handles salvarFuncaoSecretariaButton.Click
        Dim codigo As Integer = CInt(Val(codigoTextBox.Text))
        ' An empty description means the department code was not found by
        ' codigoSecretariaTextBox_TextChanged. Or evaluates all three tests.
        If codigo = 0 Or descricaoSecretariaTextBox.Text = "" Or Val(vagasFuncaoSecTextBox.Text) = 0 Then
            MsgBox("Informe a Secretaria e as Vagas!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim negocio As New FuncaoSecretariaBusiness
        ' The same department can be linked only once. CInt assumes the code box holds a number,
        ' which a non-empty description implies.
        If negocio.VerificaSecretaria(codigo, CInt(codigoSecretariaTextBox.Text)) > 0 Then
            MsgBox("Secretaria já vinculada a esta função!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The departments share out the position's vacancies.
        If Val(vagasTextBox.Text) > 0 AndAlso negocio.VerificaSomaVagas(codigo) + Val(vagasFuncaoSecTextBox.Text) > Val(vagasTextBox.Text) Then
            MsgBox("A soma das vagas das secretarias ultrapassa as vagas do cargo!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The insert result is not checked; the lists are reloaded either way.
        negocio.Insert(New FuncaoSecretaria With {.CODFUN = codigo, .SECRETARIA = CInt(codigoSecretariaTextBox.Text), .VAGAS = CInt(vagasFuncaoSecTextBox.Text)})
        CarregarListas()
    End Sub

    Private Sub secretariaGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles secretariaGridView.RowCellClick
        Dim f As FuncaoSecretaria = TryCast(secretariaGridView.GetRow(e.RowHandle), FuncaoSecretaria)
        If f Is Nothing Then Exit Sub
        ' A click on the delete-image column deletes after confirmation. A click on any other
        ' column copies the link into the boxes.
        If e.Column IsNot Nothing AndAlso e.Column.Name = "colImageDelete" Then
            If MsgBox("Deseja excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call New FuncaoSecretariaBusiness().Delete(f)
                CarregarListas()
            End If
            Exit Sub
        End If
        ' Setting the code runs codigoSecretariaTextBox_TextChanged, which fills in the
        ' department's description.
        codigoSecretariaTextBox.Text = f.SECRETARIA
        vagasFuncaoSecTextBox.Text = f.VAGAS
    End Sub

    Private Sub salvarItemBloqueadoButton_Click(sender As Object, e As EventArgs) Handles salvarItemBloqueadoButton.Click
        Dim codigo As Integer = CInt(Val(codigoTextBox.Text))
        If codigo = 0 Or descricaoItemTextBox.Text = "" Then
            MsgBox("Informe o Item!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim negocio As New ItemBloqueadoFuncaoBusiness
        ' Any non-zero count means the item is already blocked for this function.
        If negocio.VerificaItem(codigo, CInt(codigoItemTextBox.Text)) <> 0 Then
            MsgBox("Item já bloqueado para esta função!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        negocio.Insert(New ItemBloqueadoFuncao With {.CodFuncao = codigo, .Item = CInt(codigoItemTextBox.Text), .DescricaoItem = descricaoItemTextBox.Text})
        CarregarListas()
    End Sub

    Private Sub itemGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles itemGridView.RowCellClick
        Dim i As ItemBloqueadoFuncao = TryCast(itemGridView.GetRow(e.RowHandle), ItemBloqueadoFuncao)
        If i Is Nothing Then Exit Sub
        ' The item grid's delete column has its own name, colImageDelete1, which is distinct from
        ' the department grid's column.
        If e.Column IsNot Nothing AndAlso e.Column.Name = "colImageDelete1" Then
            If MsgBox("Deseja excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call New ItemBloqueadoFuncaoBusiness().Delete(i)
                CarregarListas()
            End If
            Exit Sub
        End If
        ' Setting the code runs codigoItemTextBox_TextChanged, which shows the item's description.
        codigoItemTextBox.Text = i.Item
    End Sub

    ''' <summary>Reloads the departments and blocked items of the position on screen.</summary>
    Private Sub CarregarListas()
        Dim codigo As Integer = CInt(Val(codigoTextBox.Text))
        funcaoList = New FuncaoSecretariaBusiness().GetFuncaoSecretaria(codigo)
        ' Empty results unbind the grids, the same as in CarregarHistorico.
        secretariaGridControl.DataSource = If(funcaoList Is Nothing OrElse funcaoList.Count = 0, Nothing, funcaoList)
        secretariaGridControl.RefreshDataSource()
        itemList = New ItemBloqueadoFuncaoBusiness().GetItemBloqueado(codigo)
        itemGridControl.DataSource = If(itemList Is Nothing OrElse itemList.Count = 0, Nothing, itemList)
        itemGridControl.RefreshDataSource()
        ' The entry boxes are cleared last. Their TextChanged handlers then blank the
        ' descriptions, ready for the next link.
        codigoSecretariaTextBox.Clear()
        vagasFuncaoSecTextBox.Clear()
        codigoItemTextBox.Clear()
    End Sub

#End Region

#Region "Campos"

    Private Sub cboTextBox_TextChanged(sender As Object, e As EventArgs) Handles cboTextBox.TextChanged
        ' A lookup runs on every change, including each keystroke and each record load; an empty
        ' code clears the description with no query.
        descricaoCBOTextBox.Text = If(cboTextBox.Text = "", "", New CBOBusiness().GetSingle(cboTextBox.Text))
    End Sub

    Private Sub codigoSecretariaTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoSecretariaTextBox.TextChanged
        descricaoSecretariaTextBox.Text = If(codigoSecretariaTextBox.Text = "", "", New SecretariaBusiness().GetDescricao(codigoSecretariaTextBox.Text))
    End Sub

    Private Sub codigoItemTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoItemTextBox.TextChanged
        Dim i As Business.Item = Nothing
        ' TryCast gives Nothing when the result is not an Item, and the description is then
        ' blanked.
        If codigoItemTextBox.Text <> "" Then i = TryCast(New BloqueioItemBusiness().GetDescricaoItem(codigoItemTextBox.Text), Business.Item)
        descricaoItemTextBox.Text = If(i Is Nothing, "", i.Descricao)
    End Sub

    Private Sub codigoCargoTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoCargoTextBox.TextChanged
        ' Val turns a non-numeric code into 0 before the description is looked up.
        descricaoCargoTextBox.Text = If(codigoCargoTextBox.Text = "", "", New CargosFuncoesBusiness().GetDescricao(CInt(Val(codigoCargoTextBox.Text))))
    End Sub

    Private Sub codigoCarreiraPublicaTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoCarreiraPublicaTextBox.TextChanged
        Dim carreira As CarreirasPublicas = Nothing
        If codigoCarreiraPublicaTextBox.Text <> "" Then carreira = New CarreirasPublicasBusiness().GetCarreirasPublicas(CInt(Val(codigoCarreiraPublicaTextBox.Text)))
        descricaoCarreiraPublicaTextBox.Text = If(carreira Is Nothing, "", carreira.Descricao)
    End Sub

    ''' <summary>The value of the salary band shows beside it.</summary>
    Private Sub faixaIniTextBox_TextChanged(sender As Object, e As EventArgs) Handles faixaIniTextBox.TextChanged
        Dim faixa As FaixaSalarial = Nothing
        If faixaIniTextBox.Text <> "" Then faixa = New FaixaSalarialBusiness().GetFaixaSalarialValor(faixaIniTextBox.Text)
        ' The value is shown only when the band exists and its value is numeric, formatted with
        ' two decimals.
        valorFaixaTextBox.Text = If(faixa Is Nothing OrElse Not IsNumeric(faixa.Valor), "", FormatNumber(faixa.Valor, 2))
    End Sub

    Private Sub faixaIniTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixaIniTextBox.LostFocus
        ' An unknown band code sends focus back to the box until it is fixed or emptied.
        If faixaIniTextBox.Text <> "" AndAlso New FaixaSalarialBusiness().VerificaFaixaSalarial(faixaIniTextBox.Text) Is Nothing Then
            MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
            faixaIniTextBox.Focus()
        End If
    End Sub

    Private Sub faixaIniTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles faixaIniTextBox.KeyPress
        ' Every typed character is upper-cased, so band codes are entered and looked up in
        ' capitals.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    ''' <summary>A new position may not take a code already in use.</summary>
    Private Sub codigoTextBox_LostFocus(sender As Object, e As EventArgs) Handles codigoTextBox.LostFocus
        ' The code is checked only for a new record with a positive value, the same test
        ' salvarButton_Click repeats.
        If operacao = EnumHelper.OperacaoNet.Novo AndAlso Val(codigoTextBox.Text) > 0 AndAlso New CargosFuncoesBusiness().GeraCodigo(CInt(Val(codigoTextBox.Text))) > 0 Then
            MsgBox("Código já cadastrado!", MsgBoxStyle.Exclamation)
            codigoTextBox.Focus()
        End If
    End Sub

    Private Sub numeros_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoTextBox.KeyPress, codigoTCETextBox.KeyPress, cboTextBox.KeyPress, codigoCargoTextBox.KeyPress,
            codigoCarreiraPublicaTextBox.KeyPress, codigoItemTextBox.KeyPress, codigoSecretariaTextBox.KeyPress, vagasFuncaoSecTextBox.KeyPress, vagasTextBox.KeyPress, vagaAlteracaoTextBox.KeyPress,
            jornadaMensalTextBox.KeyPress, jornadaSemanalTextBox.KeyPress, periodicidadeTextBox.KeyPress, anosTextBox.KeyPress, porcentagemTextBox.KeyPress, cargoPoliticoComboBox.KeyPress,
            descontoRPPSTextBox.KeyPress, PatronalTextBox.KeyPress, ano1ProgFaixaTextBox.KeyPress, ano2ProgFaixaTextBox.KeyPress, ano3ProgFaixaTextBox.KeyPress, ano4ProgFaixaTextBox.KeyPress
        ' Utils.SoNumeros returns 0 to reject a key; marking the event handled stops the character
        ' from reaching the control.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub pisoSalarialTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pisoSalarialTextBox.KeyPress
        ' The box itself is passed, so Utils.SoDecimal can take its current text into account.
        If Utils.SoDecimal(Asc(e.KeyChar), sender) = 0 Then e.Handled = True
    End Sub

    Private Sub data_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataHistoricoTextBox.KeyPress, dataVigenciaTextBox.KeyPress
        ' Key filtering and the TextChanged formatting below are both done by Utils for the two
        ' date boxes.
        If Utils.SoData(sender, Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub data_TextChanged(sender As Object, e As EventArgs) Handles dataHistoricoTextBox.TextChanged, dataVigenciaTextBox.TextChanged
        Utils.TextBoxData(sender)
    End Sub

    Private Sub data_LostFocus(sender As Object, e As EventArgs) Handles dataHistoricoTextBox.LostFocus, dataVigenciaTextBox.LostFocus
        Dim caixa As TextBox = sender
        ' An empty date is accepted. Otherwise focus stays until the text reads as a date.
        If caixa.Text <> "" And Not IsDate(caixa.Text) Then
            MsgBox("Data inválida!", MsgBoxStyle.Information)
            caixa.Focus()
        End If
    End Sub

    ''' <summary>Percentages are typed as amounts: the digits fill from the cents up.</summary>
    Private Sub moeda_TextChanged(sender As Object, e As EventArgs) Handles descontoRPPSTextBox.TextChanged, PatronalTextBox.TextChanged
        ' Formatting runs only while editing and only in the box being typed in, so text set while
        ' loading a record is left as it is.
        If salvarButton.Enabled And CType(sender, TextBox).Focused Then Utils.TextBoxMoeda(sender)
    End Sub

    Private Sub valor_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles descontoRPPSTextBox.Validating, PatronalTextBox.Validating, pisoSalarialTextBox.Validating
        Dim caixa As TextBox = sender
        ' A numeric value is rewritten with two decimals, so 12.5 shows as 12.50; non-numeric text
        ' is left for the save to reject.
        If IsNumeric(caixa.Text) Then caixa.Text = FormatNumber(CDec(caixa.Text), 2)
    End Sub

    ''' <summary>Only a political agent holds a political office.</summary>
    Private Sub formaProvimentoComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles formaProvimentoComboBox.SelectedIndexChanged
        ' Only the third provision form (index 2) enables the political-office choice. Disabling
        ' it does not clear the value already chosen.
        cargoPoliticoComboBox.Enabled = (formaProvimentoComboBox.SelectedIndex = 2)
    End Sub

    ''' <summary>The TCE-SP data are sent only for a position that goes to Audesp.</summary>
    Private Sub geraAudespCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles geraAudespCheckBox.CheckedChanged
        ' Unchecking only disables the TCE code box; any code in it is still saved by
        ' AlimentaObjeto.
        codigoTCETextBox.Enabled = geraAudespCheckBox.Checked
    End Sub

    ''' <summary>Only a function can be a function of trust.</summary>
    Private Sub tipoCadastro_CheckedChanged(sender As Object, e As EventArgs) Handles funcaoRadioButton.CheckedChanged, cargoRadioButton.CheckedChanged, beneficioPrevidenciarioRadioButton.CheckedChanged
        funcaoConfiancaCheckBox.Enabled = funcaoRadioButton.Checked
        ' Unchecking here makes sure that a position or pension benefit is never saved as a
        ' function of trust.
        If Not funcaoRadioButton.Checked Then funcaoConfiancaCheckBox.Checked = False
    End Sub

    Private Sub faixaProgHor_LostFocus(sender As Object, e As EventArgs) Handles faixa20ProgHorTextBox.LostFocus, faixa21ProgHorTextBox.LostFocus, faixa22ProgHorTextBox.LostFocus,
            faixa23ProgHorTextBox.LostFocus, faixa24ProgHorTextBox.LostFocus, faixa25ProgHorTextBox.LostFocus, faixa26ProgHorTextBox.LostFocus, faixa27ProgHorTextBox.LostFocus,
            faixa28ProgHorTextBox.LostFocus, faixa29ProgHorTextBox.LostFocus, faixa30ProgHorTextBox.LostFocus, faixa31ProgHorTextBox.LostFocus, faixa32ProgHorTextBox.LostFocus,
            faixa33ProgHorTextBox.LostFocus, faixa34ProgHorTextBox.LostFocus, faixa35ProgHorTextBox.LostFocus
        Dim caixa As TextBox = sender
        ' Only bands 20 to 35 of the horizontal progression are checked against the register when
        ' leaving the box.
        If caixa.Text <> "" AndAlso New ProgressaoHorizontalBusiness().VerificaProgressaoHorizontal(caixa.Text) Is Nothing Then
            MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
            caixa.Focus()
        End If
    End Sub

#End Region

#Region "Enter"

    ''' <summary>Enter moves on in the screen's tab order.</summary>
    Private Sub proximoCampo_KeyDown(sender As Object, e As KeyEventArgs) Handles acumuloCargoComboBox.KeyDown, anosTextBox.KeyDown, anuenioComboBox.KeyDown, atsComboBox.KeyDown,
            atsSobrepoeComboBox.KeyDown, atualizaCBOCheckBox.KeyDown, atualizaFaixaCheckBox.KeyDown, beneficioPrevidenciarioRadioButton.KeyDown, cadastroAtivoCheckBox.KeyDown,
            cargoPoliticoComboBox.KeyDown, cargoRadioButton.KeyDown, cltRadioButton.KeyDown, codigoTCETextBox.KeyDown, contagemEspecialComboBox.KeyDown, dataHistoricoTextBox.KeyDown,
            dataVigenciaTextBox.KeyDown, decimoQuartoSalComboBox.KeyDown, decimoTerceiroSalComboBox.KeyDown, descontoRPPSTextBox.KeyDown, escolaridadeComboBox.KeyDown,
            estatutarioRadioButton.KeyDown, evolucaoFuncionalComboBox.KeyDown, exercicioAtividadeComboBox.KeyDown, formaProvimentoComboBox.KeyDown, funcaoConfiancaCheckBox.KeyDown,
            funcaoRadioButton.KeyDown, geraAudespCheckBox.KeyDown, idAtoComboBox.KeyDown, jornadaMensalTextBox.KeyDown, jornadaSemanalTextBox.KeyDown, PatronalTextBox.KeyDown,
            periodicidadeTextBox.KeyDown, pisoSalarialTextBox.KeyDown, porcentagemTextBox.KeyDown, progressaoFaixaSalCheckBox.KeyDown, provimentoComboBox.KeyDown,
            quinquenioComboBox.KeyDown, sextaParteComboBox.KeyDown, tipoAlteracaoComboBox.KeyDown, tipoCargoComboBox.KeyDown, vagaAlteracaoTextBox.KeyDown, vagasTextBox.KeyDown,
            codigoCarreiraPublicaTextBox.KeyDown, vagasFuncaoSecTextBox.KeyDown
        ' The arguments move forward, use only tab stops, include nested containers, and wrap
        ' around at the end.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub codigoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoTextBox.KeyDown
        ' The code box jumps straight to the description instead of following the tab order.
        If e.KeyCode = Keys.Enter Then descricaoTextBox.Focus()
    End Sub

    Private Sub descricaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles descricaoTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' The first tab is selected first, because focus cannot go to a control on a hidden tab.
        TabPrincipal.SelectTab(0)
        formaProvimentoComboBox.Focus()
    End Sub

    Private Sub responsavelEntidadeCheckBox_KeyDown(sender As Object, e As KeyEventArgs) Handles responsavelEntidadeCheckBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' The last tab holds special counting, and it is selected before the combo box is focused.
        TabPrincipal.SelectTab(TabPrincipal.TabCount - 1)
        contagemEspecialComboBox.Focus()
    End Sub

    Private Sub dedicacaoExclusivaComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dedicacaoExclusivaComboBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Focusing the toolbar and then selecting Salvar makes it the active item, so the user can
        ' confirm the save from the keyboard.
        botoesToolStrip.Focus()
        salvarButton.Select()
    End Sub

    ''' <summary>Without a legal act the history entry is complete.</summary>
    Private Sub simNao_KeyDown(sender As Object, e As KeyEventArgs) Handles simRadioButton.KeyDown, naoRadioButton.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' With Sim, Enter moves to the act type; with Não, it goes straight to saving the history
        ' entry.
        If simRadioButton.Checked Then
            idAtoComboBox.Focus()
        Else
            historicoToolStrip.Focus()
            salvarHistoricoButton.Select()
        End If
    End Sub

    ''' <summary>Progression rows 1 to 5: year goes to its band, band to the next year.</summary>
    Private Sub progressaoFaixa_KeyDown(sender As Object, e As KeyEventArgs) Handles ano1ProgFaixaTextBox.KeyDown, ano2ProgFaixaTextBox.KeyDown, ano3ProgFaixaTextBox.KeyDown,
            ano4ProgFaixaTextBox.KeyDown, ano5ProgFaixaTextBox.KeyDown, faixa1ProgFaixaTextBox.KeyDown, faixa2ProgFaixaTextBox.KeyDown, faixa3ProgFaixaTextBox.KeyDown, faixa4ProgFaixaTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim caixa As TextBox = sender
        ' n is the slot number that Utils.ExtrairNumero takes from the box name, so ano3 goes to
        ' faixa3 and faixa3 goes to ano4.
        Dim n As Integer = CInt(Val(Utils.ExtrairNumero(caixa.Name)))
        If caixa.Name.StartsWith("ano") Then
            Controls.Find("faixa" & n & "ProgFaixaTextBox", True)(0).Focus()
        Else
            ' An empty band opens the band search. A cancelled search leaves whatever codigo the
            ' form returns, and the cursor still moves on.
            If caixa.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                frm.ShowDialog()
                caixa.Text = frm.codigo
                frm.Dispose()
            End If
            ' The handler covers faixa1 to faixa4, so the jump goes no further than ano5. The box
            ' found must exist, or indexing the result fails.
            Controls.Find("ano" & (n + 1) & "ProgFaixaTextBox", True)(0).Focus()
        End If
    End Sub

    ''' <summary>Enter on an empty lookup box opens its search; then the cursor moves on.</summary>
    Private Sub pesquisaCampo_KeyDown(sender As Object, e As KeyEventArgs) Handles cboTextBox.KeyDown, faixaIniTextBox.KeyDown, codigoSecretariaTextBox.KeyDown, codigoItemTextBox.KeyDown, codigoCargoTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim caixa As TextBox = sender
        If caixa.Text = "" Then
            Dim codigo As String = Nothing
            ' The box is matched by reference to choose its search form; the last branch serves
            ' codigoCargoTextBox.
            If caixa Is cboTextBox Then
                Dim f As New PesquisaCBOForm : f.ShowDialog() : codigo = f.Codigo : f.Dispose()
            ElseIf caixa Is faixaIniTextBox Then
                Dim f As New PesquisaFaixaSalarialForm : f.ShowDialog() : codigo = f.codigo : f.Dispose()
            ElseIf caixa Is codigoSecretariaTextBox Then
                Dim f As New PesquisaSecretariaForm : f.ShowDialog() : codigo = f.codigo : f.Dispose()
            ElseIf caixa Is codigoItemTextBox Then
                Dim f As New PesquisaItemForm : f.ShowDialog() : codigo = f.Codigo : f.Dispose()
            Else
                Dim f As New PesquisaFuncaoForm : f.ShowDialog() : codigo = f.codigo : f.Dispose()
            End If
            ' A Nothing code, from a closed search, leaves the box empty. Setting a code triggers
            ' that box's description lookup.
            If codigo IsNot Nothing Then caixa.Text = codigo
        End If
        ' Focus moves on whether or not anything was filled in.
        SelectNextControl(caixa, True, True, True, True)
    End Sub

#End Region

End Class

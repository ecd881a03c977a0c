' Backs the lotação (job assignment) form: field events, loading a stored row into the editor,
' refreshing the grid, and ending an assignment. The employee code in codigoTextBox and the
' [Shared] company, firm, year and month scope every query. BuscaNome fills the employee header
' and then calls CarregaConsulta, which fills LotacaoList and the grid under the radio-button
' filter. Ler copies one LOTACAOAGP row into the editor and records the loaded flags and dates in
' form-level fields. limpar, SomeBotao and Carrega switch the form between blank, editing and busy
' states. Setting control values here also fires the change handlers in this file, which show or
' hide dependent panels.
Imports System.Convert
Imports Business
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
Partial Public Class FrmLotacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checking the readaptada flag clears the main-cargo, commission and confidence flags, so the
    ''' readaptada flag is the only one left checked. Assigning False to CheckState converts to 0,
    ''' which is Unchecked. Unchecking the readaptada box changes nothing else.
    ''' </summary>
    Private Sub ChkReadaptada_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles funcaoReadaptadaCheckBox.CheckStateChanged

        If funcaoReadaptadaCheckBox.CheckState = System.Windows.Forms.CheckState.Checked Then
            cargoFuncaoPrincipalCheckBox.CheckState = False
            funcaoComissaoAtualCheckBox.CheckState = False
            FuncaoConfiancaAtualCheckBox.CheckState = False
        End If

    End Sub

    ''' <summary>
    ''' Enter (code 13) sends a Tab keystroke, which moves focus to the next control. The character
    ''' is written back unchanged, and only a code of 0 marks the key as handled.
    ''' </summary>
    Private Sub CmbCargoRemunerado_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cargoRemuneradoComboBox.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same Enter-to-Tab handling as the cargo remunerado combo.
    ''' </summary>
    Private Sub CmbExercicioAtividade_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles exercicioAtividadeComboBox.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same Enter-to-Tab handling as the cargo remunerado combo.
    ''' </summary>
    Private Sub CmbFormaProvimento_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles formaProvimentoComboBox.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same Enter-to-Tab handling as the cargo remunerado combo.
    ''' </summary>
    Private Sub CmbFuncaoGoverno_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles funcaoGovernoComboBox.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Index 2 shows the retirement panel, and indexes 3 and 4 show the cedido panel. Index 3 shows
    ''' the registration and admission-date fields for the other entity and hides the remuneration
    ''' checkbox. Index 4 does the reverse. Any other index, including -1 after limpar, hides both
    ''' panels. Ler stores Situacao minus 1, so a stored 4 arrives here as index 3.
    ''' </summary>
    Private Sub CmbSituacao_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles situacaoComboBox.SelectedIndexChanged
        If situacaoComboBox.SelectedIndex = 2 Then
            FraAposentadoria.Visible = True
        Else
            FraAposentadoria.Visible = False
        End If

        If situacaoComboBox.SelectedIndex = 3 Or situacaoComboBox.SelectedIndex = 4 Then
            FraCedido.Visible = True

            If situacaoComboBox.SelectedIndex = 3 Then
                remunInfoEntidadeCheckBox.Visible = False
                matriculaEntidadeTextBox.Visible = True
                admissaoEntidadeTextBox.Visible = True
                Label6.Visible = True
                Label15.Visible = True
            Else
                remunInfoEntidadeCheckBox.Visible = True
                matriculaEntidadeTextBox.Visible = False
                admissaoEntidadeTextBox.Visible = False
                Label6.Visible = False
                Label15.Visible = False
            End If

        Else
            FraCedido.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only index 7 offers the effective-salary option. Every other index hides the box and
    ''' unchecks it, so a hidden option cannot remain checked and be read later.
    ''' </summary>
    Private Sub CmbExercicioAtividade_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exercicioAtividadeComboBox.SelectedIndexChanged
        If exercicioAtividadeComboBox.SelectedIndex = 7 Then
            optouSalarioEfetivoCheckBox.Visible = True
        Else
            optouSalarioEfetivoCheckBox.Visible = False
            optouSalarioEfetivoCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' The function/cargo lookup button appears only for the second entry type. Index 0, and -1
    ''' after limpar, hide it.
    ''' </summary>
    Private Sub CmbTipoCadastro_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tipoCadastroComboBox.SelectedIndexChanged
        If tipoCadastroComboBox.SelectedIndex = 1 Then 'Historico
            consultaFuncaoCargoButton.Visible = True
        Else
            consultaFuncaoCargoButton.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Before the form closes, this looks for a current row (TPREGISTRO 1) of the employee with no
    ''' partner row one TPREGISTRO higher. The partner must share company, firm, chapa, function,
    ''' exercise date and lotação date. The LEFT JOIN together with H.chapa IS NULL keeps only
    ''' current rows that lack such a partner. If one is found, answering No cancels the close. An
    ''' empty employee code skips the check.
    ''' </summary>
    Private Sub FrmLotacao_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If codigoTextBox.Text <> "" Then
            Dim lotacaoExistente = New LotacaoHistoricoBusiness().GetLotacaoHistorico("SELECT * FROM LOTACAOAGP L " & _
                                                                        "LEFT JOIN LOTACAOAGP H ON L.codemp = H.codemp " & _
                                                                        "AND L.codfirma = H.CODFIRMA " & _
                                                                        "AND L.chapa = H.chapa " & _
                                                                        "AND L.funcao = H.funcao " & _
                                                                        "AND L.TPREGISTRO + 1 = H.TPREGISTRO " & _
                                                                        "AND L.DTEXERCICIO = H.DTEXERCICIO " & _
                                                                        "AND L.DTLOTACAO = H.DTLOTACAO " & _
                                                                        "WHERE L.CODEMP = " & [Shared].Empresa & _
                                                                        " AND L.CODFIRMA = " & [Shared].Firma & _
                                                                        " AND L.CHAPA = " & Val(codigoTextBox.Text) & " AND L.TPREGISTRO = 1 AND H.chapa IS NULL")

            ' Any row returned counts as an inconsistency.
            If lotacaoExistente IsNot Nothing Then
                If MsgBox("Foi encontrada uma lotação sem histórico no funcionário atual, essa inconsistência causará erros no XML. Deseja sair mesmo assim?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    eventArgs.Cancel = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reloads only when this button becomes checked. The event raised for the button being
    ''' unchecked is ignored, so switching between the three filters reloads the grid once, not
    ''' twice.
    ''' </summary>
    Private Sub OptHistorico_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles historicoRadioButton.CheckedChanged
        If CBool(eventSender.Checked) Then CarregaConsulta()
    End Sub

    Private Sub OptLotacao_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lotacaoRadioButton.CheckedChanged
        If CBool(eventSender.Checked) Then CarregaConsulta()
    End Sub

    Private Sub optTodos_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles todosRadioButton.CheckedChanged
        If CBool(eventSender.Checked) Then CarregaConsulta()
    End Sub

    ''' <summary>
    ''' Reads the employee from AFPAI07 for the current company, firm, year and month, joined to
    ''' AFPAI09 on company, firm and chapa. It fills name, CPF and admission date, and stores a
    ''' department description in UndLot. An unknown code clears those fields. Either way the grid
    ''' is reloaded for the typed code.
    ''' </summary>
    Public Sub BuscaNome()
        Dim Depto As String

        Depto = ""

        If codigoTextBox.Text <> "" Then

            Dim Funcionario0 = New FuncionarioBusiness().VerificaFuncionario("Select Nome, CPF, DtAADmissao as DataAdmissao, LocalTrabalho from AFPAI07 A7 " &
                                                                             "inner join AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " &
                                                                             "where A7.codemp = " & [Shared].Empresa & " and A7.codfirma = " & " " & [Shared].Firma &
                                                                             " AND A7.ANO = " & [Shared].Ano & " AND A7.MES = " & [Shared].Mes &
                                                                             " and A7.chapa = " & Val(codigoTextBox.Text) & "" & "")

            If Funcionario0 IsNot Nothing Then
                nomeTextBox.Text = Funcionario0.Nome
                ' The CPF is parsed to an unsigned 64-bit number and formatted with escaped
                ' literal separators. The zero placeholders restore leading zeros, so 1234567890
                ' becomes "012.345.678-90". A non-numeric CPF makes ToUInt64 throw.
                cpfTextBox.Text = Convert.ToUInt64(Funcionario0.CPF).ToString("000\.000\.000\-00")
                dataAdmissaoTextBox.Text = Funcionario0.DataAdmissao

                ' The work-location description is used first, and only when LocalTrabalho is
                ' present and numeric. If that leaves Depto empty, the description is taken from
                ' the employee's section.
                If Not IsNothing(Funcionario0.LocalTrabalho) Then
                    If IsNumeric(Funcionario0.LocalTrabalho) Then
                        Depto = New LocalTrabalhoBusiness().GetDescricao(Funcionario0.LocalTrabalho)
                    End If
                End If

                If (Depto = "") Then
                    Depto = New SecaoBusiness().GetSingle(Funcionario0.Secao)
                End If
                UndLot = Depto
            Else
                nomeTextBox.Text = ""
                cpfTextBox.Text = ""
                dataAdmissaoTextBox.Text = ""
                UndLot = ""
                CarregaConsulta()
            End If

            CarregaConsulta()

        End If
    End Sub

    Public Sub CarregaConsulta()
        Dim strTipo As String
        Dim temp As String

        strTipo = ""

        If lotacaoRadioButton.Checked Then
            strTipo = " and tpregistro = 1 "
        ElseIf historicoRadioButton.Checked Then
            strTipo = " and tpregistro = 2 "
        End If

        If codigoTextBox.Text <> "" Then

            LotacaoList = New LotacaoHistoricoBusiness().LotacaoHistoricoList(codigoTextBox.Text, strTipo)

            If LotacaoList.Count > 0 Then

                ' Each item's Funcao is rewritten in place to "code - description", so 15 with
                ' description ANALISTA becomes "15 - ANALISTA". Because the list is the grid's
                ' data source, the grid shows the combined text. Anything that later reads
                ' l.Funcao from LotacaoList gets that text, not the bare code.
                For Each l In LotacaoList

                    temp = New FuncaoBusiness().GetSingle(l.Funcao)
                    l.Funcao = l.Funcao & " - " & temp

                Next

                lotacaoGridControl.DataSource = LotacaoList
                lotacaoGridControl.Refresh()
            Else
                ' An empty result unbinds the grid, so rows from the previous employee or filter
                ' do not stay on screen.
                lotacaoGridControl.DataSource = Nothing
                lotacaoGridControl.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only digits (codes 48 to 57) and Backspace (8) reach the CNPJ box. Any other key becomes 0
    ''' and is marked handled. Enter is code 13, so it sends Tab and is then swallowed as well.
    ''' </summary>
    Private Sub TxtCNPJentidade_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles CNPJEntidadeTextBox.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        If (KeyAscii < 48 Or KeyAscii > 57) And KeyAscii <> 8 Then
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Each keystroke looks up the salary band as typed. A match shows its value with two decimals.
    ''' No match, which includes a partly typed code, empties the value box.
    ''' </summary>
    Private Sub TxtFaixaSalarial_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles faixaSalarialTextBox.TextChanged
        Dim faixaSalarial = New FaixaSalarialBusiness().GetFaixaSalarialValor(faixaSalarialTextBox.Text)
        If faixaSalarial IsNot Nothing Then
            valorTextBox.Text = Utils.FormatDecimal(faixaSalarial.Valor, 2)
        Else
            valorTextBox.Clear()
        End If
    End Sub

    ''' <summary>
    ''' The code is resolved against active functions only. TipoCadastro 1, 2 and 3 label the entry
    ''' FUNÇÃO, CARGO or Benefício Prev. An unknown code or an empty box clears both the description
    ''' and the label.
    ''' </summary>
    Private Sub TxtFuncao_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles funcaoTextBox.TextChanged
        If funcaoTextBox.Text <> "" Then
            Dim funcao = New FuncaoBusiness().GetSingleFuncaoAtiva(funcaoTextBox.Text)
            If funcao IsNot Nothing Then
                funcaoCargoDescricaoTextBox.Text = funcao.Descricao
                If funcao.TipoCadastro = 1 Then LblFuncao.Text = "FUNÇÃO"
                If funcao.TipoCadastro = 2 Then LblFuncao.Text = "CARGO"
                If funcao.TipoCadastro = 3 Then LblFuncao.Text = "Benefício Prev."
            Else
                funcaoCargoDescricaoTextBox.Text = ""
                LblFuncao.Text = ""
            End If
        Else
            funcaoCargoDescricaoTextBox.Text = ""
            LblFuncao.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Puts the form into editing mode. Only Save and Cancel stay enabled, the editor panel is
    ''' unlocked, and the query panel is locked, so the grid selection cannot change while a record
    ''' is being edited.
    ''' </summary>
    Public Sub SomeBotao()
        novoButton.Enabled = False
        alterarButton.Enabled = False
        excluirButton.Enabled = False
        gerarXMLButton.Enabled = False
        cancelarButton.Enabled = True
        salvarButton.Enabled = True
        FraLotacao1.Enabled = True
        FraConsulta.Enabled = False
    End Sub

    ''' <summary>
    ''' Tipo 1 shows the wait panel, sets the wait cursor and disables the whole form. Any other
    ''' value hides the panel and re-enables the form. A call with 1 therefore needs a later call
    ''' with another value, or the form stays disabled. Tipo is passed ByRef but never changed here.
    ''' </summary>
    Public Sub Carrega(ByRef Tipo As Short)
        If Tipo = 1 Then
            FraAguarde.Visible = True
            Cursor.Current = Cursors.WaitCursor
            Me.Enabled = False
        Else
            FraAguarde.Visible = False
            Me.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Resets the editor. Setting each combo to -1 fires its SelectedIndexChanged handler, which
    ''' hides the retirement and cedido panels, the lookup button and the effective-salary box.
    ''' Emptying funcaoTextBox clears the description and label through its TextChanged handler.
    ''' </summary>
    Public Sub limpar()
        tipoCadastroComboBox.SelectedIndex = -1
        funcaoTextBox.Text = ""

        dataExercicioTextBox.Text = ""

        dataLotacaoTextBox.Text = ""

        funcaoGovernoComboBox.SelectedIndex = -1

        cargoRemuneradoComboBox.SelectedIndex = -1

        exercicioAtividadeComboBox.SelectedIndex = -1

        formaProvimentoComboBox.SelectedIndex = -1

        situacaoComboBox.SelectedIndex = -1

        tipoAposentadoriaComboBox.SelectedIndex = -1

        codigoEntTextBox.Text = ""

        codigoMunTextBox.Text = ""

        codigoEntidadeTextBox.Text = ""

        codigoMunicipioTextBox.Text = ""

        dataHistoricoTextBox.Text = ""

        unidadeLotacaoTextBox.Text = ""

        LBLID.Text = ""

        funcaoComissaoAtualCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked

        cargoFuncaoPrincipalCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked

        faixaSalarialTextBox.Text = ""

        ' Set after faixaSalarialTextBox, so whatever the band lookup wrote on that change is
        ' replaced by 0.
        valorTextBox.Text = "0"

        FuncaoConfiancaAtualCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked

        CNPJEntidadeTextBox.Text = ""

        remunInfoEntidadeCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked

        matriculaEntidadeTextBox.Text = ""

        admissaoEntidadeTextBox.Text = ""

        optouSalarioEfetivoCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked

    End Sub

    ''' <summary>
    ''' Loads the LOTACAOAGP row with the given ID into the editor and does nothing while no
    ''' employee code is entered. It also reads GeraAudesp from AFPAI06 for the row's function in
    ''' the current period, defaulting to 0. After the controls are filled, it copies the loaded
    ''' flags and dates into form-level fields, which keep the values as stored.
    ''' </summary>
    Sub Ler(ID As Integer)

        If codigoTextBox.Text = "" Then
            Exit Sub
        End If

        Dim lotacao = New LotacaoHistoricoBusiness().GetLotacaoHistorico("SELECT Funcao, TPREGISTRO, DtExercicio AS DataExercicio, DtLotacao AS DataLotacao, DtHistorico AS DataHistorico, " &
                                                       "CargoRemunerado, ExercicioAtividade, FormaProvimento, FuncaoGoverno, situacao, TipoAposentadoria, " &
                                                       "MunCedido, EntCedido, CodMun, CodEnt, undlotacao AS UnidadeLotacao, FuncaoAtual, " &
                                                       "FuncaoComissaoAtual, FuncaoConfiancaAtual, cnpjCess, respRemun, matricCed, dtAdmCed, " &
                                                       "indRemunCargo, FaixaSalarial, ID, FUNCAOReadaptadaAtual  FROM LOTACAOAGP WHERE ID = " & ID & "")

        If lotacao IsNot Nothing Then

            ' TPREGISTRO is stored 1-based and the combo is 0-based, so 1 maps to index 0 (lotação
            ' panel) and 2 to index 1 (history panel). The assignment also fires
            ' CmbTipoCadastro_SelectedIndexChanged.
            tipoCadastroComboBox.SelectedIndex = lotacao.TPREGISTRO - 1

            If tipoCadastroComboBox.SelectedIndex = 0 Then
                FraLotacao.Visible = True
                FraHistorico.Visible = False
                FraLotado.Visible = True
            Else
                FraLotacao.Visible = False
                FraHistorico.Visible = True
                FraLotado.Visible = True
            End If

            ' Setting the code fires TxtFuncao_TextChanged, which fills the description and label.
            ' Val of this text then selects the AFPAI06 row below.
            funcaoTextBox.Text = lotacao.Funcao

            GeraAudesp = 0
            Dim funcaoAudespTmp As Object = New FuncaoBusiness().VerificaLotacaoHistorico("Select GeraAudesp from AFPAI06 " &
                                                    "where codemp = " & [Shared].Empresa & " and " &
                                                    "codfirma = " & [Shared].Firma & " and " &
                                                    "ano = " & [Shared].Ano & " and " &
                                                    "mes = " & [Shared].Mes & " and " &
                                                    "CodFun = " & Val(funcaoTextBox.Text) & "")

            If funcaoAudespTmp IsNot Nothing Then
                ' IIf evaluates both branches, so funcaoAudespTmp.GeraAudesp is read even when it
                ' is Nothing. A null value yields 0.
                GeraAudesp = IIf(Not IsNothing(funcaoAudespTmp.GeraAudesp), funcaoAudespTmp.GeraAudesp, 0)
            End If

            FuncAtual = 0
            FuncComissaoAtual = 0
            FuncConfiancaAtual = 0
            FUNCAOReadaptadaAtual = 0

            If lotacao.DataExercicio.HasValue Then
                dataExercicioTextBox.Text = CStr(lotacao.DataExercicio.Value)
            Else
                dataExercicioTextBox.Clear()
            End If

            ' DataLotacao is read with .Value unconditionally, so the row must carry a lotação
            ' date. The exercise date may be null, which empties its box and leaves DtExercicioAnt
            ' at the default Date.
            dataLotacaoTextBox.Text = CStr(lotacao.DataLotacao.Value)

            DtExercicioAnt = lotacao.DataExercicio.GetValueOrDefault()
            If Not IsDate(lotacao.DataLotacao) Then
                DtLotacaoAnt = DateTime.MinValue
            Else
                DtLotacaoAnt = lotacao.DataLotacao.Value
            End If

            dataHistoricoTextBox.Text = CStr(IIf(Not IsNothing(lotacao.DataHistorico), lotacao.DataHistorico, ""))

            ' A null column gives -1, which leaves the combo with no selection. A stored value is
            ' used directly as a 0-based index.
            cargoRemuneradoComboBox.SelectedIndex = CInt(IIf(Not IsNothing(lotacao.CargoRemunerado), lotacao.CargoRemunerado, -1))

            exercicioAtividadeComboBox.SelectedIndex = CInt(IIf(Not IsNothing(lotacao.ExercicioAtividade), lotacao.ExercicioAtividade, -1))

            formaProvimentoComboBox.SelectedIndex = CInt(IIf(Not IsNothing(lotacao.FormaProvimento), lotacao.FormaProvimento, -1))

            funcaoGovernoComboBox.SelectedIndex = CInt(IIf(Not IsNothing(lotacao.FuncaoGoverno), lotacao.FuncaoGoverno, -1))

            ' Situacao is stored 1-based, so a stored 3 becomes index 2 and shows the retirement
            ' panel. The handler fired by this assignment has already chosen which cedido fields
            ' are visible. The lines below set only the two panels again.
            situacaoComboBox.SelectedIndex = lotacao.Situacao - 1

            If situacaoComboBox.SelectedIndex = 2 Then
                FraAposentadoria.Visible = True
            Else
                FraAposentadoria.Visible = False
            End If

            If situacaoComboBox.SelectedIndex = 3 Or situacaoComboBox.SelectedIndex = 4 Then
                FraCedido.Visible = True
            Else
                FraCedido.Visible = False
            End If

            tipoAposentadoriaComboBox.SelectedIndex = CInt(IIf(Not IsNothing(lotacao.TipoAposentadoria), lotacao.TipoAposentadoria, -1))

            codigoMunTextBox.Text = CStr(IIf(Not IsNothing(lotacao.MunCedido), lotacao.MunCedido, ""))

            codigoEntTextBox.Text = CStr(IIf(Not IsNothing(lotacao.EntCedido), lotacao.EntCedido, ""))

            codigoMunicipioTextBox.Text = CStr(IIf(Not IsNothing(lotacao.CodMun), lotacao.CodMun, ""))

            codigoEntidadeTextBox.Text = CStr(IIf(Not IsNothing(lotacao.CodEnt), lotacao.CodEnt, ""))

            unidadeLotacaoTextBox.Text = CStr(IIf(Not IsNothing(lotacao.UnidadeLotacao), lotacao.UnidadeLotacao, ""))

            ' The stored flags are numbers cast to CheckState. 0 or null gives Unchecked and 1
            ' gives Checked.
            cargoFuncaoPrincipalCheckBox.CheckState = CInt(IIf(Not IsNothing(lotacao.FuncaoAtual), lotacao.FuncaoAtual, 0))

            funcaoComissaoAtualCheckBox.CheckState = CInt(IIf(Not IsNothing(lotacao.FuncaoComissaoAtual), lotacao.FuncaoComissaoAtual, 0))

            FuncaoConfiancaAtualCheckBox.CheckState = CInt(IIf(Not IsNothing(lotacao.FuncaoConfiancaAtual), lotacao.FuncaoConfiancaAtual, 0))

            ' Read back from the checkboxes, so a null column is recorded as 0 rather than
            ' Nothing.
            FuncAtual = cargoFuncaoPrincipalCheckBox.CheckState
            FuncComissaoAtual = funcaoComissaoAtualCheckBox.CheckState
            FuncConfiancaAtual = FuncaoConfiancaAtualCheckBox.CheckState

            CNPJEntidadeTextBox.Text = CStr(IIf(Not IsNothing(lotacao.cnpjCess), lotacao.cnpjCess, ""))

            ' respRemun and indRemunCargo are treated as booleans. True maps to 1 (Checked), and
            ' False or null map to 0.
            remunInfoEntidadeCheckBox.CheckState = CInt(IIf(Not IsNothing(lotacao.respRemun), IIf(lotacao.respRemun, 1, 0), 0))

            matriculaEntidadeTextBox.Text = CStr(IIf(Not IsNothing(lotacao.matricCed), lotacao.matricCed, ""))

            admissaoEntidadeTextBox.Text = CStr(IIf(Not IsNothing(lotacao.dtAdmCed), lotacao.dtAdmCed, ""))

            optouSalarioEfetivoCheckBox.CheckState = CInt(IIf(Not IsNothing(lotacao.indRemunCargo), IIf(lotacao.indRemunCargo, 1, 0), 0))

            faixaSalarialTextBox.Text = CStr(IIf(Not IsNothing(lotacao.FaixaSalarial), lotacao.FaixaSalarial, ""))

            ' Holds the ID of the loaded row, and limpar blanks it.
            LBLID.Text = CStr(lotacao.ID)

            funcaoReadaptadaCheckBox.CheckState = CInt(IIf(Not IsNothing(lotacao.FUNCAOReadaptadaAtual), lotacao.FUNCAOReadaptadaAtual, 0))
            FUNCAOReadaptadaAtual = funcaoReadaptadaCheckBox.CheckState
        End If

    End Sub

    ''' <summary>
    ''' Enter moves focus on; every other character passes through unchanged.
    ''' </summary>
    Private Sub TxtUndLotacao_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles unidadeLotacaoTextBox.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Public Sub AtualizaFuncaoAtual_Exclusao()
        Dim up As Boolean
    End Sub

    ''' <summary>
    ''' Ends the current assignment. On the current row (tpregistro 1) matching employee, function,
    ''' exercise date and lotação date, the four "current" flags are set to null. Then, for each
    ''' form-level r-flag equal to 1, the matching fields in the employee's AFPAI07 record for the
    ''' current period are cleared. These cover the commission data (FxSal_fc_Calc reset to 0), the
    ''' confidence function with its appointment date, and the readapted function with its
    ''' description and start date. LOTACAO_OK keeps only the result of the last update run.
    ''' </summary>
    Public Sub EncerraLotacao()
        Dim LOTACAO_OK As Boolean

        ' CDate parses each date box in the current culture, so an empty or invalid date throws
        ' before any update runs. Format then rewrites it as month/day/year for the SQL literal,
        ' and Replace doubles any quote.
        LOTACAO_OK = New LotacaoHistoricoBusiness().UpdateLotacao("update LOTACAOAGP set " _
                + "FuncaoAtual = null, " _
                + "FuncaoComissaoAtual = null, " _
                + "FuncaoConfiancaAtual = null, " _
                + "FUNCAOReadaptadaAtual = null " _
                + "where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & Val(codigoTextBox.Text) _
                & " and funcao = " & Val(funcaoTextBox.Text) & " and tpregistro = 1 and dtexercicio = '" & Replace(Format(CDate(dataExercicioTextBox.Text), "MM/dd/yyyy"), "'", "''") & "' and dtlotacao = '" & Replace(Format(CDate(dataLotacaoTextBox.Text), "MM/dd/yyyy"), "'", "''") & "'")

        If rFuncaoComissaoAtual = 1 Then
            LOTACAO_OK = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set FuncaoComissao" _
                + " = NULL, DescricaoFComissao = NULL, FxSalFuncaoComissao = NULL, SalarioFComissao = NULL, Data_Comissionada = NULL, FxSal_fc_Calc = 0 where " _
                + " CodEmp = " & [Shared].Empresa & " and Codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and Chapa = " & Val(codigoTextBox.Text))
        End If

        If rFuncaoConfiancaAtual = 1 Then
            LOTACAO_OK = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set FuncaoConfianca" _
                + " = null, DtNomeacao = null where " _
                + " CodEmp = " & [Shared].Empresa & " and Codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and Chapa = " & Val(codigoTextBox.Text))
        End If

        If rFUNCAOReadaptadaAtual = 1 Then
            LOTACAO_OK = New FuncionarioBusiness().UpdateString("UPDATE AFPAI07 set CodFunr" _
                + " = null, descfunr = null, DtIni = null where " _
                + " CodEmp = " & [Shared].Empresa & " and Codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and Chapa = " & Val(codigoTextBox.Text))
        End If
    End Sub

    ''' <summary>
    ''' Starts a new record. It sets the Novo operation, calls Trava with Editar, blanks the editor
    ''' through limpar (whose change handlers hide the dependent panels), switches the buttons to
    ''' editing mode, calls DestravaCamposAudesp and focuses the entry-type combo.
    ''' </summary>
    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        Operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        limpar()
        SomeBotao()
        DestravaCamposAudesp()
        tipoCadastroComboBox.Select()
    End Sub

End Class

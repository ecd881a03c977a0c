' Drives a form that edits a committee record together with its members and planned actions,
' moving data between the controls and business objects. The Alimenta functions build CIPA,
' CIPAIntegrante and CIPAAcao objects from the controls. The Carregar routines copy objects back
' onto the controls, and the grids are filled from the business layer by committee code. The
' navigation and delete handlers load the committee first, because CarregarCipa sets Me.cipa and
' the member and action lookups then read Me.cipa.Codigo. Saving writes the committee, then
' replaces its action and member rows by deleting and reinserting whatever the two grids hold, so
' grid edits stay in memory until Salvar.
Imports Business

Partial Public Class CIPAForm
    Inherits System.Windows.Forms.Form

#Region "Membros"

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Empties the member fields, combos included; CarregarCipaIntegrante calls it first so that
    ''' fields the next record leaves unset do not keep old values.
    ''' </summary>
    Private Function LimpaObjetoCipaIntegrante()
        codigoFuncionarioTextBox.Text = ""
        descricaoFuncionarioTextBox.Text = ""
        tipoComboBox.Text = ""
        atribicaoComboBox.Text = ""
        mandatoComboBox.Text = ""
        dataInicioIntegranteTextBox.Text = ""
        representividadeComboBox.Text = ""
    End Function

    ''' <summary>
    ''' Builds a member from the member tab plus the committee code on screen; a field whose trimmed
    ''' text is empty leaves that property at the value a new CIPAIntegrante starts with.
    ''' </summary>
    Private Function AlimentaObjetoCipaIntegrante() As CIPAIntegrante
        Dim _cipaIntegrante As New CIPAIntegrante

        If Not String.IsNullOrEmpty(codigoCadastroTextBox.Text.Trim) Then _cipaIntegrante.Cipa = codigoCadastroTextBox.Text.Trim
        If Not String.IsNullOrEmpty(codigoFuncionarioTextBox.Text.Trim) Then _cipaIntegrante.Chapa = codigoFuncionarioTextBox.Text
        If Not String.IsNullOrEmpty(descricaoFuncionarioTextBox.Text.Trim) Then _cipaIntegrante.NomeFuncionario = descricaoFuncionarioTextBox.Text
        ' The combos give their item position, not their text, so the order of items in each combo
        ' decides what number is stored and must stay the same for CarregarCipaIntegrante to
        ' restore it.
        If Not String.IsNullOrEmpty(tipoComboBox.Text.Trim) Then _cipaIntegrante.Tipo = tipoComboBox.SelectedIndex
        If Not String.IsNullOrEmpty(atribicaoComboBox.Text.Trim) Then _cipaIntegrante.Atribuicao = atribicaoComboBox.SelectedIndex
        If Not String.IsNullOrEmpty(mandatoComboBox.Text.Trim) Then _cipaIntegrante.Mandato = mandatoComboBox.SelectedIndex
        If Not String.IsNullOrEmpty(dataInicioIntegranteTextBox.Text.Trim) Then _cipaIntegrante.DataInicio = dataInicioIntegranteTextBox.Text
        If Not String.IsNullOrEmpty(representividadeComboBox.Text.Trim) Then _cipaIntegrante.Representividade = representividadeComboBox.SelectedIndex

        Return _cipaIntegrante
    End Function
#End Region

#Region "Eventos"

    Private Sub excluirButton_Click(sender As System.Object, e As System.EventArgs) Handles excluirButton.Click
        ' The refusal needs both boxes empty; with either a code or a name on screen the delete
        ' goes ahead to the confirmation.
        If String.IsNullOrEmpty(codigoCadastroTextBox.Text.Trim) And String.IsNullOrEmpty(nomeCadastroTextBox.Text.Trim) Then
            MsgBox("Não foi encontrado registro para exclusão!")
            Exit Sub
        End If

        Dim result As MsgBoxResult = MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

        If result = MsgBoxResult.No Then Exit Sub

        ' Rebuilds the committee from the fields so that the delete uses the code currently shown
        ' rather than whatever Me.cipa last held.
        Me.cipa = AlimentaObjetoCipa()

        Dim _status As Boolean = New CIPABusiness().Delete(Me.cipa)
        ' Each delete runs before its result is combined, so all three run even after a failure,
        ' and _status stays True only when every one returned True; for example True, False, True
        ' gives False.
        _status = New CIPAAcaoBusiness().DeleteList(Me.cipa.Codigo) And _status
        _status = New CIPAIntegranteBusiness().DeleteList(Me.cipa.Codigo) And _status

        If Not _status Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' After a delete the form moves to the last remaining committee; if none is left,
        ' CarregarCipa receives Nothing and clears the tabs and grids, and the If below skips the
        ' child lookups.
        Me.cipa = New CIPABusiness().GetLast()
        CarregarCipa(Me.cipa)


        If Not IsNothing(Me.cipa) Then

            Me.cipaAcao = New CIPAAcaoBusiness().GetLast(Me.cipa.Codigo)
            CarregarCipaAcao(Me.cipaAcao)
            AlimentaGridCipaAcao()

            Me.cipaIntegrante = New CIPAIntegranteBusiness().GetLast(Me.cipa.Codigo)
            CarregarCipaIntegrante(Me.cipaIntegrante)
            AlimentaGridCipaIntegrante()

        End If

    End Sub

    Private Sub salvarButton_Click(sender As System.Object, e As System.EventArgs) Handles salvarButton.Click
        ' Only the description is mandatory; every date field may be left blank.
        If String.IsNullOrEmpty(nomeCadastroTextBox.Text) Then
            MsgBox("O campo Descrição é obrigatório.")
            nomeCadastroTextBox.Focus()
            Exit Sub
        End If


        ' The order is checked only when both dates parse; a blank date skips the check, and text
        ' that is not a date makes CDate in AlimentaObjetoCipa throw.
        If IsDate(dataInicialMandatoTextBox.Text) And IsDate(dataFinalMandatoTextBox.Text) Then
            If CDate(dataInicialMandatoTextBox.Text) > CDate(dataFinalMandatoTextBox.Text) Then
                MsgBox("Início do mandato não pode ser maior que o término!")
                dataInicialMandatoTextBox.Focus()
                Exit Sub
            End If
        End If

        If IsDate(dataInicialTreinamentoTextBox.Text) And IsDate(dataFinalTreinamentoTextBox.Text) Then
            If CDate(dataInicialTreinamentoTextBox.Text) > CDate(dataFinalTreinamentoTextBox.Text) Then
                MsgBox("Início do treinamento não pode ser maior que o término!")
                dataInicialTreinamentoTextBox.Focus()
                Exit Sub
            End If
        End If

        Me.cipa = AlimentaObjetoCipa()

        ' The grids' data sources are the working lists, so rows added or removed on screen exist
        ' only there until now; these assignments expect each source to be a List of the matching
        ' type.
        Me.cipaIntegranteList = integrantesGridControl.DataSource
        Me.cipaAcaoList = acaoGridControl.DataSource

        Dim _status As Boolean

        ' Both branches write the committee first and stop if that fails, then replace the child
        ' rows by deleting every action and member under the code and reinserting the grid lists
        ' under the same code.
        If Me.operacao = EnumHelper.OperacaoNet.Novo Then
            _status = New CIPABusiness().Insert(Me.cipa)
            If Not _status Then MsgBox("Erro ao salvar!", MsgBoxStyle.Critical) : Exit Sub
            _status = New CIPAAcaoBusiness().DeleteList(Me.cipa.Codigo)
            _status = New CIPAAcaoBusiness().InsertList(cipaAcaoList, Me.cipa.Codigo)
            _status = New CIPAIntegranteBusiness().DeleteList(Me.cipa.Codigo)
            _status = New CIPAIntegranteBusiness().InsertList(Me.cipaIntegranteList, Me.cipa.Codigo)
        Else
            _status = New CIPABusiness().Update(Me.cipa)
            If Not _status Then MsgBox("Erro ao salvar!", MsgBoxStyle.Critical) : Exit Sub
            _status = New CIPAAcaoBusiness().DeleteList(Me.cipa.Codigo)
            _status = New CIPAAcaoBusiness().InsertList(cipaAcaoList, Me.cipa.Codigo)
            _status = New CIPAIntegranteBusiness().DeleteList(Me.cipa.Codigo)
            _status = New CIPAIntegranteBusiness().InsertList(cipaIntegranteList, Me.cipa.Codigo)
        End If


        If Not _status Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Returns the toolbar and frames to the state Trava applies for Inicio.
        Trava(EnumHelper.Botoes.Inicio)

    End Sub

    ''' <summary>
    ''' A click on the delete image column removes that action from the in-memory grid list; a click
    ''' on any other cell loads the clicked action into the edit fields.
    ''' </summary>
    Private Sub acaoGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles acaoGridView.RowCellClick

        ' Deletion from the grid is allowed only while salvarButton is enabled.
        If e.Column.Name = "colImageDelete1" And salvarButton.Enabled = True Then


            Dim _result = MsgBox("Deseja excluir esse registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

            If _result = MsgBoxResult.Yes Then
                Dim _codigo = acaoGridView.GetFocusedRowCellValue("Codigo")

                Me.cipaAcaoList = acaoGridControl.DataSource
                ' First throws if no row has the focused code, so the focused row must belong to
                ' the list bound to the grid.
                Dim _cipaAcao = Me.cipaAcaoList.Where(Function(x) x.Codigo = CInt(_codigo)).First

                ' Only the bound list changes here; the stored row disappears when Salvar deletes
                ' and reinserts the action list.
                Me.cipaAcaoList.Remove(_cipaAcao)

                acaoGridView.RefreshData()
                LimpaObjetoCipaAcao()
                Trava(EnumHelper.Botoes.Inicio)
            End If
            Exit Sub
        End If

        Dim _codigoAcao = acaoGridView.GetFocusedRowCellValue("Codigo")

        Me.cipaAcaoList = acaoGridControl.DataSource
        ' Me.cipaAcaoList is left holding only the clicked action; salvarButton_Click reads the
        ' grid's DataSource again before saving, so the save does not depend on it.
        Me.cipaAcaoList = Me.cipaAcaoList.Where(Function(x) x.Codigo = CInt(_codigoAcao)).ToList

        ' SingleOrDefault gives Nothing when the code is absent, which CarregarCipaAcao shows as
        ' an empty form; two rows sharing a code would make it throw.
        Dim _cipaAcao2 = Me.cipaAcaoList.SingleOrDefault

        CarregarCipaAcao(_cipaAcao2)

    End Sub

    ''' <summary>
    ''' Adds the action typed in the fields to the grid list only; nothing reaches the database
    ''' until Salvar.
    ''' </summary>
    Private Sub acaoIncluirButton_Click(sender As System.Object, e As System.EventArgs) Handles acaoIncluirButton.Click
        If String.IsNullOrEmpty(acaoDescricaoTextBox.Text.Trim) Then
            MsgBox("Campo Descrição Obrigatório!")
            acaoDescricaoTextBox.Focus()
            Exit Sub
        End If

        If String.IsNullOrEmpty(acaoTipoComboBox.Text.Trim) Then
            MsgBox("Campo Tipo Obrigatório!")
            acaoTipoComboBox.Focus()
            Exit Sub
        End If

        If String.IsNullOrEmpty(dataPrevistaTextBox.Text.Trim) Then
            MsgBox("Campo Data Prevista Obrigatório!")
            dataPrevistaTextBox.Focus()
            Exit Sub
        End If


        ' This local list shadows the field Me.cipaAcaoList; when the grid has no source it starts
        ' empty and becomes the new source.
        Dim cipaAcaoList As New List(Of CIPAAcao)

        ' The new code is one more than the highest code in the list, for example codes 1, 2 and 5
        ' give 6; an empty or unbound list gives 1, and a deleted code is reused only if it was
        ' the highest.
        Dim codigo As Integer = 1

        If Not IsNothing(acaoGridControl.DataSource) Then
            cipaAcaoList = acaoGridControl.DataSource
            If cipaAcaoList.Count > 0 Then
                codigo = cipaAcaoList.Max(Function(x) x.Codigo)
                codigo += 1
            Else
                codigo = 1
            End If
        End If

        ' The code goes through the text box because AlimentaObjetoCipaAcao reads it from there.
        codigoAcaoTextBox.Text = codigo

        Me.cipaAcao = AlimentaObjetoCipaAcao()

        cipaAcaoList.Add(Me.cipaAcao)

        ' Setting the source to Nothing before assigning the list again makes the grid rebind and
        ' show the added row, even though it is the same list object the grid already held.
        acaoGridControl.DataSource = Nothing
        acaoGridControl.Refresh()

        acaoGridControl.DataSource = cipaAcaoList
        acaoGridControl.Refresh()


        ' codigoAcaoTextBox is not cleared here, so it keeps the code just used.
        LimpaObjetoCipaAcao()

    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Blank fields are set to Nothing explicitly; dates go through CDate, which parses by the
    ''' current culture and throws on text that is not a date, and a blank code leaves Codigo at its
    ''' default.
    ''' </summary>
    Private Function AlimentaObjetoCipaAcao() As CIPAAcao
        Dim _cipaAcao As New CIPAAcao
        If Not String.IsNullOrEmpty(codigoAcaoTextBox.Text.Trim) Then _cipaAcao.Codigo = CInt(codigoAcaoTextBox.Text)
        If Not String.IsNullOrEmpty(acaoDescricaoTextBox.Text.Trim) Then _cipaAcao.Descricao = acaoDescricaoTextBox.Text.Trim Else _cipaAcao.Descricao = Nothing
        If Not String.IsNullOrEmpty(acaoTipoComboBox.Text.Trim) Then _cipaAcao.Tipo = acaoTipoComboBox.SelectedIndex Else _cipaAcao.Tipo = Nothing
        If Not String.IsNullOrEmpty(dataPrevistaTextBox.Text.Trim) Then _cipaAcao.DataPrevista = CDate(dataPrevistaTextBox.Text.Trim) Else _cipaAcao.DataPrevista = Nothing
        If Not String.IsNullOrEmpty(acaoObservacoesTextBox.Text.Trim) Then _cipaAcao.Observacoes = acaoObservacoesTextBox.Text.Trim Else _cipaAcao.Observacoes = Nothing
        If Not String.IsNullOrEmpty(dataRealizacaoTextBox.Text.Trim) Then _cipaAcao.DataRealizacao = CDate(dataRealizacaoTextBox.Text.Trim) Else _cipaAcao.DataRealizacao = Nothing
        If Not String.IsNullOrEmpty(conclusaoResumidaTextBox.Text.Trim) Then _cipaAcao.ConclusaoResumida = conclusaoResumidaTextBox.Text.Trim Else _cipaAcao.ConclusaoResumida = Nothing
        Return _cipaAcao
    End Function


    ''' <summary>
    ''' Leaves codigoAcaoTextBox alone; CarregarCipaAcao clears that box itself when it has no
    ''' action to show.
    ''' </summary>
    Private Function LimpaObjetoCipaAcao()
        acaoDescricaoTextBox.Text = ""
        acaoTipoComboBox.Text = ""
        dataPrevistaTextBox.Text = ""
        acaoObservacoesTextBox.Text = ""
        dataRealizacaoTextBox.Text = ""
        conclusaoResumidaTextBox.Text = ""
    End Function

    ''' <summary>
    ''' Same pattern for the committee: blank fields become Nothing, and Codigo keeps its default
    ''' when the code box is empty, as for a record not yet inserted.
    ''' </summary>
    Private Function AlimentaObjetoCipa() As CIPA
        Dim _cipa As New CIPA
        If Not String.IsNullOrEmpty(codigoCadastroTextBox.Text.Trim) Then _cipa.Codigo = CInt(codigoCadastroTextBox.Text)
        If Not String.IsNullOrEmpty(nomeCadastroTextBox.Text.Trim) Then _cipa.Nome = nomeCadastroTextBox.Text.Trim Else _cipa.Nome = Nothing
        If Not String.IsNullOrEmpty(dataEleicaoTextBox.Text.Trim) Then _cipa.DataEleicao = CDate(dataEleicaoTextBox.Text) Else _cipa.DataEleicao = Nothing
        If Not String.IsNullOrEmpty(dataInicialMandatoTextBox.Text.Trim) Then _cipa.DataInicioMandato = CDate(dataInicialMandatoTextBox.Text.Trim) Else _cipa.DataInicioMandato = Nothing
        If Not String.IsNullOrEmpty(dataFinalMandatoTextBox.Text.Trim) Then _cipa.DataFinalMandato = CDate(dataFinalMandatoTextBox.Text.Trim) Else _cipa.DataFinalMandato = Nothing
        If Not String.IsNullOrEmpty(cadastroObservacoesTextBox.Text.Trim) Then _cipa.Observacao = cadastroObservacoesTextBox.Text.Trim Else _cipa.Observacao = Nothing
        If Not String.IsNullOrEmpty(dataInicialTreinamentoTextBox.Text.Trim) Then _cipa.DataInicioTreinamento = CDate(dataInicialTreinamentoTextBox.Text.Trim) Else _cipa.DataInicioTreinamento = Nothing
        If Not String.IsNullOrEmpty(dataFinalTreinamentoTextBox.Text.Trim) Then _cipa.DataTerminoTreinamento = CDate(dataFinalTreinamentoTextBox.Text.Trim) Else _cipa.DataTerminoTreinamento = Nothing
        If Not String.IsNullOrEmpty(responsavelCapacitorTextBox.Text.Trim) Then _cipa.ResponsavelCapacitor = responsavelCapacitorTextBox.Text.Trim Else _cipa.ResponsavelCapacitor = Nothing
        If Not String.IsNullOrEmpty(descricaoTreinamentoTextBox.Text.Trim) Then _cipa.DescricaoTreinamento = descricaoTreinamentoTextBox.Text.Trim Else _cipa.DescricaoTreinamento = Nothing
        Return _cipa
    End Function

    ''' <summary>
    ''' Moves to the committee before the one on screen; when GetPrevious yields Nothing the form is
    ''' left unchanged.
    ''' </summary>
    Private Sub anteriorButton_Click(sender As System.Object, e As System.EventArgs) Handles anteriorButton.Click

        If Not String.IsNullOrEmpty(codigoCadastroTextBox.Text.Trim) Then
            Dim _cipaanterior As CIPA = New CIPABusiness().GetPrevious(codigoCadastroTextBox.Text)

            If Not _cipaanterior Is Nothing Then
                ' CarregarCipa sets Me.cipa, so the lookups below use the previous committee's
                ' code, not the one that was on screen.
                CarregarCipa(_cipaanterior)
                Me.cipaIntegrante = New CIPAIntegranteBusiness().GetLast(Me.cipa.Codigo)
                CarregarCipaIntegrante(Me.cipaIntegrante)
                AlimentaGridCipaIntegrante()
                Me.cipaAcao = New CIPAAcaoBusiness().GetLast(Me.cipa.Codigo)
                CarregarCipaAcao(Me.cipaAcao)
                AlimentaGridCipaAcao()

            End If
        End If

    End Sub



    Private Sub ultimoButton_Click(sender As System.Object, e As System.EventArgs) Handles ultimoButton.Click

        ' With no committees stored, CarregarCipa clears the form and the If below skips the child
        ' lookups.
        Me.cipa = New CIPABusiness().GetLast()

        CarregarCipa(Me.cipa)


        If Not IsNothing(Me.cipa) Then

            Me.cipaIntegrante = New CIPAIntegranteBusiness().GetLast(Me.cipa.Codigo)
            CarregarCipaIntegrante(Me.cipaIntegrante)
            AlimentaGridCipaIntegrante()

            Me.cipaAcao = New CIPAAcaoBusiness().GetLast(Me.cipa.Codigo)
            CarregarCipaAcao(Me.cipaAcao)
            AlimentaGridCipaAcao()

        End If

    End Sub


    Private Sub primeiroButton_Click(sender As System.Object, e As System.EventArgs) Handles primeiroButton.Click
        ' Same flow as ultimoButton_Click, starting from the first committee.
        Me.cipa = New CIPABusiness().GetFirst()
        CarregarCipa(Me.cipa)

        If Not IsNothing(Me.cipa) Then

            ' Even for the first committee, the member and action put in the fields are the last
            ' ones stored under it.
            Me.cipaIntegrante = New CIPAIntegranteBusiness().GetLast(Me.cipa.Codigo)
            CarregarCipaIntegrante(Me.cipaIntegrante)
            AlimentaGridCipaIntegrante()


            Me.cipaAcao = New CIPAAcaoBusiness().GetLast(Me.cipa.Codigo)
            CarregarCipaAcao(Me.cipaAcao)
            AlimentaGridCipaAcao()

        End If
    End Sub


    Private Sub proximoButton_Click(sender As System.Object, e As System.EventArgs) Handles proximoButton.Click

        If Not String.IsNullOrEmpty(codigoCadastroTextBox.Text.Trim) Then
            ' Mirror of anterior: when GetNext yields Nothing the current committee stays on
            ' screen.
            Dim _cipaProximo As CIPA = New CIPABusiness().GetNext(codigoCadastroTextBox.Text.Trim)

            If Not _cipaProximo Is Nothing Then
                CarregarCipa(_cipaProximo)
                Me.cipaIntegrante = New CIPAIntegranteBusiness().GetLast(Me.cipa.Codigo)
                CarregarCipaIntegrante(Me.cipaIntegrante)
                AlimentaGridCipaIntegrante()
                Me.cipaAcao = New CIPAAcaoBusiness().GetLast(Me.cipa.Codigo)
                CarregarCipaAcao(Me.cipaAcao)
                AlimentaGridCipaAcao()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Enter moves focus to the summary field only once a realization date has been typed.
    ''' </summary>
    Private Sub dataRealizacaoTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dataRealizacaoTextBox.KeyDown
        If Not String.IsNullOrEmpty(dataRealizacaoTextBox.Text.Trim) Then
            If e.KeyCode = Keys.Enter Then
                Me.conclusaoResumidaTextBox.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prints every committee returned by the list, not only the one on screen, together with the
    ''' company record and the current user.
    ''' </summary>
    Private Sub imprimirButton_Click(sender As System.Object, e As System.EventArgs) Handles imprimirButton.Click

        Dim report As New Stimulsoft.Report.StiReport
        Dim empresa As Firma = New FirmaBusiness().GetFirma()
        Me.cipaList = New CIPABusiness().List()

        Dim relatorio As String = "C:\SyveLio\Folha_Net\relatorios\Cipa.mrt"
        report.Load(relatorio)

        ' Clearing the report's own database connections leaves the objects registered with
        ' RegData as its only data sources.
        report.Dictionary.Databases.Clear()

        '===========Passando Valores==========
        report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario

        '=====Registra Objeto que serão usados========

        report.RegData("firma", empresa)
        report.RegData("cipaList", Me.cipaList)

        ' The report is compiled after its data and variables are set, then shown in the preview
        ' window.
        report.Compile()
        report.Show()

    End Sub

    ''' <summary>
    ''' Filters typed characters: the key code goes through Utils.SoNumeros, and a zero result marks
    ''' the key handled so it never reaches the box.
    ''' </summary>
    Private Sub codigoFuncionarioTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles codigoFuncionarioTextBox.KeyPress
        Dim Key As Short

        Key = Asc(e.KeyChar)
        Key = Utils.SoNumeros(Key, "")
        If Key = 0 Then e.Handled = True
    End Sub

#End Region

#Region "Carregar"

    ''' <summary>
    ''' Shows a committee and keeps it as Me.cipa, with its last member and last action, so that
    ''' the navigation buttons can show those next. Nothing clears the three tabs.
    ''' </summary>
    Private Sub CarregarCipa(ByVal _cipa As CIPA)
        ' With no committee all three tabs and both grids are emptied, and Me.cipa is not
        ' reassigned.
        If _cipa Is Nothing Then
            Utils.Limpar(cadastroTabPage, Nothing)
            Utils.Limpar(integrantesTabPage, Nothing)
            Utils.Limpar(acoesTabPage, Nothing)
            integrantesGridControl.DataSource = Nothing
            acaoGridControl.DataSource = Nothing
            Exit Sub
        End If
        ' Me.cipa is set before the fields are filled; the callers rely on it when they query
        ' members and actions by Me.cipa.Codigo right after this call.
        Me.cipa = _cipa
        codigoCadastroTextBox.Text = _cipa.Codigo
        nomeCadastroTextBox.Text = _cipa.Nome
        ' Dates are shown as dd/MM/yyyy; a missing date gives an empty box, which
        ' AlimentaObjetoCipa reads back as Nothing.
        dataEleicaoTextBox.Text = If(_cipa.DataEleicao Is Nothing, "", Format(_cipa.DataEleicao, "dd/MM/yyyy"))
        dataInicialMandatoTextBox.Text = If(_cipa.DataInicioMandato Is Nothing, "", Format(_cipa.DataInicioMandato, "dd/MM/yyyy"))
        dataFinalMandatoTextBox.Text = If(_cipa.DataFinalMandato Is Nothing, "", Format(_cipa.DataFinalMandato, "dd/MM/yyyy"))
        cadastroObservacoesTextBox.Text = _cipa.Observacao
        dataInicialTreinamentoTextBox.Text = If(_cipa.DataInicioTreinamento Is Nothing, "", Format(_cipa.DataInicioTreinamento, "dd/MM/yyyy"))
        dataFinalTreinamentoTextBox.Text = If(_cipa.DataTerminoTreinamento Is Nothing, "", Format(_cipa.DataTerminoTreinamento, "dd/MM/yyyy"))
        responsavelCapacitorTextBox.Text = _cipa.ResponsavelCapacitor
        descricaoTreinamentoTextBox.Text = _cipa.DescricaoTreinamento
        ' The last member and action are fetched into the fields here; the handlers then put them
        ' on screen through CarregarCipaIntegrante and CarregarCipaAcao.
        Me.cipaIntegrante = New CIPAIntegranteBusiness().GetLast(_cipa.Codigo)
        Me.cipaAcao = New CIPAAcaoBusiness().GetLast(_cipa.Codigo)
    End Sub

    ''' <summary>
    ''' The combos take back the item position that AlimentaObjetoCipaIntegrante stored.
    ''' </summary>
    Private Sub CarregarCipaIntegrante(ByVal _cipaIntegrante As CIPAIntegrante)
        ' Clearing first means a Nothing member leaves empty fields rather than the previous
        ' member's values.
        LimpaObjetoCipaIntegrante()
        If _cipaIntegrante Is Nothing Then Exit Sub
        codigoFuncionarioTextBox.Text = _cipaIntegrante.Chapa
        descricaoFuncionarioTextBox.Text = _cipaIntegrante.NomeFuncionario
        ' A stored Nothing becomes -1, which leaves the combo with no item selected.
        tipoComboBox.SelectedIndex = If(_cipaIntegrante.Tipo, -1)
        atribicaoComboBox.SelectedIndex = If(_cipaIntegrante.Atribuicao, -1)
        mandatoComboBox.SelectedIndex = If(_cipaIntegrante.Mandato, -1)
        dataInicioIntegranteTextBox.Text = If(_cipaIntegrante.DataInicio Is Nothing, "", Format(_cipaIntegrante.DataInicio, "dd/MM/yyyy"))
        representividadeComboBox.SelectedIndex = If(_cipaIntegrante.Representividade, -1)
    End Sub

    Private Sub CarregarCipaAcao(ByVal _cipaAcao As CIPAAcao)
        ' Clearing first keeps fields the action leaves unset from showing the previous action;
        ' with no action the code box is emptied too.
        LimpaObjetoCipaAcao()
        If _cipaAcao Is Nothing Then
            codigoAcaoTextBox.Text = ""
            Exit Sub
        End If
        codigoAcaoTextBox.Text = _cipaAcao.Codigo
        acaoDescricaoTextBox.Text = _cipaAcao.Descricao
        acaoTipoComboBox.SelectedIndex = If(_cipaAcao.Tipo, -1)
        dataPrevistaTextBox.Text = If(_cipaAcao.DataPrevista Is Nothing, "", Format(_cipaAcao.DataPrevista, "dd/MM/yyyy"))
        acaoObservacoesTextBox.Text = _cipaAcao.Observacoes
        dataRealizacaoTextBox.Text = If(_cipaAcao.DataRealizacao Is Nothing, "", Format(_cipaAcao.DataRealizacao, "dd/MM/yyyy"))
        conclusaoResumidaTextBox.Text = _cipaAcao.ConclusaoResumida
    End Sub

    ''' <summary>
    ''' The grids list the members and actions stored under the committee on screen.
    ''' </summary>
    Private Sub AlimentaGridCipaIntegrante()
        ' Without a committee the grid keeps its current source; CarregarCipa has already set both
        ' sources to Nothing in that case.
        If Me.cipa Is Nothing Then Exit Sub
        integrantesGridControl.DataSource = New CIPAIntegranteBusiness().List(Me.cipa.Codigo)
        integrantesGridControl.Refresh()
    End Sub

    Private Sub AlimentaGridCipaAcao()
        If Me.cipa Is Nothing Then Exit Sub
        acaoGridControl.DataSource = New CIPAAcaoBusiness().List(Me.cipa.Codigo)
        acaoGridControl.Refresh()
    End Sub

    ''' <summary>
    ''' The toolbar and two frames are passed to Utils.Trava; the third frame is not, so its
    ''' visibility is copied from principalFrame after the call.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        'Trava os botões localizado na ToolStrip e os painéis (frames) das três abas.
        Utils.Trava(botoesToolStrip, botoes, principalFrame, principalFrame1)
        principalFrame2.Visible = principalFrame.Visible
    End Sub

#End Region

End Class

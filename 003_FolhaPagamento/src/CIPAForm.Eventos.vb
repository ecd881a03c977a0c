Imports Business

''' <summary>
''' The CIPA screen's toolbar (new, change, cancel, search), its members grid and the Enter chain,
''' date masks and date pickers of its three tabs.
''' </summary>
Partial Public Class CIPAForm

    ''' <summary>
    ''' The operation is set to Novo before anything else, because cancelarButton_Click reads it to
    ''' decide whether to fall back to the last committee or to reload the one whose code is on
    ''' screen.
    ''' </summary>
    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        Utils.Limpar(cadastroTabPage, Nothing)
        Utils.Limpar(integrantesTabPage, Nothing)
        Utils.Limpar(acoesTabPage, Nothing)
        ' Each grid gets a fresh empty list because the include and delete handlers below work
        ' directly on the grid's DataSource. Reusing the old list would add new members to the
        ' previous committee's rows.
        integrantesGridControl.DataSource = New List(Of CIPAIntegrante)
        acaoGridControl.DataSource = New List(Of CIPAAcao)
        ' The committee code follows the highest one of the period.
        Dim ultimo As CIPA = New CIPABusiness().GetLast()
        ' If the last code is 7 the box shows 8, and with no committee at all it shows 1. The
        ' number is converted implicitly to the box's text.
        codigoCadastroTextBox.Text = If(ultimo Is Nothing, 0, ultimo.Codigo) + 1
        principalTabControl.SelectedTab = cadastroTabPage
        nomeCadastroTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click
        ' An empty code box means no committee is loaded, so there is nothing to edit and the edit
        ' state is never entered.
        If String.IsNullOrEmpty(codigoCadastroTextBox.Text.Trim) Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Alteracao makes a later cancel reload the committee by the code in the box instead of
        ' taking the last one.
        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
        nomeCadastroTextBox.Focus()
    End Sub

    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        ' A cancelled new committee goes back to the last one; a cancelled edit reloads the one on screen.
        If operacao = EnumHelper.OperacaoNet.Novo Then
            Mostrar(New CIPABusiness().GetLast())
        Else
            Mostrar(New CIPABusiness().GetSingle(codigoCadastroTextBox.Text.Trim))
        End If
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click
        Dim lista = New CIPABusiness().List()
        ' A Nothing list becomes an empty one, so the search still opens. Only Codigo, Nome and
        ' DataEleicao are projected as its columns.
        Dim codigo As String = CATForm.PesquisaTabela("CIPA", If(lista, New List(Of CIPA)).Select(Function(x) New With {x.Codigo, x.Nome, x.DataEleicao}).ToList)
        ' An empty result means the search closed without a choice, and the screen keeps what it
        ' showed.
        If codigo <> "" Then Mostrar(New CIPABusiness().GetSingle(codigo))
    End Sub

    ''' <summary>Shows a committee with its members and actions; Nothing clears the tabs.</summary>
    Private Sub Mostrar(_cipa As CIPA)
        ' The committee is loaded first, even when it is Nothing, so the cadastro tab is always
        ' refreshed. Members and actions are loaded only for a real committee.
        CarregarCipa(_cipa)
        If _cipa Is Nothing Then Exit Sub
        CarregarCipaIntegrante(Me.cipaIntegrante)
        AlimentaGridCipaIntegrante()
        CarregarCipaAcao(Me.cipaAcao)
        AlimentaGridCipaAcao()
    End Sub

    ''' <summary>
    ''' The lookup runs on every change, including each keystroke and a code set by the search
    ''' dialog. The name it fills is what integrantesIncluirButton_Click checks, so a code whose
    ''' name comes back empty cannot be included.
    ''' </summary>
    Private Sub codigoFuncionarioTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoFuncionarioTextBox.TextChanged
        If String.IsNullOrEmpty(codigoFuncionarioTextBox.Text.Trim) Then
            descricaoFuncionarioTextBox.Text = ""
        Else
            descricaoFuncionarioTextBox.Text = New FuncionarioBusiness().GetNome(codigoFuncionarioTextBox.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Enter on an empty code opens the employee search. Setting the chosen code triggers
    ''' TextChanged, which fills the name. Enter on a filled code moves on to the type.
    ''' </summary>
    Private Sub codigoFuncionarioTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoFuncionarioTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If String.IsNullOrEmpty(codigoFuncionarioTextBox.Text.Trim) Then
            Dim pesquisa As New PesquisaFuncionarioForm
            pesquisa.ShowDialog()
            If Not String.IsNullOrEmpty(pesquisa.codigo) Then codigoFuncionarioTextBox.Text = pesquisa.codigo
            pesquisa.Dispose()
        Else
            tipoComboBox.Focus()
        End If
    End Sub

    Private Sub integrantesIncluirButton_Click(sender As Object, e As EventArgs) Handles integrantesIncluirButton.Click
        If String.IsNullOrEmpty(codigoFuncionarioTextBox.Text.Trim) Or String.IsNullOrEmpty(descricaoFuncionarioTextBox.Text.Trim) Then
            MsgBox("Campo Funcionário Obrigatório!")
            codigoFuncionarioTextBox.Focus()
            Exit Sub
        End If

        If String.IsNullOrEmpty(tipoComboBox.Text.Trim) Then
            MsgBox("Campo Tipo Obrigatório!")
            tipoComboBox.Focus()
            Exit Sub
        End If

        Dim lista As New List(Of CIPAIntegrante)
        ' The grid's own list is reused, so the rows already shown are kept and the new member is
        ' added to them.
        If Not IsNothing(integrantesGridControl.DataSource) Then lista = integrantesGridControl.DataSource

        ' A member already in the grid is replaced by the one in the fields.
        Me.cipaIntegrante = AlimentaObjetoCipaIntegrante()
        ' Removing by Chapa before adding keeps one entry per Chapa. Including Chapa 15 twice
        ' leaves a single row for 15, with the latest fields, at the end of the list.
        lista.RemoveAll(Function(x) x.Chapa = Me.cipaIntegrante.Chapa)
        lista.Add(Me.cipaIntegrante)

        ' Clearing the source first makes the grid rebind to the same list object, so the added
        ' row appears.
        integrantesGridControl.DataSource = Nothing
        integrantesGridControl.DataSource = lista
        integrantesGridControl.Refresh()

        LimpaObjetoCipaIntegrante()
    End Sub

    Private Sub integrantesGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles integrantesGridView.RowCellClick
        Dim _chapa = integrantesGridView.GetFocusedRowCellValue("Chapa")
        If _chapa Is Nothing Then Exit Sub
        ' This is the same list object the grid shows, so the RemoveAll below changes the grid's
        ' rows directly and RefreshData only redraws them.
        Me.cipaIntegranteList = integrantesGridControl.DataSource

        ' As with the actions, the delete column works only while editing and changes only the
        ' list; the database follows on the next save.
        If e.Column.Name = "colImageDelete" And salvarButton.Enabled = True Then
            If MsgBox("Deseja excluir esse registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Me.cipaIntegranteList.RemoveAll(Function(x) x.Chapa = CInt(_chapa))
                integrantesGridView.RefreshData()
                LimpaObjetoCipaIntegrante()
            End If
            Exit Sub
        End If

        ' Outside the delete column, a click loads the member with that Chapa into the edit
        ' fields. CInt converts the cell value so it can be compared with Chapa.
        CarregarCipaIntegrante(Me.cipaIntegranteList.FirstOrDefault(Function(x) x.Chapa = CInt(_chapa)))
    End Sub

#Region "Teclado e datas"

    ''' <summary>Enter moves to the next field once the current one is filled, as on the actions tab.</summary>
    Private Sub Campo_KeyDown(sender As Object, e As KeyEventArgs) Handles nomeCadastroTextBox.KeyDown, dataEleicaoTextBox.KeyDown,
            dataInicialMandatoTextBox.KeyDown, dataFinalMandatoTextBox.KeyDown, cadastroObservacoesTextBox.KeyDown, dataInicialTreinamentoTextBox.KeyDown,
            dataFinalTreinamentoTextBox.KeyDown, responsavelCapacitorTextBox.KeyDown, dataPrevistaTextBox.KeyDown, acaoObservacoesTextBox.KeyDown
        ' Both conditions are required: the key must be Enter and the field must not be blank.
        If e.KeyCode <> Keys.Enter Or String.IsNullOrEmpty(CType(sender, Control).Text.Trim) Then Exit Sub
        ' descricaoTreinamentoTextBox and dataRealizacaoTextBox appear here only as targets,
        ' because this handler is not attached to them.
        Dim ordem As Control() = {nomeCadastroTextBox, dataEleicaoTextBox, dataInicialMandatoTextBox, dataFinalMandatoTextBox, cadastroObservacoesTextBox,
            dataInicialTreinamentoTextBox, dataFinalTreinamentoTextBox, responsavelCapacitorTextBox, descricaoTreinamentoTextBox,
            dataPrevistaTextBox, acaoObservacoesTextBox, dataRealizacaoTextBox}
        ' Enter in nomeCadastroTextBox (index 0) focuses dataEleicaoTextBox (index 1). The highest
        ' handled index is acaoObservacoesTextBox at 10, which moves to dataRealizacaoTextBox at
        ' 11, so the index plus one stays inside the array.
        ordem(Array.IndexOf(ordem, sender) + 1).Focus()
    End Sub

    Private Sub Data_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataEleicaoTextBox.KeyPress, dataInicialMandatoTextBox.KeyPress,
            dataFinalMandatoTextBox.KeyPress, dataInicialTreinamentoTextBox.KeyPress, dataFinalTreinamentoTextBox.KeyPress, dataInicioIntegranteTextBox.KeyPress,
            dataPrevistaTextBox.KeyPress, dataRealizacaoTextBox.KeyPress
        ' A zero from Utils.SoData rejects the typed character, and Handled = True keeps it out of
        ' the date box.
        If Utils.SoData(sender, Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub dataFinalTreinamentoDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles dataFinalTreinamentoDateTimePicker.ValueChanged
        ' Picking a date overwrites whatever was typed in the text box.
        dataFinalTreinamentoTextBox.Text = dataFinalTreinamentoDateTimePicker.Value.ToString("dd/MM/yyyy")
    End Sub

    Private Sub dataInicioIntegranteDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles dataInicioIntegranteDateTimePicker.ValueChanged
        dataInicioIntegranteTextBox.Text = dataInicioIntegranteDateTimePicker.Value.ToString("dd/MM/yyyy")
    End Sub

    Private Sub dataPrevistaDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles dataPrevistaDateTimePicker.ValueChanged
        dataPrevistaTextBox.Text = dataPrevistaDateTimePicker.Value.ToString("dd/MM/yyyy")
    End Sub

    Private Sub dataRealizacaoDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles dataRealizacaoDateTimePicker.ValueChanged
        dataRealizacaoTextBox.Text = dataRealizacaoDateTimePicker.Value.ToString("dd/MM/yyyy")
    End Sub

#End Region

End Class

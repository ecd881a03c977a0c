Imports Business
Imports Stimulsoft.Report

Partial Public Class LancamentosFixosForm
    Inherits System.Windows.Forms.Form

#Region "Métodos"

    'Verifica se o formulario ja esta aberto
    Public Function VerificaAbertura()
        Return Application.OpenForms.OfType(Of LancamentosFixosForm).Any
    End Function

    Private Sub LancamentosFixosForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area. For example, a working area 1920
        ' wide and a form 800 wide give X = (1920 - 800) / 2 = 560. The "/" result is a Double and
        ' is converted back to Integer when passed to Point.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        ' Abre no funcionário pedido (chapa) ou no último com lançamentos fixos
        If chapa <> 0 Then
            ' When chapa is set, the form opens on that employee's first fixed entry. If the
            ' employee has none, FirstOrDefault yields Nothing and Carregar clears the screen.
            lancamento = (New LancamentoFixoBusiness).GetFuncionario(chapa).FirstOrDefault
        Else
            ' With no chapa, the form opens on the record returned by Getlast. A Nothing result
            ' also makes Carregar clear the screen.
            lancamento = (New LancamentoFixoBusiness).Getlast()
        End If
        Carregar(lancamento)

        ' Starts in browse mode: the edit group is disabled and the grid is enabled until Novo or
        ' Alterar switches to Editar.
        Trava(EnumHelper.Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ' Mostra o funcionário do lançamento, todos os seus lançamentos na grade e o lançamento nos campos
    Public Sub Carregar(ByVal registro As LancamentoFixo)
        ' Resets Funcionario to 0 so the grid is back in per-employee mode. In that mode a row
        ' click loads an entry rather than an employee.
        Funcionario = 0
        ' With no record, the edit group, the employee code and name, and the grid are all
        ' emptied, leaving nothing current on screen.
        If registro Is Nothing Then
            Limpar()
            codigoTextBox.Clear()
            nomeTextBox.Clear()
            lancamentoGridControl.DataSource = Nothing
            Exit Sub
        End If
        codigoTextBox.Text = registro.Codigo
        ' CarregarNome also sets Digito from the employee data. CarregarItem then overwrites
        ' Digito with the entry's own value.
        CarregarNome()
        ' The list is reloaded from the business layer instead of reusing registro. This way the
        ' grid shows every entry of the employee, including one just saved.
        lancamentoList = (New LancamentoFixoBusiness).GetFuncionario(registro.Codigo)
        lancamentoGridControl.DataSource = lancamentoList
        lancamentoGridControl.RefreshDataSource()
        ' FindIndex returns -1 when the item is not in the list, and Math.Max clamps that to the
        ' first row. Example: items 10, 20, 30 with registro.Item 20 give RANDLE 1; item 99 gives
        ' 0.
        RANDLE = Math.Max(0, lancamentoList.FindIndex(Function(x) x.Item = registro.Item))
        lancamentoGridView.FocusedRowHandle = RANDLE
        ' When the list has rows, the fields show the list's copy at RANDLE, so they always match
        ' the focused row even after clamping. An empty list leaves registro itself.
        If lancamentoList.Count > 0 Then registro = lancamentoList(RANDLE)
        CarregarItem(registro)
    End Sub

    Private Sub CarregarItem(ByVal registro As LancamentoFixo)
        ' This entry becomes the current lancamento, which excluir deletes and cancelar tries to
        ' restore.
        lancamento = registro
        Digito = registro.Digito
        codvendesTextBox.Text = registro.Item
        ' Keeps the item code as loaded. An alteration can then tell whether the item changed,
        ' through AlimentaObjeto and the duplicate check in salvar.
        AntigoCODIVENDES = registro.Item
        descricaoItemTextBox.Text = (New ItemBusiness).GetDescricaoDetalhada(registro.Item)
        ' Combo items are matched by prefix: the code plus a space. So Tipo "P" finds "P - ..."
        ' but not "PX ...". No match gives FindString -1, which leaves the combo with no
        ' selection.
        lancamentoComboBox.SelectedIndex = lancamentoComboBox.FindString(Trim(registro.Tipo) & " ")
        baseComboBox.SelectedIndex = baseComboBox.FindString(Trim(registro.Classe) & " ")
        ' FormatNumber writes two decimals with the current culture's separators. AlimentaObjeto
        ' reads the text back with CDec under the same culture.
        valorTextBox.Text = FormatNumber(registro.Valor, 2)
        quantidadeComboBox.Text = If(registro.Quantidade Is Nothing, "", registro.Quantidade.ToString)
        parcelasComboBox.Text = If(registro.Parcelas Is Nothing, "", registro.Parcelas.ToString)
        dataInicioTextBox.Text = If(registro.DataInicio Is Nothing, "", registro.DataInicio.Value.ToString("dd/MM/yyyy"))
        dataFinalTextBox.Text = If(registro.DataFinal Is Nothing, "", registro.DataFinal.Value.ToString("dd/MM/yyyy"))
        ReferenciaItemTextBox.Text = registro.ReferenciaItem
        ContratoConsignadoTextBox.Text = registro.ContratoConsignado
        obsTextBox.Text = registro.Observacao
        codigoDependenteTextBox.Text = If(registro.CodigoDependente Is Nothing, "", registro.CodigoDependente.ToString)
        descricaoDependenteTextBox.Text = If(registro.CodigoDependente Is Nothing, "", (New DependenteBusiness).GetNomeDependente(registro.Codigo, registro.CodigoDependente))
        secaoTextBox.Text = If(registro.Secao Is Nothing, "", registro.Secao.ToString)
        ' The box is checked only when DecimoTerceiro is "N". AlimentaObjeto writes it back as "N"
        ' or "S".
        naoPagaNo13CheckBox.Checked = (Trim(registro.DecimoTerceiro) = "N")
        ' A Pensao of Nothing or 0 shows as blank. The name lookup below is then skipped, because
        ' it depends on this text box being non-empty.
        codigoFuncPagTextBox.Text = If(registro.Pensao Is Nothing OrElse registro.Pensao = 0, "", registro.Pensao.ToString)
        DigPensao = registro.DigPensao
        descricaoPagTextBox.Text = If(codigoFuncPagTextBox.Text = "", "", (New FuncionarioBusiness).GetNome(codigoFuncPagTextBox.Text))
        ' CodigoPensao follows the same rule: zero or Nothing shows as blank and no item
        ' description is fetched.
        codigoItemPagTextBox.Text = If(registro.CodigoPensao Is Nothing OrElse registro.CodigoPensao = 0, "", registro.CodigoPensao.ToString)
        descricaoItemPagTextBox.Text = If(codigoItemPagTextBox.Text = "", "", (New ItemBusiness).GetDescricaoDetalhada(codigoItemPagTextBox.Text))
        ' TipoAto is 1-based and the combo index is 0-based. Values of 0, negative, or above the
        ' item count give -1 (no selection). Example: TipoAto 3 with five items selects index 2.
        idAtoComboBox.SelectedIndex = If(registro.TipoAto > 0 AndAlso registro.TipoAto <= idAtoComboBox.Items.Count, registro.TipoAto - 1, -1)
        numeroTextBox.Text = registro.NroAto
        ' An AnoAto of 0 shows as blank, and Val in AlimentaObjeto turns blank back into 0.
        anoTextBox.Text = If(registro.AnoAto = 0, "", registro.AnoAto.ToString)
        dataTextBox.Text = If(registro.DataAto Is Nothing, "", registro.DataAto.Value.ToString("dd/MM/yyyy"))
    End Sub

    ' Nome e dígito do funcionário digitado; False quando não existe na competência
    Private Function CarregarNome() As Boolean
        ' GetNome is called only for numeric text. The result is read late-bound through NOME and
        ' DIGITO. Nothing or a String result counts as "not found", which clears the name and
        ' returns False.
        Dim dados = If(IsNumeric(codigoTextBox.Text), (New LancamentoFixoBusiness).GetNome(CInt(codigoTextBox.Text)), Nothing)
        If dados Is Nothing OrElse TypeOf dados Is String Then
            nomeTextBox.Clear()
            Return False
        End If
        nomeTextBox.Text = dados.NOME
        Digito = dados.DIGITO
        Return True
    End Function

    ''' <summary>
    ''' Builds a fresh LancamentoFixo from the screen. salvar validates the fields first, so the
    ''' unconditional CDec of the value and CDate of the final date get convertible text.
    ''' </summary>
    Private Function AlimentaObjeto() As LancamentoFixo
        Dim registro As New LancamentoFixo
        registro.Codigo = codigoTextBox.Text
        registro.Digito = Digito
        registro.Item = codvendesTextBox.Text
        ' On alteration, the item code as loaded travels with the record so Update can locate the
        ' stored row even after the item was edited. On a new entry both codes are equal.
        registro.AntigoCODIVENDES = If(operacao = EnumHelper.OperacaoNet.Alteracao, AntigoCODIVENDES, registro.Item)
        ' Only the code before the first space is stored. This is the reverse of the prefix match
        ' in CarregarItem.
        registro.Tipo = Split(lancamentoComboBox.Text, " ")(0)
        registro.Classe = Split(baseComboBox.Text, " ")(0)
        ' Str always uses a period as decimal separator, whatever the culture, and puts a leading
        ' space before non-negative numbers; Trim removes that space.
        registro.Valor = Trim(Str(CDec(valorTextBox.Text)))
        ' Blank or non-numeric optional fields become empty Nullable values rather than zero.
        registro.Quantidade = If(IsNumeric(quantidadeComboBox.Text), CDec(quantidadeComboBox.Text), New Decimal?)
        registro.Parcelas = If(IsNumeric(parcelasComboBox.Text), CDec(parcelasComboBox.Text), New Decimal?)
        registro.DataInicio = If(IsDate(dataInicioTextBox.Text), CDate(dataInicioTextBox.Text), New Date?)
        registro.DataFinal = CDate(dataFinalTextBox.Text)
        registro.ReferenciaItem = ReferenciaItemTextBox.Text
        registro.ContratoConsignado = ContratoConsignadoTextBox.Text
        registro.Observacao = obsTextBox.Text
        registro.CodigoDependente = If(IsNumeric(codigoDependenteTextBox.Text), CInt(codigoDependenteTextBox.Text), New Integer?)
        registro.Secao = If(IsNumeric(secaoTextBox.Text), CInt(secaoTextBox.Text), New Integer?)
        registro.DecimoTerceiro = If(naoPagaNo13CheckBox.Checked, "N", "S")
        ' Blank pension fields are stored as 0, which CarregarItem shows as blank again.
        registro.Pensao = If(IsNumeric(codigoFuncPagTextBox.Text), CInt(codigoFuncPagTextBox.Text), 0)
        registro.DigPensao = DigPensao
        registro.CodigoPensao = If(IsNumeric(codigoItemPagTextBox.Text), CInt(codigoItemPagTextBox.Text), 0)
        ' No selection (index -1) is stored as TipoAto 0.
        registro.TipoAto = idAtoComboBox.SelectedIndex + 1
        registro.NroAto = numeroTextBox.Text
        ' Val reads leading digits and returns 0 for blank text.
        registro.AnoAto = Val(anoTextBox.Text)
        registro.DataAto = If(IsDate(dataTextBox.Text), CDate(dataTextBox.Text), New Date?)
        Return registro
    End Function

    Public Sub Limpar()
        ' Clears only the edit group. The employee code and name lie outside it and callers clear
        ' them separately when needed.
        Utils.Limpar(lancamentoGroupBox, Nothing)
    End Sub

    Private Sub Trava(ByVal estado As EnumHelper.Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' Only Editar enables the edit group and disables the grid, so the focused entry cannot
        ' change in the middle of an edit. Every other state does the reverse.
        Dim editar As Boolean = (estado = EnumHelper.Botoes.Editar)
        lancamentoGroupBox.Enabled = editar
        ' The employee code is editable only while editing a new entry. An alteration keeps the
        ' employee fixed.
        codigoTextBox.ReadOnly = Not (editar And operacao = EnumHelper.OperacaoNet.Novo)
        lancamentoGridControl.Enabled = Not editar
    End Sub

#End Region

#Region "Botões"

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        ' Funcionario = 1 means the grid lists employees and none is current, so code, name and
        ' grid are cleared. Otherwise the new entry defaults to the employee on screen.
        If Funcionario = 1 Then
            codigoTextBox.Clear()
            nomeTextBox.Clear()
            lancamentoGridControl.DataSource = Nothing
        End If
        Trava(EnumHelper.Botoes.Editar)
        Limpar()
        ' After Limpar, both combos default to their first item.
        lancamentoComboBox.SelectedIndex = 0
        baseComboBox.SelectedIndex = 0
        ' Focus goes to the employee code when no employee is shown, otherwise straight to the
        ' item.
        If nomeTextBox.Text = "" Then codigoTextBox.Focus() Else codvendesTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Refuses alteration when no entry is loaded, or when the grid is listing employees.
        If codvendesTextBox.Text = "" Or Funcionario = 1 Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
        codvendesTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Checks run in order and stop at the first failure, focusing that field. CarregarNome
        ' also refreshes Digito for the typed employee before AlimentaObjeto copies it.
        If codigoTextBox.Text = "" OrElse Not CarregarNome() Then
            MsgBox("Campo código do funcionário obrigatório em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        If Not IsNumeric(codvendesTextBox.Text) Then
            MsgBox("Campo Item obrigatório em branco!", MsgBoxStyle.Information)
            codvendesTextBox.Focus()
            Exit Sub
        End If
        If lancamentoComboBox.Text = "" Then
            MsgBox("Campo Lançamento obrigatório em branco!", MsgBoxStyle.Information)
            lancamentoComboBox.Focus()
            Exit Sub
        End If
        If baseComboBox.Text = "" Then
            MsgBox("Campo Base obrigatório em branco!", MsgBoxStyle.Information)
            baseComboBox.Focus()
            Exit Sub
        End If
        If Not IsNumeric(valorTextBox.Text) Then
            MsgBox("Campo Valor obrigatório em branco!", MsgBoxStyle.Information)
            valorTextBox.Focus()
            Exit Sub
        End If
        ' The start date is optional, but it must be a valid date when filled.
        If dataInicioTextBox.Text <> "" And Not IsDate(dataInicioTextBox.Text) Then
            MsgBox("Campo Data Início inválido!", MsgBoxStyle.Information)
            dataInicioTextBox.Focus()
            Exit Sub
        End If
        If Not IsDate(dataFinalTextBox.Text) Then
            MsgBox("Campo Data Final obrigatório em branco!", MsgBoxStyle.Information)
            dataFinalTextBox.Focus()
            Exit Sub
        End If
        ' Runs only when both dates are valid. Example: start 10/05/2024 with final 01/05/2024 is
        ' rejected; equal dates pass.
        If IsDate(dataInicioTextBox.Text) AndAlso CDate(dataFinalTextBox.Text) < CDate(dataInicioTextBox.Text) Then
            MsgBox("Data final não pode ser menor que a data de início!", MsgBoxStyle.Information)
            dataFinalTextBox.Focus()
            Exit Sub
        End If

        Dim negocio As New LancamentoFixoBusiness
        Dim registro As LancamentoFixo = AlimentaObjeto()
        ' The duplicate check runs for a new entry, or for an alteration that changed the item. An
        ' unchanged alteration would otherwise find its own row and be refused.
        If (operacao = EnumHelper.OperacaoNet.Novo Or registro.Item <> registro.AntigoCODIVENDES) AndAlso negocio.VerificaItem(registro.Codigo, registro.Item) > 0 Then
            MsgBox("Item já lançado para este funcionário!", MsgBoxStyle.Information)
            codvendesTextBox.Focus()
            Exit Sub
        End If

        ' Novo inserts; any other operation updates.
        Dim res As Boolean = If(operacao = EnumHelper.OperacaoNet.Novo, negocio.Insert(registro), negocio.Update(registro))
        If res = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        operacao = EnumHelper.OperacaoNet.Nenhum
        ' Reloads from the saved record, so the grid is refreshed from storage and the saved item
        ' is focused.
        Carregar(registro)
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        ' Needs a loaded entry and the grid in per-employee mode.
        If codvendesTextBox.Text = "" Or Funcionario = 1 Or lancamento Is Nothing Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir o lançamento do item " & codvendesTextBox.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim negocio As New LancamentoFixoBusiness
        ' Deletes lancamento, the entry last loaded by CarregarItem, not the current field values.
        If negocio.Delete(lancamento) = False Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Fica no funcionário enquanto ele tiver lançamentos
        Dim restantes = negocio.ListFuncionario(lancamento.Codigo)
        ' While the employee still has entries, the form stays on them and focuses the first
        ' remaining one. Otherwise it moves to Getlast, and a Nothing there clears the screen.
        If restantes IsNot Nothing AndAlso restantes.Count > 0 Then
            Carregar(New LancamentoFixo With {.Codigo = lancamento.Codigo, .Item = restantes(0).Item})
        Else
            Carregar(negocio.Getlast())
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim negocio As New LancamentoFixoBusiness
        ' Restores lancamento only if its item still exists for that employee. A cancelled first
        ' entry, or one whose record is gone, falls back to Getlast.
        If lancamento IsNot Nothing AndAlso negocio.VerificaItem(lancamento.Codigo, lancamento.Item) > 0 Then
            Carregar(lancamento)
        Else
            Carregar(negocio.Getlast())
        End If
        ' The operation is cleared only after reloading, so the form leaves edit mode with stored
        ' data on screen.
        operacao = EnumHelper.OperacaoNet.Nenhum
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New LancamentoFixoBusiness).GetFirst())
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If IsNumeric(codigoTextBox.Text) Then
            ' GetPrevious is keyed on the current employee code. A Nothing result, such as at the
            ' first employee, leaves the screen unchanged.
            Dim registro = (New LancamentoFixoBusiness).GetPrevious(codigoTextBox.Text)
            If registro IsNot Nothing Then Carregar(registro)
        End If
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If IsNumeric(codigoTextBox.Text) Then
            ' GetNext works the same way: a Nothing result at the last employee changes nothing.
            Dim registro = (New LancamentoFixoBusiness).GetNext(codigoTextBox.Text)
            If registro IsNot Nothing Then Carregar(registro)
        End If
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New LancamentoFixoBusiness).Getlast())
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisa As New PesquisaFuncionarioForm
        ' The search dialog receives the current Ano and Mes from [Shared], and the chosen code is
        ' read after the dialog closes.
        pesquisa.Ano = [Shared].Ano
        pesquisa.Mes = [Shared].Mes
        pesquisa.ShowDialog()
        pesquisa.Dispose()
        ' A cancelled search or a non-numeric code does nothing.
        If pesquisa.codigo Is Nothing OrElse Not IsNumeric(pesquisa.codigo) Then Exit Sub
        ' Opens the employee on their first fixed entry. An employee without fixed entries only
        ' gets a message.
        Dim registro = (New LancamentoFixoBusiness).GetFuncionario(CInt(pesquisa.codigo)).FirstOrDefault
        If registro Is Nothing Then
            MsgBox("Nenhum lançamento fixo para o funcionário!", MsgBoxStyle.Information)
        Else
            Carregar(registro)
        End If
    End Sub

    Private Sub buscarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buscarButton.Click
        If idAtoComboBox.Text = "" Then
            MsgBox("Preencha o campo Ato Normativo antes de consultar!", MsgBoxStyle.Information)
            idAtoComboBox.Focus()
            Exit Sub
        End If
        Dim pesquisa As New PesquisaAtoNormativoForm
        ' The ato type passed to the search is the text before the first "-" of the selected combo
        ' item.
        pesquisa.ato = Split(idAtoComboBox.Text, "-")(0)
        pesquisa.ShowDialog()
        pesquisa.Dispose()
        If pesquisa.codigo Is Nothing Then Exit Sub
        Dim ato As AtoNormativo = (New AtoNormativoBusiness).GetAtoNormativo(pesquisa.codigo)
        If ato Is Nothing Then Exit Sub
        ' ato.Tipo is 1-based, like TipoAto in CarregarItem, so 1 is subtracted for the combo
        ' index.
        idAtoComboBox.SelectedIndex = CInt(ato.Tipo) - 1
        numeroTextBox.Text = ato.Numero
        anoTextBox.Text = ato.Ano
        dataTextBox.Text = ato.DataVigencia.ToString("dd/MM/yyyy")
    End Sub

    ' Lista os funcionários com lançamentos fixos na competência; um clique na grade escolhe o funcionário
    Private Sub funcionarioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioButton.Click
        ' The grid now lists employees with fixed entries. Funcionario = 1 changes what a row
        ' click does and blocks Alterar and Excluir until Carregar resets it.
        lancamentoGridControl.DataSource = (New LancamentoFixoBusiness).LancamentoFixoList()
        lancamentoGridControl.RefreshDataSource()
        Funcionario = 1
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_LancamentosFixos.mrt")
        ' Connections stored in the template are cleared, so the report reads only the Firma and
        ' LancamentoFixo data registered below.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
        relatorio.RegData("Firma", (New FirmaBusiness).GetFirma())
        relatorio.RegData("LancamentoFixo", (New LancamentoFixoBusiness).RelatorioList())
        ' The template is compiled after data and variables are set, and only then shown.
        relatorio.Compile()
        relatorio.Show()
    End Sub

#End Region

#Region "Controles"

    Private Sub lancamentoGridView_RowCellClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles lancamentoGridView.RowCellClick
        ' Rows are read as LancamentoFixo in both grid modes. A click on an empty area gives
        ' Nothing and is ignored.
        Dim linha As LancamentoFixo = lancamentoGridView.GetFocusedRow()
        If linha Is Nothing Then Exit Sub
        If Funcionario = 1 Then
            ' In employee mode, a click opens that employee's first entry. Carregar also switches
            ' the grid back to per-employee mode.
            Carregar((New LancamentoFixoBusiness).GetFuncionario(linha.Codigo).FirstOrDefault)
        Else
            ' In per-employee mode, only the fields change. RANDLE follows the focused row.
            RANDLE = lancamentoGridView.FocusedRowHandle
            CarregarItem(linha)
        End If
    End Sub

    Private Sub codigoTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoTextBox.Leave
        ' Runs only while the code is editable, that is, while typing a new entry, and only when
        ' the code is not blank.
        If codigoTextBox.ReadOnly Or codigoTextBox.Text = "" Then Exit Sub
        If CarregarNome() Then
            ' A found employee gets their entries loaded into the grid and the grid returns to
            ' per-employee mode. The fields being typed are left untouched.
            lancamentoList = (New LancamentoFixoBusiness).GetFuncionario(codigoTextBox.Text)
            lancamentoGridControl.DataSource = lancamentoList
            lancamentoGridControl.RefreshDataSource()
            Funcionario = 0
        Else
            MsgBox("Funcionário não encontrado!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub codvendesTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles codvendesTextBox.Leave
        ' Non-numeric item text clears the description instead of calling the lookup.
        descricaoItemTextBox.Text = If(IsNumeric(codvendesTextBox.Text), (New ItemBusiness).GetDescricaoDetalhada(codvendesTextBox.Text), "")
    End Sub

    Private Sub codigoItemPagTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoItemPagTextBox.Leave
        ' Same refresh for the pension item: blank or non-numeric text gives a blank description.
        descricaoItemPagTextBox.Text = If(IsNumeric(codigoItemPagTextBox.Text), (New ItemBusiness).GetDescricaoDetalhada(codigoItemPagTextBox.Text), "")
    End Sub

    Private Sub codigoFuncPagTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoFuncPagTextBox.Leave
        ' Same refresh for the pension employee's name.
        descricaoPagTextBox.Text = If(IsNumeric(codigoFuncPagTextBox.Text), (New FuncionarioBusiness).GetNome(codigoFuncPagTextBox.Text), "")
    End Sub

    Private Sub codigoDependenteTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoDependenteTextBox.Leave
        ' The dependent name needs both the employee and the dependent code to be numeric, since
        ' the lookup is keyed on both.
        descricaoDependenteTextBox.Text = If(IsNumeric(codigoDependenteTextBox.Text) And IsNumeric(codigoTextBox.Text), (New DependenteBusiness).GetNomeDependente(codigoTextBox.Text, codigoDependenteTextBox.Text), "")
    End Sub

    ' Enter passa para o próximo campo
    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown, codvendesTextBox.KeyDown, lancamentoComboBox.KeyDown, baseComboBox.KeyDown, valorTextBox.KeyDown, ReferenciaItemTextBox.KeyDown, dataInicioTextBox.KeyDown, dataFinalTextBox.KeyDown, codigoDependenteTextBox.KeyDown, quantidadeComboBox.KeyDown, parcelasComboBox.KeyDown, ContratoConsignadoTextBox.KeyDown, idAtoComboBox.KeyDown, numeroTextBox.KeyDown, anoTextBox.KeyDown, dataTextBox.KeyDown, codigoFuncPagTextBox.KeyDown, codigoItemPagTextBox.KeyDown, secaoTextBox.KeyDown, naoPagaNo13CheckBox.KeyDown
        ' Enter moves forward to the next tab stop, including nested controls, and wraps around
        ' after the last one.
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub obsTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obsTextBox.KeyDown
        ' Enter in the observation field, the last one, goes to Salvar instead. It only selects
        ' the button and does not click it.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress, codvendesTextBox.KeyPress, codigoDependenteTextBox.KeyPress, anoTextBox.KeyPress, codigoFuncPagTextBox.KeyPress, codigoItemPagTextBox.KeyPress, secaoTextBox.KeyPress
        ' A key is discarded when Utils.SoNumeros returns 0 for its character code.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Datas_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataInicioTextBox.TextChanged, dataFinalTextBox.TextChanged, dataTextBox.TextChanged
        ' The three date boxes share Utils.TextBoxData, which receives the box whose text changed.
        Utils.TextBoxData(sender)
    End Sub

#End Region

End Class

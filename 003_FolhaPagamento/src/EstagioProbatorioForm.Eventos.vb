Imports Business

''' <summary>
''' The probation screen's evaluation register (Resultado tab) over EstagioProbatorioBusiness, the
''' code lookups of the printing and progression tabs, and the toolbar each tab offers.
''' </summary>
Partial Public Class EstagioProbatorioForm

#Region "Abertura e barra"

    ''' <summary>
    ''' Centres the form in the primary screen's working area. For example, a 1920-pixel-wide area
    ''' and an 800-pixel form give a left edge of (1920 - 800) / 2 = 560. It then shows the last
    ''' evaluation and sets the browse state. The tab handler is called by hand because
    ''' SelectedIndexChanged does not fire for the tab that is already selected; passing Nothing
    ''' works because the handler reads only SelectedTab.
    ''' </summary>
    Private Sub EstagioProbatorioForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Carregar((New EstagioProbatorioBusiness).GetLast())
        Trava(Botoes.Inicio)
        tabEstagioProbatorio_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Each button group is visible only while its own tab is selected, so a tab that matches none
    ''' of the three hides every group.
    ''' </summary>
    Private Sub tabEstagioProbatorio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabEstagioProbatorio.SelectedIndexChanged
        ' Each tab shows its own buttons: printing the forms, the evaluation register, the
        ' progression.
        Dim aba = tabEstagioProbatorio.SelectedTab
        For Each b In {imprimirAvaliacaoButton, comprovanteButton}
            b.Visible = aba Is tabEmissao
        Next
        For Each b In {novoButton, alterarButton, salvarButton, excluirButton, cancelarButton, ultimoButton, proximoButton, anteriorButton, primeiroButton, pesquisarButton, imprimirButton}
            b.Visible = aba Is tabResultado
        Next
        For Each b In {buscaFuncionariosButton, aplicaProgressaoButton, limparConsultaButton}
            b.Visible = aba Is TabProgressao
        Next
    End Sub

    ''' <summary>
    ''' Botoes.Editar puts the screen in editing state and any other value puts it in browse state.
    ''' While editing, navigation and register buttons, the grid and the other two tabs are locked,
    ''' so only Save or Cancel leaves the edit.
    ''' </summary>
    Private Sub Trava(botao As Botoes)
        Dim editar As Boolean = (botao = Botoes.Editar)
        For Each b In {novoButton, alterarButton, excluirButton, ultimoButton, proximoButton, anteriorButton, primeiroButton, pesquisarButton, imprimirButton}
            b.Enabled = Not editar
        Next
        salvarButton.Enabled = editar
        cancelarButton.Enabled = editar
        GroupBox2.Enabled = editar
        ' This box is enabled only when editing a new record, so operacao must be set before Trava
        ' is called, as novoButton_Click does. During an alteration it stays locked.
        GroupBox8.Enabled = editar And operacao = OperacaoNet.Novo
        estagioGridControl.Enabled = Not editar
        tabEmissao.Enabled = Not editar
        TabProgressao.Enabled = Not editar
    End Sub

    ''' <summary>Shows an evaluation; the employee's code brings his name and his evaluations.</summary>
    Private Sub Carregar(registro As EstagioProbatorio)
        ' A Nothing record, from an empty table or the end of navigation, leaves both the screen
        ' and estagioProbatorio as they were.
        If registro Is Nothing Then Exit Sub
        ' The shown record is kept so that cancelarButton_Click can restore it.
        estagioProbatorio = registro
        ' Changing the code fires codigoFuncionarioTextBox_TextChanged, which fills the name,
        ' admission date and grid and sets digito from the employee. The next line then overwrites
        ' digito with the record's own value.
        codigoFuncionarioTextBox.Text = registro.Codigo
        digito = registro.Digito
        seqTextBox.Text = registro.Seq
        ' Tipo is stored 1-based: "3" selects index 2. An empty or non-numeric value gives Val 0,
        ' so index -1 and no selection.
        tipoAvaliacaoComboBox.SelectedIndex = CInt(Val(registro.Tipo)) - 1
        dataInicialTextBox.Text = If(registro.DataInicial.HasValue, registro.DataInicial.Value.ToString("dd/MM/yyyy"), "")
        dataFinalTextBox.Text = If(registro.DataFinal.HasValue, registro.DataFinal.Value.ToString("dd/MM/yyyy"), "")
        pontosTextBox.Text = registro.Pontos
        acumuladosTextBox.Text = registro.Acumulados
        ' The grid's rows carry "Sim"/"EXCELENTE", the table "S"/"E".
        promovidoComboBox.SelectedIndex = If(Strings.Left(registro.Promovido & "", 1) = "S", 0, If(Strings.Left(registro.Promovido & "", 1) = "N", 1, -1))
        qtdExcTextBox.Text = registro.QtdExc
        qtdBomTextBox.Text = registro.QtdBom
        qtdRegTextBox.Text = registro.QtdReg
        qtdInsTextBox.Text = registro.QtdIns
        ' Only the first letter of the stored concept is used, so either a letter or a full name
        ' shows the full name.
        conceitoTextBox.Text = NomeConceito(Strings.Left(registro.Conceito & "", 1))
        observacaoTextBox.Text = registro.Observacao
    End Sub

    ''' <summary>
    ''' Turns a concept letter into its name; any other letter, or an empty string, gives "".
    ''' AlimentaObjeto reverses this by taking the first letter of the name.
    ''' </summary>
    Private Shared Function NomeConceito(letra As String) As String
        Select Case letra
            Case "E" : Return "EXCELENTE"
            Case "B" : Return "BOM"
            Case "R" : Return "REGULAR"
            Case "I" : Return "INSATISFATÓRIO"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Builds a new record from the screen's controls, the reverse of Carregar. It feeds insert,
    ''' update, delete and the reload after saving.
    ''' </summary>
    Private Function AlimentaObjeto() As EstagioProbatorio
        Dim registro As New EstagioProbatorio
        registro.Codigo = codigoFuncionarioTextBox.Text
        registro.Digito = digito
        registro.Seq = seqTextBox.Text
        ' Turns the combo index back into the 1-based code: index 2 gives "3", and no selection
        ' (-1) gives "0".
        registro.Tipo = CStr(tipoAvaliacaoComboBox.SelectedIndex + 1)
        ' Keeps the item text from its fifth character on, so the first four characters of the
        ' shown item are not stored.
        registro.Descricao = Mid(tipoAvaliacaoComboBox.Text, 5)
        ' The cast to Date? makes the If produce a nullable. Without it, a non-date would store
        ' the default Date instead of Nothing.
        registro.DataInicial = If(IsDate(dataInicialTextBox.Text), CDate(dataInicialTextBox.Text), CType(Nothing, Date?))
        registro.DataFinal = If(IsDate(dataFinalTextBox.Text), CDate(dataFinalTextBox.Text), CType(Nothing, Date?))
        registro.Pontos = pontosTextBox.Text
        registro.Acumulados = acumuladosTextBox.Text
        ' Stores only the first letter, for example "Sim" becomes "S".
        registro.Promovido = Strings.Left(promovidoComboBox.Text, 1)
        ' "EXCELENTE" becomes "E", and an empty concept stays empty.
        registro.Conceito = Strings.Left(conceitoTextBox.Text, 1)
        registro.QtdExc = qtdExcTextBox.Text
        registro.QtdBom = qtdBomTextBox.Text
        registro.QtdReg = qtdRegTextBox.Text
        registro.QtdIns = qtdInsTextBox.Text
        registro.Observacao = observacaoTextBox.Text
        Return registro
    End Function

    ''' <summary>
    ''' operacao is set before Trava so that the new-record box is enabled. The grid is detached
    ''' because no employee is chosen yet.
    ''' </summary>
    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Utils.Limpar(panelResultadoAvaliacao, Nothing)
        estagioGridControl.DataSource = Nothing
        Trava(Botoes.Editar)
        codigoFuncionarioTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click
        ' Both code and sequence must be filled, which means a record is on screen.
        If codigoFuncionarioTextBox.Text = "" Or seqTextBox.Text = "" Then
            MsgBox("Selecione uma avaliação para alterar!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        tipoAvaliacaoComboBox.Focus()
    End Sub

    ''' <summary>
    ''' Whether the edit was a new record is captured before operacao is reset. For a new record, or
    ''' when nothing was shown before, the panel is cleared and the previous record (or the last
    ''' one) is reloaded. Otherwise the kept record is re-shown, discarding the typed changes.
    ''' </summary>
    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        Dim novo As Boolean = (operacao = OperacaoNet.Novo)
        operacao = OperacaoNet.Nenhum
        If novo Or estagioProbatorio Is Nothing Then
            Utils.Limpar(panelResultadoAvaliacao, Nothing)
            Carregar(If(estagioProbatorio, (New EstagioProbatorioBusiness).GetLast()))
        Else
            Carregar(estagioProbatorio)
        End If
        Trava(Botoes.Inicio)
    End Sub

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        ' Only the first missing field, in screen order, is reported. The employee counts as
        ' present only when the lookup filled his name, not merely when a code was typed.
        Dim falta As String = ""
        If descricaoFuncionarioTextBox.Text = "" Then
            falta = "Funcionário"
        ElseIf tipoAvaliacaoComboBox.SelectedIndex = -1 Then
            falta = "Tipo de Avaliação"
        ElseIf Not IsDate(dataInicialTextBox.Text) Then
            falta = "Data Inicial"
        ElseIf Not IsDate(dataFinalTextBox.Text) Then
            falta = "Data Final"
        ElseIf promovidoComboBox.SelectedIndex = -1 Then
            falta = "Promovido"
        End If
        If falta <> "" Then
            MsgBox("Campo " & falta & " Obrigatório!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' CDate cannot fail here because both dates passed IsDate above.
        If CDate(dataFinalTextBox.Text) < CDate(dataInicialTextBox.Text) Then
            MsgBox("Data final não pode ser menor que a data inicial!", MsgBoxStyle.Information)
            dataFinalTextBox.Focus()
            Exit Sub
        End If
        Dim negocio As New EstagioProbatorioBusiness
        Dim ok As Boolean
        If operacao = OperacaoNet.Novo Then
            ' The sequence is recomputed at save time rather than trusting the preview on screen.
            ' It is GeraSeq's result plus one, with Nothing counting as 0: a result of 4 gives 5,
            ' and no result gives 1.
            seqTextBox.Text = If(negocio.GeraSeq(CInt(codigoFuncionarioTextBox.Text)), 0) + 1
            ' A positive count for this code and sequence stops the insert before anything is
            ' written.
            If negocio.VerificaAvaliacao(codigoFuncionarioTextBox.Text, seqTextBox.Text) > 0 Then
                MsgBox("Avaliação já cadastrada!", MsgBoxStyle.Information)
                Exit Sub
            End If
            ok = negocio.Insert(AlimentaObjeto())
        Else
            ok = negocio.Update(AlimentaObjeto())
        End If
        If Not ok Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        operacao = OperacaoNet.Nenhum
        ' The record is reloaded from the saved screen values so that estagioProbatorio matches
        ' what was stored. The grid is then refreshed to include it.
        Carregar(AlimentaObjeto())
        CarregarGrid()
        Trava(Botoes.Inicio)
    End Sub

    Private Sub excluirButton_Click(sender As Object, e As EventArgs) Handles excluirButton.Click
        If codigoFuncionarioTextBox.Text = "" Or seqTextBox.Text = "" Then
            MsgBox("Selecione uma avaliação para excluir!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' DefaultButton2 makes No the default, so pressing Enter does not delete.
        If MsgBox("Confirma a exclusão da avaliação " & seqTextBox.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub
        If Not (New EstagioProbatorioBusiness).Delete(AlimentaObjeto()) Then
            MsgBox("Erro ao excluir!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Utils.Limpar(panelResultadoAvaliacao, Nothing)
        ' estagioProbatorio is cleared first. If the table is now empty, GetLast returns Nothing,
        ' Carregar leaves it Nothing, and the grid is detached by hand on the next line.
        estagioProbatorio = Nothing
        Carregar((New EstagioProbatorioBusiness).GetLast())
        If estagioProbatorio Is Nothing Then estagioGridControl.DataSource = Nothing
    End Sub

    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        Carregar((New EstagioProbatorioBusiness).GetFirst())
    End Sub

    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        ' Navigation is keyed on the employee code; an empty code becomes 0 through Val. At either
        ' end a Nothing result leaves the screen unchanged.
        Carregar((New EstagioProbatorioBusiness).GetPrevious(CInt(Val(codigoFuncionarioTextBox.Text))))
    End Sub

    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        Carregar((New EstagioProbatorioBusiness).GetNext(CInt(Val(codigoFuncionarioTextBox.Text))))
    End Sub

    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        Carregar((New EstagioProbatorioBusiness).GetLast())
    End Sub

    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click
        Dim pesquisa As New PesquisaFuncionarioForm With {.Ano = [Shared].Ano, .Mes = [Shared].Mes}
        pesquisa.ShowDialog()
        pesquisa.Dispose()
        ' An empty or Nothing code means the dialog closed without a choice, so nothing is loaded.
        If pesquisa.codigo Is Nothing OrElse pesquisa.codigo = "" Then Exit Sub
        Dim registro = (New EstagioProbatorioBusiness).GetEstagioProbatorio(CInt(pesquisa.codigo))
        If registro Is Nothing Then
            MsgBox("Nenhuma avaliação lançada para o funcionário!", MsgBoxStyle.Information)
        Else
            Carregar(registro)
        End If
    End Sub

    ''' <summary>
    ''' Prints estagioProbatorioList, which CarregarGrid fills with the on-screen employee's
    ''' evaluations.
    ''' </summary>
    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        If estagioProbatorioList.Count = 0 Then
            MsgBox("Nenhuma avaliação para imprimir!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim report As New Stimulsoft.Report.StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ResultadoAvaliacao.mrt")
        ' Clearing the report's own connections leaves only the data registered below, "Firma" and
        ' "Avaliacao", plus the two variables. Compile must run before Show.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.Dictionary.Variables("Funcionario").Value = codigoFuncionarioTextBox.Text & " - " & descricaoFuncionarioTextBox.Text
        report.RegData("Firma", (New FirmaBusiness).GetFirma())
        report.RegData("Avaliacao", estagioProbatorioList)
        report.Compile()
        report.Show()
    End Sub

    Private Sub estagioGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles estagioGridView.RowCellClick
        ' Clicks are ignored while a new record or an alteration is under way, so the typed fields
        ' are not overwritten.
        If operacao <> OperacaoNet.Nenhum Then Exit Sub
        Dim linha = TryCast(estagioGridView.GetRow(e.RowHandle), EstagioProbatorio)
        If linha IsNot Nothing Then Carregar(linha)
    End Sub

    Private Sub CarregarGrid()
        ' A Nothing result becomes an empty list, so the Count check in imprimirButton_Click
        ' always has a list to read.
        estagioProbatorioList = If((New EstagioProbatorioBusiness).ListEstagioProbatorio(CInt(Val(codigoFuncionarioTextBox.Text))), New List(Of EstagioProbatorio))
        estagioGridControl.DataSource = estagioProbatorioList
        estagioGridControl.RefreshDataSource()
    End Sub

#End Region

#Region "Campos"

    Private Sub codigoFuncionarioTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoFuncionarioTextBox.TextChanged
        ' An empty code skips the lookup, and an unknown code yields Nothing. Either way the name
        ' and admission date are blanked.
        Dim f = If(codigoFuncionarioTextBox.Text = "", Nothing, (New FuncionarioBusiness).GetFuncionario(codigoFuncionarioTextBox.Text))
        descricaoFuncionarioTextBox.Text = If(f Is Nothing, "", f.Nome)
        admissaoTextBox.Text = If(f Is Nothing OrElse Not f.DataAdmissao.HasValue, "", f.DataAdmissao.Value.ToString("dd/MM/yyyy"))
        ' digito changes only when the employee is found, so an unknown code keeps the previous
        ' value.
        If f IsNot Nothing Then digito = f.Digito
        ' In new mode the next sequence is previewed as it will be saved. GeraSeq is called only
        ' when an employee was found.
        If operacao = OperacaoNet.Novo Then seqTextBox.Text = If(f Is Nothing, "", CStr(If((New EstagioProbatorioBusiness).GeraSeq(CInt(codigoFuncionarioTextBox.Text)), 0) + 1))
        ' Runs on every change of the text, so each typed digit reloads the grid for the code
        ' typed so far.
        CarregarGrid()
    End Sub

    ''' <summary>
    ''' Serves the code boxes of the other tabs. The sender picks both the lookup business and the
    ''' box that receives the description. An empty code clears the description, and appending ""
    ''' turns a Nothing lookup into "".
    ''' </summary>
    Private Sub Descricoes_TextChanged(sender As Object, e As EventArgs) Handles codigoFuncionarioInicialTextBox.TextChanged, codigoFuncionarioFinalTextBox.TextChanged, codigoVinculoTextBox.TextChanged, codigoRHControleTextBox.TextChanged, codigoLocalTrabalhoTextBox.TextChanged, codigoFuncaoTextBox.TextChanged
        Dim caixa As TextBox = CType(sender, TextBox)
        Dim texto As String = ""
        If caixa.Text <> "" Then
            If caixa Is codigoFuncionarioInicialTextBox Or caixa Is codigoFuncionarioFinalTextBox Then
                texto = (New FuncionarioBusiness).GetNome(caixa.Text)
            ElseIf caixa Is codigoVinculoTextBox Then
                texto = (New VinculoBusiness).GetDescricao(caixa.Text)
            ElseIf caixa Is codigoRHControleTextBox Then
                texto = (New RHControleBusiness).GetDescricao(caixa.Text)
            ElseIf caixa Is codigoLocalTrabalhoTextBox Then
                texto = (New LocalTrabalhoBusiness).GetDescricao(caixa.Text)
            Else
                ' Any box not matched above reaches this branch, which serves codigoFuncaoTextBox.
                texto = (New FuncaoBusiness).GetSingle(caixa.Text)
            End If
        End If
        Dim descricao As TextBox = If(caixa Is codigoFuncionarioInicialTextBox, descricaoInicialTextBox, If(caixa Is codigoFuncionarioFinalTextBox, descricaoFinalTextBox, If(caixa Is codigoVinculoTextBox, descricaoVinculoTextBox, If(caixa Is codigoRHControleTextBox, descricaoRHControleTextBox, If(caixa Is codigoLocalTrabalhoTextBox, descricaoLocalTrabalhoTextBox, descricaoFuncaoTextBox)))))
        descricao.Text = texto & ""
    End Sub

    ' Enter on an empty code box opens its search; Enter always moves to the next field.
    Private Sub Codigos_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoFuncionarioTextBox.KeyDown, codigoFuncionarioInicialTextBox.KeyDown, codigoFuncionarioFinalTextBox.KeyDown, codigoVinculoTextBox.KeyDown, codigoRHControleTextBox.KeyDown, codigoLocalTrabalhoTextBox.KeyDown, codigoFuncaoTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim caixa As TextBox = CType(sender, TextBox)
        If caixa.Text = "" Then
            ' The three employee boxes share the employee search. codigoVinculoTextBox has no
            ' search and only moves on.
            If caixa Is codigoFuncionarioTextBox Or caixa Is codigoFuncionarioInicialTextBox Or caixa Is codigoFuncionarioFinalTextBox Then
                Dim pesquisa As New PesquisaFuncionarioForm With {.Ano = [Shared].Ano, .Mes = [Shared].Mes}
                pesquisa.ShowDialog()
                ' Setting the text fires the box's TextChanged handler, which fills its
                ' description.
                caixa.Text = pesquisa.codigo
                pesquisa.Dispose()
            ElseIf caixa Is codigoRHControleTextBox Then
                Dim pesquisa As New PesquisaRhControleForm
                pesquisa.ShowDialog()
                caixa.Text = pesquisa.codigo
                pesquisa.Dispose()
            ElseIf caixa Is codigoLocalTrabalhoTextBox Then
                Dim pesquisa As New PesquisaLocalTrabalhoForm
                pesquisa.ShowDialog()
                caixa.Text = pesquisa.codigo
                pesquisa.Dispose()
            ElseIf caixa Is codigoFuncaoTextBox Then
                Dim pesquisa As New PesquisaFuncaoForm
                pesquisa.ShowDialog()
                caixa.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
        End If
        ' Focus goes from the main code box to the evaluation type, and from the function box to
        ' the employee search button on the toolbar. Every other box moves in tab order.
        If caixa Is codigoFuncionarioTextBox Then
            tipoAvaliacaoComboBox.Focus()
        ElseIf caixa Is codigoFuncaoTextBox Then
            botoesToolStrip.Focus()
            buscaFuncionariosButton.Select()
        Else
            SelectNextControl(caixa, True, True, True, True)
        End If
    End Sub

    Private Sub Numeros_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoFuncionarioTextBox.KeyPress, codigoFuncionarioInicialTextBox.KeyPress, codigoFuncionarioFinalTextBox.KeyPress, codigoVinculoTextBox.KeyPress, codigoRHControleTextBox.KeyPress, codigoLocalTrabalhoTextBox.KeyPress, codigoFuncaoTextBox.KeyPress, qtdExcTextBox.KeyPress, qtdBomTextBox.KeyPress, qtdRegTextBox.KeyPress, qtdInsTextBox.KeyPress, acumuladosTextBox.KeyPress
        ' A zero result from SoNumeros rejects the key, and Handled keeps the character out of the
        ' box.
        If SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub pontosTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles pontosTextBox.KeyPress
        If SoDecimal(Asc(e.KeyChar), sender) = 0 Then e.Handled = True
    End Sub

    Private Sub Datas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataInicialTextBox.KeyPress, dataFinalTextBox.KeyPress, dataTextBox.KeyPress
        If SoData(sender, Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub Valores_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles pontosTextBox.Validating, acumuladosTextBox.Validating
        Dim caixa As TextBox = CType(sender, TextBox)
        ' A blank value is allowed. A non-numeric one cancels validation, which keeps focus in the
        ' box.
        If caixa.Text <> "" And Not IsNumeric(caixa.Text) Then
            MsgBox("Valor inválido!", MsgBoxStyle.Information)
            e.Cancel = True
        End If
    End Sub

    Private Sub Quantidades_TextChanged(sender As Object, e As EventArgs) Handles qtdExcTextBox.TextChanged, qtdBomTextBox.TextChanged, qtdRegTextBox.TextChanged, qtdInsTextBox.TextChanged
        ' The concept is the rating given most often (on a tie, the better one).
        Dim quantidades As Integer() = {CInt(Val(qtdExcTextBox.Text)), CInt(Val(qtdBomTextBox.Text)), CInt(Val(qtdRegTextBox.Text)), CInt(Val(qtdInsTextBox.Text))}
        If quantidades.Max = 0 Then
            conceitoTextBox.Text = ""
        Else
            conceitoTextBox.Text = NomeConceito("EBRI".Substring(Array.IndexOf(quantidades, quantidades.Max), 1))
        End If
    End Sub

    Private Sub Campos_KeyDown(sender As Object, e As KeyEventArgs) Handles tipoAvaliacaoComboBox.KeyDown, dataInicialTextBox.KeyDown, dataFinalTextBox.KeyDown, promovidoComboBox.KeyDown, pontosTextBox.KeyDown, acumuladosTextBox.KeyDown, qtdExcTextBox.KeyDown, qtdBomTextBox.KeyDown, qtdRegTextBox.KeyDown, qtdInsTextBox.KeyDown
        ' Enter moves to the next control in tab order.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub observacaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles observacaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The toolbar takes focus first so that the Save button can be selected.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

#End Region

End Class

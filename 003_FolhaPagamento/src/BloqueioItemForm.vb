Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Items blocked for an employee in the [Shared] period (AFWAI77), with the quantity and the
''' number of instalments they stay blocked.
''' </summary>
Public Class BloqueioItemForm

#Region "Atributos"
    ''' <summary>
    ''' Set by Novo and Alterar, and set back to Nenhum only by Cancelar. Trava, Salvar and
    ''' AlimentaObjeto read it.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' The item row shown in the fields. It is Nothing when the employee has no blocked items,
    ''' which stops Alterar and Excluir. AlimentaObjeto reads its Item as the key before the edit.
    ''' </summary>
    Dim bloqueioAtual As BloqueioItem
#End Region

#Region "Métodos"

    Private Sub BloqueioItemForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Only the employee code of this record is used; Carregar reloads all of that employee's
        ' items.
        Carregar((New BloqueioItemBusiness).Getlast)
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub Carregar(ByVal registro As BloqueioItem)
        ' A Nothing record, as at the end of navigation, leaves the form unchanged.
        If registro IsNot Nothing Then CarregarFuncionario(registro.Codigo)
    End Sub

    ''' <summary>
    ''' Shows the employee's name and blocked items; the first item fills the fields.
    ''' </summary>
    Private Sub CarregarFuncionario(ByVal codigo As Integer)
        ' This assignment fires codigoTextBox_TextChanged, which exits while browsing, so the name
        ' is not looked up twice.
        codigoTextBox.Text = codigo
        nomeTextBox.Text = (New FuncionarioBusiness).GetNome(codigo)
        ' The grid is rebound to this employee's items, and the focused row then fills the item
        ' fields.
        itensGridControl.DataSource = (New BloqueioItemBusiness).GetFuncionario(codigo)
        itensGridControl.Refresh()
        ' With no rows the focused row is Nothing, and CarregarItem clears the item fields and
        ' bloqueioAtual.
        CarregarItem(itensGridView.GetFocusedRow)
    End Sub

    Private Sub CarregarItem(ByVal registro As BloqueioItem)
        ' bloqueioAtual is set before the early exit, so an empty row also clears it.
        bloqueioAtual = registro
        LimparItem()
        If registro Is Nothing Then Exit Sub
        itemTextBox.Text = registro.Item
        descricaoItemTextBox.Text = registro.DescricaoItem
        ' & "" turns a missing quantity into an empty box instead of an error.
        quantidadeTextBox.Text = registro.Quantidade & ""
        parcelaTextBox.Text = registro.Parcela & ""
    End Sub

    Private Sub itensGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles itensGridView.FocusedRowChanged
        ' The row is followed only while browsing, so a focus change during editing cannot
        ' overwrite typed values.
        If Not salvarButton.Enabled Then CarregarItem(itensGridView.GetFocusedRow)
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        Dim editar As Boolean = (estado = Botoes.Editar)
        ' The employee is chosen for a new block only; the grid is locked while editing.
        codigoTextBox.ReadOnly = editar And operacao = OperacaoNet.Alteracao
        pesquisaFuncionarioButton.Enabled = Not codigoTextBox.ReadOnly
        ' The grid is disabled while editing, so the focused row, and with it bloqueioAtual, stays
        ' the one being altered.
        itensGridControl.Enabled = Not editar
        For Each c As TextBox In New TextBox() {itemTextBox, quantidadeTextBox, parcelaTextBox}
            c.ReadOnly = Not editar
        Next
        pesquisaItemButton.Enabled = editar
    End Sub

    ''' <summary>
    ''' Clears only the item fields; the employee and the grid stay.
    ''' </summary>
    Private Sub LimparItem()
        For Each c As TextBox In New TextBox() {itemTextBox, descricaoItemTextBox, quantidadeTextBox, parcelaTextBox}
            c.Clear()
        Next
    End Sub

    Private Sub Limpar()
        codigoTextBox.Clear()
        nomeTextBox.Clear()
        itensGridControl.DataSource = Nothing
        LimparItem()
    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        LimparItem()
        ' The employee on screen is kept, so a new item is added to them unless no code is shown.
        If codigoTextBox.Text = "" Then codigoTextBox.Focus() Else itemTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If bloqueioAtual Is Nothing Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        itemTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Funcionário obrigatorio em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        ' An empty name means the employee lookup found nobody for the code.
        If nomeTextBox.Text = "" Then
            MsgBox("Funcionário não cadastrado!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        If itemTextBox.Text = "" Then
            MsgBox("Campo Item obrigatorio em branco!", MsgBoxStyle.Information)
            itemTextBox.Focus()
            Exit Sub
        End If
        ' The description is filled only when itemTextBox_TextChanged finds the item, so an empty
        ' one means an unknown code.
        If descricaoItemTextBox.Text = "" Then
            MsgBox("Item não cadastrado!", MsgBoxStyle.Information)
            itemTextBox.Focus()
            Exit Sub
        End If

        Dim negocio As New BloqueioItemBusiness
        Dim registro As BloqueioItem = AlimentaObjeto()
        ' An item is blocked once per employee.
        If (operacao = OperacaoNet.Novo Or registro.Item <> registro.AntigoCODIVENDES) AndAlso negocio.VerificaItem(registro.Codigo, registro.Item) > 0 Then
            MsgBox("Item já bloqueado para este funcionário!", MsgBoxStyle.Information)
            itemTextBox.Focus()
            Exit Sub
        End If
        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            resultado = negocio.Insert(registro)
        Else
            resultado = negocio.Update(registro)
        End If
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(Botoes.Inicio)
            ' The list is reloaded so the saved row appears in the grid, and the focused row fills
            ' the fields again.
            CarregarFuncionario(registro.Codigo)
        End If
    End Sub

    Private Function AlimentaObjeto() As BloqueioItem
        Dim registro As New BloqueioItem
        ' CInt throws on text that is not numeric. Salvar has already made sure the code and item
        ' are filled.
        registro.Codigo = CInt(codigoTextBox.Text)
        registro.Nome = nomeTextBox.Text
        registro.Item = CInt(itemTextBox.Text)
        ' For an alteration this keeps the item as it was loaded. For a new block it equals the
        ' new item, so Salvar can tell whether the code changed.
        registro.AntigoCODIVENDES = If(operacao = OperacaoNet.Alteracao And bloqueioAtual IsNot Nothing, bloqueioAtual.Item, registro.Item)
        ' An empty quantity or instalment leaves the property at its default.
        If quantidadeTextBox.Text <> "" Then registro.Quantidade = CInt(quantidadeTextBox.Text)
        If parcelaTextBox.Text <> "" Then registro.Parcela = CInt(parcelaTextBox.Text)
        Dim funcionario As Funcionario = (New FuncionarioBusiness).GetFuncionario(codigoTextBox.Text)
        ' Val on the digit text gives 0 when the digit is missing or not numeric. An unknown
        ' employee leaves Digito unset.
        If funcionario IsNot Nothing Then registro.Digito = Val(funcionario.Digito & "")
        Return registro
    End Function

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If bloqueioAtual Is Nothing Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The row object exactly as loaded is deleted, not one rebuilt from the boxes.
        If Not (New BloqueioItemBusiness).Delete(bloqueioAtual) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' The employee's list is reloaded so the deleted row disappears and the next focused
            ' row is shown.
            CarregarFuncionario(bloqueioAtual.Codigo)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        operacao = OperacaoNet.Nenhum
        Trava(Botoes.Inicio)
        ' If the code is numeric, the current employee is reloaded and the typed changes are
        ' discarded. Otherwise the form falls back to the newest block.
        If IsNumeric(codigoTextBox.Text) Then
            CarregarFuncionario(CInt(codigoTextBox.Text))
        Else
            Limpar()
            Carregar((New BloqueioItemBusiness).Getlast)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both search buttons. While editing it only sets the code, and TextChanged
    ''' fills the name. While browsing it opens the employee at once.
    ''' </summary>
    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click, pesquisaFuncionarioButton.Click
        Dim pesquisaForm As New PesquisaFuncionarioForm
        pesquisaForm.ShowDialog()
        If pesquisaForm.codigo IsNot Nothing AndAlso IsNumeric(pesquisaForm.codigo) Then
            If salvarButton.Enabled Then
                codigoTextBox.Text = pesquisaForm.codigo
            Else
                CarregarFuncionario(CInt(pesquisaForm.codigo))
            End If
        End If
        ' ShowDialog does not dispose the dialog, so it is disposed here.
        pesquisaForm.Dispose()
    End Sub

    Private Sub codigoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoTextBox.TextChanged
        ' While a new block is typed the name follows the code.
        If codigoTextBox.ReadOnly Or Not salvarButton.Enabled Then Exit Sub
        ' Text that is not numeric blanks the name instead of querying.
        nomeTextBox.Text = If(IsNumeric(codigoTextBox.Text), (New FuncionarioBusiness).GetNome(codigoTextBox.Text), "")
    End Sub

    Private Sub codigoTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoTextBox.Validated
        ' A code typed while browsing opens that employee.
        If Not salvarButton.Enabled And IsNumeric(codigoTextBox.Text) Then CarregarFuncionario(CInt(codigoTextBox.Text))
    End Sub

    Private Sub pesquisaItemButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisaItemButton.Click
        Dim pesquisaItem As New PesquisaItemForm
        pesquisaItem.ShowDialog()
        If pesquisaItem.codigo IsNot Nothing Then
            itemTextBox.Text = pesquisaItem.codigo
        End If
        pesquisaItem.Dispose()
    End Sub

    Private Sub itemTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemTextBox.TextChanged
        ' A read-only box means browsing, when CarregarItem has already filled the description.
        If itemTextBox.ReadOnly Then Exit Sub
        Dim item = If(itemTextBox.Text = "", Nothing, (New BloqueioItemBusiness).GetDescricaoItem(itemTextBox.Text))
        ' A String result is treated as not found, like Nothing. Otherwise the box shows the code,
        ' then the description, for example "15 - " followed by the item text.
        descricaoItemTextBox.Text = If(item Is Nothing OrElse TypeOf item Is String, "", itemTextBox.Text & " - " & item.Descricao)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New BloqueioItemBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' GetPrevious and GetNext take the employee code. A Nothing at either end leaves the form
        ' unchanged because Carregar ignores it.
        If IsNumeric(codigoTextBox.Text) Then Carregar((New BloqueioItemBusiness).GetPrevious(CInt(codigoTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If IsNumeric(codigoTextBox.Text) Then Carregar((New BloqueioItemBusiness).GetNext(CInt(codigoTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New BloqueioItemBusiness).Getlast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        ' The list comes by employee, or by item description when asked.
        Dim alfabetica As Boolean = MsgBox("Ordenar por descrição do item?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes
        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_BloqueioItem.mrt")
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
        relatorio.RegData("Firma", (New FirmaBusiness).GetFirma)
        ' The block list comes sorted for the report in one of two ways, picked by the answer
        ' above.
        relatorio.RegData("BloqueioItem", If(alfabetica, (New BloqueioItemBusiness).ListRelatorioAlf, (New BloqueioItemBusiness).ListRelatorio))
        ' The report's employee source is filled from BloqueioItemBusiness.List.
        relatorio.RegData("Funcionario", (New BloqueioItemBusiness).List)
        ' Compile has to come after all RegData calls and before Show.
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress, itemTextBox.KeyPress, quantidadeTextBox.KeyPress, parcelaTextBox.KeyPress
        ' A zero from Utils.SoNumeros rejects the key, and Handled drops the character.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown, itemTextBox.KeyDown, quantidadeTextBox.KeyDown, parcelaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the last field, the instalment box, moves the focus to Salvar so the next
            ' Enter can save.
            If sender Is parcelaTextBox Then
                botoesToolStrip.Focus()
                salvarButton.Select()
            Else
                ' Other fields pass the focus forward in tab order, to tab stops only, searching
                ' nested controls and wrapping at the end.
                SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub BloqueioItemForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        ' Focus is set again here because Load runs before the form is visible.
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True whenever any BloqueioItemForm is open, including the calling one.
        If Application.OpenForms.OfType(Of BloqueioItemForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

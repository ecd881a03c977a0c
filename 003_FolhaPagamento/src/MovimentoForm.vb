Imports Business
Imports EnumHelper

''' <summary>
''' The payroll periods (Movimento) of a year and month: lists them, records a new one or changes
''' its dates, closes one and reopens it through MovimentoReaberturaForm, which asks the reason.
''' </summary>
Public Class MovimentoForm

    ''' <summary>
    ''' operacao is Nenhum while browsing and Novo or Alteracao while editing. salvarButton reads it
    ''' to choose Insert or Update, and the grid's focus handler loads rows only while it is Nenhum.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' The row last loaded into the fields. Alterar, Encerrar, Reabrir and the Update in Salvar all
    ''' take their keys from it.
    ''' </summary>
    Dim movimentoAtual As Movimento

    Function VerificaAbertura()
        Return Application.OpenForms.OfType(Of MovimentoForm)().Any
    End Function

    Private Sub MovimentoForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Dim negocio As New MovimentoBusiness
        ' AlteraTableEncerrado runs on every load, before the years are read.
        negocio.AlteraTableEncerrado()
        Dim anos As List(Of String) = negocio.ExercicoList()
        ' When no years come back, or the current year is missing, the current year is added so
        ' the combo can always select it.
        If anos Is Nothing OrElse anos.Count = 0 Then anos = New List(Of String) From {CStr(Ano)}
        If Not anos.Contains(CStr(Ano)) Then anos.Add(CStr(Ano))
        anoComboBox.DataSource = anos
        For m = 1 To 12
            mesComboBox.Items.Add(m)
        Next
        ' Listar runs from the SelectedIndexChanged handlers and exits while either combo has no
        ' selection. The grid is filled once both the year and the month are set.
        anoComboBox.SelectedItem = CStr(Ano)
        ' The month combo holds Integers, so the selection takes effect only when [Shared].Mes
        ' matches one of those items.
        mesComboBox.SelectedItem = [Shared].Mes
        ' Trava(Inicio) also resets operacao to Nenhum.
        Trava(Botoes.Inicio)
    End Sub

    Private Sub Listar()
        If anoComboBox.SelectedItem Is Nothing OrElse mesComboBox.SelectedItem Is Nothing Then Exit Sub
        ' The month goes into the filter clause as text, while the year is passed as its own
        ' argument.
        movimentoGridControl.DataSource = New MovimentoBusiness().Movimento(anoComboBox.SelectedItem, " AND E.MES = " & mesComboBox.SelectedItem & " ", "")
        ' After rebinding, the focused row is shown in the fields. An empty month gives Nothing,
        ' which clears them.
        Carregar(movimentoGridView.GetFocusedRow())
    End Sub

    Private Sub competencia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles anoComboBox.SelectedIndexChanged, mesComboBox.SelectedIndexChanged
        Listar()
    End Sub

    Private Sub movimentoGridView_FocusedRowChanged(sender As Object, e As EventArgs) Handles movimentoGridView.FocusedRowChanged
        ' Keeps the grid from overwriting the fields while a record is being edited.
        If operacao = OperacaoNet.Nenhum Then Carregar(movimentoGridView.GetFocusedRow())
    End Sub

    Private Sub Carregar(ByVal registro As Movimento)
        movimentoAtual = registro
        If registro Is Nothing Then
            Limpar()
        Else
            ' A missing date is shown as an empty box rather than as a default date.
            fechamentoTextBox.Text = If(registro.Fechamento.HasValue, registro.Fechamento.Value.ToString("dd/MM/yyyy"), "")
            pagamentoTextBox.Text = If(registro.Pagamento.HasValue, registro.Pagamento.Value.ToString("dd/MM/yyyy"), "")
            naturezaTextBox.Text = registro.Natureza
            ' The portal flag is read as checked for "1" or "True". AlimentaObjeto always writes
            ' "1" or "0".
            portalCheckBox.Checked = registro.PortalTransparencia = "1" OrElse registro.PortalTransparencia = "True"
        End If
    End Sub

    Private Sub Limpar()
        fechamentoTextBox.Clear()
        pagamentoTextBox.Clear()
        naturezaTextBox.Clear()
        portalCheckBox.Checked = False
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, Nothing, Nothing)
        ' The fields are read-only only in Inicio, and the check box is enabled only in Editar.
        ' The grid is enabled only in Inicio, so the row cannot change in the middle of an edit.
        fechamentoTextBox.ReadOnly = estado = Botoes.Inicio
        pagamentoTextBox.ReadOnly = estado = Botoes.Inicio
        naturezaTextBox.ReadOnly = estado = Botoes.Inicio
        portalCheckBox.Enabled = estado = Botoes.Editar
        movimentoGridControl.Enabled = estado = Botoes.Inicio
        If estado = Botoes.Inicio Then operacao = OperacaoNet.Nenhum
    End Sub

    Private Function AlimentaObjeto() As Movimento
        Dim registro As New Movimento
        ' salvarButton checks IsDate on both boxes before calling this, so CDate receives valid
        ' dates here.
        registro.Fechamento = CDate(fechamentoTextBox.Text)
        registro.Pagamento = CDate(pagamentoTextBox.Text)
        registro.Natureza = naturezaTextBox.Text
        registro.PortalTransparencia = If(portalCheckBox.Checked, "1", "0")
        Return registro
    End Function

    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        ' Limpar runs after Trava. The fields are empty, but movimentoAtual still holds the row
        ' that was focused.
        Limpar()
        fechamentoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click
        If movimentoAtual Is Nothing Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            fechamentoTextBox.Focus()
        End If
    End Sub

    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        Trava(Botoes.Inicio)
        ' Cancel reloads the focused row and discards whatever was typed.
        Carregar(movimentoGridView.GetFocusedRow())
    End Sub

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        If Not IsDate(fechamentoTextBox.Text) Then
            MsgBox("Campo Fechamento obrigatorio inválido!", MsgBoxStyle.Information)
            fechamentoTextBox.Focus()
        ElseIf Not IsDate(pagamentoTextBox.Text) Then
            MsgBox("Campo Pagamento obrigatorio inválido!", MsgBoxStyle.Information)
            pagamentoTextBox.Focus()
        Else
            Dim negocio As New MovimentoBusiness
            Dim registro As Movimento = AlimentaObjeto()
            Dim resultado As Boolean
            If operacao = OperacaoNet.Novo Then
                ' A new movement with the same closing date, payment date and nature as an
                ' existing one is refused. A change is saved without this check.
                If negocio.VerificaCodigo(Nothing, registro.Fechamento, registro.Pagamento, registro.Natureza) > 0 Then
                    MsgBox("Movimento já cadastrado!", MsgBoxStyle.Information)
                    Exit Sub
                End If
                resultado = negocio.Insert(registro)
            Else
                ' The change is keyed by the row loaded before editing, so the ID, movement, year
                ' and month come from movimentoAtual, not from the fields.
                resultado = negocio.Update(registro, movimentoAtual.ID, movimentoAtual.Movimento, movimentoAtual.Ano, movimentoAtual.Mes)
            End If
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' On success the form returns to browsing and the list is rebuilt for the selected
                ' year and month.
                Trava(Botoes.Inicio)
                Listar()
            End If
        End If
    End Sub

    Private Sub encerrarButton_Click(sender As Object, e As EventArgs) Handles encerrarButton.Click
        If movimentoAtual Is Nothing Then Exit Sub
        ' "S" marks a closed movement. The result of UpdateEncerramento is not checked, and the
        ' list is reloaded either way.
        If movimentoAtual.Encerrado = "S" Then
            MsgBox("Movimento já encerrado!", MsgBoxStyle.Information)
        ElseIf MsgBox("Deseja realmente encerrar o movimento?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Call New MovimentoBusiness().UpdateEncerramento(movimentoAtual.ID, movimentoAtual.Movimento, movimentoAtual.Ano, movimentoAtual.Mes, "S")
            Listar()
        End If
    End Sub

    Private Sub reabrirButton_Click(sender As Object, e As EventArgs) Handles reabrirButton.Click
        If movimentoAtual Is Nothing Then Exit Sub
        If movimentoAtual.Encerrado <> "S" Then
            MsgBox("Movimento não está encerrado!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The dialog receives the movement ID. Its verifica flag, read after it closes, decides
        ' whether the reopening is written as "N".
        Dim reabertura As New MovimentoReaberturaForm
        reabertura.codigo = movimentoAtual.ID
        reabertura.ShowDialog()
        If reabertura.verifica Then
            Call New MovimentoBusiness().UpdateReabrir(movimentoAtual.ID, movimentoAtual.Movimento, movimentoAtual.Ano, movimentoAtual.Mes, "N")
            Listar()
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        reabertura.Dispose()
    End Sub

    Private Sub MovimentoForm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Enter moves the focus to the next tab stop after the active control.
        If e.KeyCode = Keys.Enter Then SelectNextControl(ActiveControl, True, True, True, True)
    End Sub

    Private Sub data_KeyPress(sender As Object, e As KeyPressEventArgs) Handles fechamentoTextBox.KeyPress, pagamentoTextBox.KeyPress
        Dim caixa As TextBox = sender
        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then e.Handled = True
        ' A slash is added after the 2nd and 5th characters, but not for backspace (8) or a
        ' rejected key. Typing 1, 5, 0 gives "15", then "15/" is formed before the 0 lands at the
        ' end, giving "15/0".
        If ((Len(caixa.Text) = 2) Or (Len(caixa.Text) = 5)) And (keyAscii <> 8) And Not e.Handled Then
            caixa.Text = caixa.Text & "/"
            caixa.SelectionStart = Len(caixa.Text) + 1
        End If
    End Sub
End Class

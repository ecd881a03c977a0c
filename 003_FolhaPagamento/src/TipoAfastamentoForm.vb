''' <summary>
''' Edits TipoAfastamento records one at a time through Business.TipoAfastamentoBusiness, with
''' insert, update, delete, search, first/previous/next/last navigation and a printed report.
''' Carregar copies a record into the controls and AlimentaObjeto builds a record back from them, so
''' both must keep the same field mapping, including the 1-based stored values against the 0-based
''' combo indexes. The operacao field is set by the Novo and Alterar buttons and then read by Trava,
''' Salvar and Cancelar to choose between the code box being editable or not, insert or update, and
''' which record to reload. Enter-key handlers move focus through the fields in a fixed order across
''' a flyout panel and the tabs, ending on the save button.
''' </summary>
Public Class TipoAfastamentoForm
    ''' <summary>
    ''' Holds the current edit mode. Only the Novo and Alterar buttons change it, and a save or
    ''' cancel does not reset it.
    ''' </summary>
    Dim operacao As New EnumHelper.OperacaoNet
    ''' <summary>
    ''' Form-level record, written only by the search handler. The other handlers use locals of the
    ''' same name that shadow it.
    ''' </summary>
    Dim tipoAfastamento As Business.TipoAfastamento
    ''' <summary>
    ''' Counts clicks on the incidence button. Its parity decides whether the next click shows or
    ''' hides the flyout.
    ''' </summary>
    Private Click As Integer = 0

    ''' <summary>
    ''' Returns whether any TipoAfastamentoForm instance is in Application.OpenForms. Once shown,
    ''' the instance making the call counts too.
    ''' </summary>
    Public Function VerificaAbertura()
        Dim acharForm = Application.OpenForms.OfType(Of TipoAfastamentoForm).Any
        If acharForm = True Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub TipoAfastamentoForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area. For example, a 1920-pixel-wide
        ' area and an 800-pixel form give X = (1920 - 800) / 2 = 560.
        Location = New System.Drawing.Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        Dim objetoBusiness As New Business.TipoAfastamentoBusiness
        ' Opens on the last record. If GetLast returns Nothing, Carregar leaves the controls as
        ' the designer set them.
        Dim ultimo As Business.TipoAfastamento = objetoBusiness.GetLast

        Carregar(ultimo)

        Trava(EnumHelper.Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Does nothing when given Nothing, so a navigation call that finds no record keeps the current
    ''' screen. Stored option values are 1-based and the combos are 0-based, so stored FERIAS 2
    ''' selects index 1. A value of 0 or Nothing gives index -1, which is no selection.
    ''' </summary>
    Sub Carregar(ByVal tipoAfastamento As Business.TipoAfastamento)
        If Not tipoAfastamento Is Nothing Then
            codigoTextBox.Text = tipoAfastamento.Codigo
            descricaoTextBox.Text = tipoAfastamento.Motivo
            raisTextBox.Text = tipoAfastamento.CodMotRais
            sefipTextBox.Text = tipoAfastamento.CodMotSefip
            eSocialTextBox.Text = tipoAfastamento.CodMotESocial
            feriasComboBox.SelectedIndex = tipoAfastamento.FERIAS - 1
            licenciaPremioComboBox.SelectedIndex = tipoAfastamento.LICENCIAPREMIO - 1
            decimoTerceiroComboBox.SelectedIndex = tipoAfastamento.DECIMOTERCEIRO - 1
            tempoServicoComboBox.SelectedIndex = tipoAfastamento.TEMPOSERVICO - 1
            If tipoAfastamento.PROGRESSAO = True Then progressaoCheckBox.Checked = True Else progressaoCheckBox.Checked = False
            situacaoComboBox.SelectedIndex = tipoAfastamento.Situacao - 1
            If tipoAfastamento.NaoCalculo = True Then nãoDeduzCheckBox.Checked = True Else nãoDeduzCheckBox.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Utils.Trava sets the toolbar and frame state for the given button set. This method then
    ''' decides whether the code box can be edited.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)

        If botoes = EnumHelper.Botoes.Editar Then
            ' The code is editable only for a new record. While altering, it stays read-only
            ' because Cancelar and Update locate the record by that code.
            If operacao = EnumHelper.OperacaoNet.Novo Then
                codigoTextBox.ReadOnly = False
                codigoTextBox.BackColor = Color.White
            ElseIf operacao = EnumHelper.OperacaoNet.Alteracao Then
                codigoTextBox.ReadOnly = True
                codigoTextBox.BackColor = SystemColors.Info
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches to edit mode before clearing, so the freshly cleared controls are the ones the user
    ''' types into. The suggested code is then written after the clear, so the clear does not wipe
    ''' it.
    ''' </summary>
    Private Sub novoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)

        Utils.Limpar(principalPanel, Nothing)
        Limpar()

        Dim objetoBusiness As New Business.TipoAfastamentoBusiness
        Dim novoCodigo As Nullable(Of Integer) = objetoBusiness.GeraCodigo

        ' GeraCodigo may return Nothing, and then the suggestion starts at 1. Otherwise it is that
        ' value plus one, so 7 gives 8. Salvar still checks the code against existing records
        ' before inserting.
        If novoCodigo Is Nothing Then
            novoCodigo = 1
        Else
            novoCodigo += 1
        End If

        codigoTextBox.Text = novoCodigo

        descricaoTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Clears the four incidence combos.
    ''' </summary>
    Private Sub Limpar()
        feriasComboBox.SelectedIndex = -1
        licenciaPremioComboBox.SelectedIndex = -1
        decimoTerceiroComboBox.SelectedIndex = -1
        tempoServicoComboBox.SelectedIndex = -1
    End Sub

    Private Sub classificacaoComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles classificacaoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete empties the selection. Enter jumps straight to the save button.
                classificacaoComboBox.SelectedIndex = -1
            Case Keys.Enter
                botoesToolStrip.Focus()
                salvarButton.Select()
        End Select

    End Sub

    ''' <summary>
    ''' Only changes the mode. The controls keep the loaded values, and the code box becomes
    ''' read-only.
    ''' </summary>
    Private Sub alterarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles alterarButton.Click
        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
    End Sub

    Private Sub excluirButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles excluirButton.Click
        ' Any answer other than No proceeds to delete.
        Dim opcao As MsgBoxResult = MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)

        If opcao = MsgBoxResult.No Then Exit Sub

        ' The record to delete is built from what is on screen, so any unsaved edits in the
        ' controls travel with it.
        Dim tipoAfastamento As Business.TipoAfastamento = AlimentaObjeto()

        Dim objetoBusiness As New Business.TipoAfastamentoBusiness
        Dim resultado As Boolean = objetoBusiness.Delete(tipoAfastamento)

        If resultado = False Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After a successful delete the screen shows the last record. On failure the deleted
            ' record stays displayed.
            tipoAfastamento = (New Business.TipoAfastamentoBusiness).GetLast
            Carregar(tipoAfastamento)
        End If
    End Sub

    ''' <summary>
    ''' Builds a record from the controls. Empty text fields and unselected combos are stored as
    ''' Nothing instead of "" or 0. A combo at index -1 gives -1 + 1 = 0 and so stores Nothing,
    ''' while index 2 stores 3.
    ''' </summary>
    Public Function AlimentaObjeto() As Business.TipoAfastamento
        Dim tipoAfastamento As New Business.TipoAfastamento

        tipoAfastamento.Codigo = codigoTextBox.Text
        tipoAfastamento.Motivo = descricaoTextBox.Text

        ' The reason-code boxes may already have been cleared by Salvar when no description was
        ' found for them.
        If raisTextBox.Text = "" Then tipoAfastamento.CodMotRais = Nothing Else tipoAfastamento.CodMotRais = raisTextBox.Text
        If sefipTextBox.Text = "" Then tipoAfastamento.CodMotSefip = Nothing Else tipoAfastamento.CodMotSefip = sefipTextBox.Text
        If eSocialTextBox.Text = "" Then tipoAfastamento.CodMotESocial = Nothing Else tipoAfastamento.CodMotESocial = eSocialTextBox.Text

        If feriasComboBox.SelectedIndex + 1 = 0 Then tipoAfastamento.FERIAS = Nothing Else tipoAfastamento.FERIAS = feriasComboBox.SelectedIndex + 1
        If licenciaPremioComboBox.SelectedIndex + 1 = 0 Then tipoAfastamento.LICENCIAPREMIO = Nothing Else tipoAfastamento.LICENCIAPREMIO = licenciaPremioComboBox.SelectedIndex + 1
        If decimoTerceiroComboBox.SelectedIndex + 1 = 0 Then tipoAfastamento.DECIMOTERCEIRO = Nothing Else tipoAfastamento.DECIMOTERCEIRO = decimoTerceiroComboBox.SelectedIndex + 1
        If tempoServicoComboBox.SelectedIndex + 1 = 0 Then tipoAfastamento.TEMPOSERVICO = Nothing Else tipoAfastamento.TEMPOSERVICO = tempoServicoComboBox.SelectedIndex + 1
        If progressaoCheckBox.Checked = True Then tipoAfastamento.PROGRESSAO = True Else tipoAfastamento.PROGRESSAO = False
        If situacaoComboBox.SelectedIndex + 1 = 0 Then tipoAfastamento.Situacao = Nothing Else tipoAfastamento.Situacao = situacaoComboBox.SelectedIndex + 1

        If nãoDeduzCheckBox.Checked = True Then tipoAfastamento.NaoCalculo = True Else tipoAfastamento.NaoCalculo = False

        Return tipoAfastamento
    End Function

    Private Sub cancelarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cancelarButton.Click
        Dim tipoAfastamento As New Business.TipoAfastamento

        ' A new record that is cancelled has nothing to reload, so the last record is shown. When
        ' altering, the record is reread by its code, which discards the unsaved edits.
        If operacao = EnumHelper.OperacaoNet.Novo Then
            Dim objetoBusiness As New Business.TipoAfastamentoBusiness
            tipoAfastamento = objetoBusiness.GetLast
        Else
            Dim objetoBusiness As New Business.TipoAfastamentoBusiness
            tipoAfastamento = objetoBusiness.GetTipoAfastamento(codigoTextBox.Text)
        End If

        FlyoutPanel1.HideBeakForm()
        Carregar(tipoAfastamento)
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub salvarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles salvarButton.Click
        ' Code and description are required. Each failed check returns focus to the missing field
        ' and leaves the form in edit mode.
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Código obrigatório em branco", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If

        If descricaoTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatorio em branco!", MsgBoxStyle.Information)
            descricaoTextBox.Focus()
            Exit Sub
        End If

        ' An empty description box means the description lookup found nothing for the typed code.
        ' Clearing the code then saves Nothing for that reason code, and the clear triggers
        ' TextChanged again.
        If raisDescricaoTextBox.Text = "" Then raisTextBox.Clear()
        If sefipDescricaoTextBox.Text = "" Then sefipTextBox.Clear()
        If eSocialDescricaoTextBox.Text = "" Then eSocialTextBox.Clear()

        Dim tipoAfastamento As Business.TipoAfastamento = AlimentaObjeto()

        Dim resultado As Boolean

        If operacao = EnumHelper.OperacaoNet.Novo Then
            Dim objetoBusiness As New Business.TipoAfastamentoBusiness
            ' Only inserts check for a duplicate code. A result above 0 means the code already
            ' exists, and the save stops with focus on the code box.
            Dim resultadoCodigo As Integer = objetoBusiness.VerificaCodigo(codigoTextBox.Text)

            If resultadoCodigo > 0 Then
                MsgBox("Código Já existente!", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                Exit Sub
            End If

            resultado = (New Business.TipoAfastamentoBusiness).Insert(tipoAfastamento)
        Else
            Dim objetoBusiness As New Business.TipoAfastamentoBusiness
            resultado = objetoBusiness.Update(tipoAfastamento)
        End If

        ' The flyout is hidden whatever the outcome. On failure the form stays in edit mode so the
        ' user can correct the data and retry.
        FlyoutPanel1.HideBeakForm()

        If resultado = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(EnumHelper.Botoes.Inicio)
        End If
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pesquisarButton.Click
        Dim tela As New PesquisaTipoAfastamento
        ' The dialog result is ignored. Only tela.Codigo matters, and Nothing there means no
        ' selection, which leaves the screen unchanged.
        Dim resultado As DialogResult = tela.ShowDialog

        If Not tela.Codigo Is Nothing Then
            Dim objeto As New Business.TipoAfastamentoBusiness
            tipoAfastamento = objeto.GetTipoAfastamento(tela.Codigo)
            Carregar(tipoAfastamento)
        End If
        tela.Dispose()
    End Sub

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress

        ' Utils.SoNumeros returns 0 for a key it rejects. Marking the event handled then drops
        ' that character from the code box.
        Dim key As Short = Asc(e.KeyChar)

        key = Utils.SoNumeros(key, "")

        If key = 0 Then e.Handled = True

    End Sub

    Private Sub imprimirButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles imprimirButton.Click
        Dim objReport As New Stimulsoft.Report.StiReport()

        ' Lists every record plus the Firma data for the report header, regardless of what is on
        ' screen.
        Dim list As List(Of Business.TipoAfastamento) = (New Business.TipoAfastamentoBusiness).List
        Dim firma As Business.Firma = (New Business.FirmaBusiness).GetFirma

        objReport.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_TipoAfastamento.mrt")

        ' Removes the template's own database connections so that only the objects registered
        ' below feed the report. The names "Firma", "TipoAfastamento" and the "usuario" variable
        ' must match those used in the template.
        objReport.Dictionary.Databases.Clear()
        objReport.Dictionary.Variables.Item("usuario").Value = Business.Shared.Usuario
        objReport.RegData("Firma", firma)
        objReport.RegData("TipoAfastamento", list)
        objReport.Compile()
        objReport.Show()
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles primeiroButton.Click
        Dim tipoAfastamento As Business.TipoAfastamento
        Dim objetoBusiness As New Business.TipoAfastamentoBusiness
        tipoAfastamento = objetoBusiness.GetFirst
        Carregar(tipoAfastamento)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles anteriorButton.Click
        ' Previous and next navigation need a displayed code to move from. With an empty code box
        ' nothing happens.
        If codigoTextBox.Text = "" Then Exit Sub
        Dim tipoAfastamento As Business.TipoAfastamento
        Dim objetoBusiness As New Business.TipoAfastamentoBusiness
        tipoAfastamento = objetoBusiness.GetPrevious(codigoTextBox.Text)
        Carregar(tipoAfastamento)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim tipoAfastamento As Business.TipoAfastamento
        Dim objetoBusiness As New Business.TipoAfastamentoBusiness
        tipoAfastamento = objetoBusiness.GetNext(codigoTextBox.Text)
        Carregar(tipoAfastamento)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ultimoButton.Click
        Dim tipoAfastamento As Business.TipoAfastamento
        Dim objetoBusiness As New Business.TipoAfastamentoBusiness
        tipoAfastamento = objetoBusiness.GetLast
        Carregar(tipoAfastamento)
    End Sub

    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            descricaoTextBox.Focus()
        End If
    End Sub

    Private Sub descricaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Opens the incidence flyout before focusing its first combo, so focus lands on a
            ' visible control.
            principalFlyoutPanel.FlyoutPanel.ShowPopup()
            feriasComboBox.Focus()
        End If
    End Sub

    Private Sub TipoAfastamentoForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Focus set during Load runs before the form is visible, so it is repeated here once the
        ' form has been shown.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub FlyoutPanel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FlyoutPanel1.KeyDown
        If e.KeyCode = Keys.Escape Then
            FlyoutPanel1.HideBeakForm()
        End If
    End Sub

    Private Sub incidenciaButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles incidenciaButton.Click
        ' An even count shows the flyout and an odd count hides it. Counts 0, 1, 2 show, hide,
        ' show. Hiding with Escape or Enter elsewhere does not change the count.
        If Click Mod 2 Then
            FlyoutPanel1.HideBeakForm()
        Else
            principalFlyoutPanel.FlyoutPanel.ShowPopup()

        End If
        Click += 1

    End Sub

    Private Sub TipoAfastamentoForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            FlyoutPanel1.HideBeakForm()
        End If
    End Sub

    Private Sub principalFrame_KeyDown(sender As Object, e As KeyEventArgs) Handles principalFrame.KeyDown
        If e.KeyCode = Keys.Escape Then
            FlyoutPanel1.HideBeakForm()
        End If
    End Sub

    Private Sub raisTextBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles raisTextBox.TextChanged
        Dim nomeMotivo As New Business.RaisCodMotBusiness
        ' Looks up the description on every text change, including the Clear in Salvar and codes
        ' set by the search dialog. Salvar relies on the description box being empty when the
        ' lookup finds nothing.
        raisDescricaoTextBox.Text = nomeMotivo.GetSingle(raisTextBox.Text)
    End Sub

    Private Sub raisTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles raisTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty box opens the search dialog. Putting its code into the box fires
            ' TextChanged, which fills in the description.
            If raisTextBox.Text = "" Then
                Dim tela As New PesquisaRaisCodMotForm
                Dim resultado As DialogResult = tela.ShowDialog
                raisTextBox.Text = tela.codigo
                tela.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ' Tabs are counted from the end, so this targets the fourth tab from the last. SEFIP
            ' and eSocial target the third and second from the last, and situação the last one.
            ' Adding a tab after them shifts every target.
            TabControl.SelectTab(TabControl.TabCount - 3)
            sefipTextBox.Focus()
        End If
    End Sub

    Private Sub raisTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles raisTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)

        key = Utils.SoNumeros(key, "")

        If key = 0 Then e.Handled = True
    End Sub

    Private Sub sefipTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sefipTextBox.TextChanged
        Dim nomeMotivo As New Business.SefipCodMotBusiness
        sefipDescricaoTextBox.Text = nomeMotivo.GetSingle(sefipTextBox.Text)
    End Sub

    Private Sub sefipTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sefipTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If sefipTextBox.Text = "" Then
                Dim tela As New PesquisaSefipCodMotForm
                Dim resultado As DialogResult = tela.ShowDialog
                sefipTextBox.Text = tela.codigo
                tela.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            TabControl.SelectTab(TabControl.TabCount - 2)
            eSocialTextBox.Focus()
        End If
    End Sub

    Private Sub eSocialTextBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles eSocialTextBox.TextChanged
        Dim nomeMotivo As New Business.ESocialCodMotBusiness
        eSocialDescricaoTextBox.Text = nomeMotivo.GetSingle(eSocialTextBox.Text)
    End Sub

    Private Sub eSocialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles eSocialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If eSocialTextBox.Text = "" Then
                Dim tela As New PesquisaESocialCodMotForm
                Dim resultado As DialogResult = tela.ShowDialog
                eSocialTextBox.Text = tela.codigo
                tela.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            TabControl.SelectTab(TabControl.TabCount - 1)
            situacaoComboBox.Focus()
        End If
    End Sub

    Private Sub eSocialTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles eSocialTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)

        key = Utils.SoNumeros(key, "")

        If key = 0 Then e.Handled = True
    End Sub

    Private Sub feriasComboBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles feriasComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete clears the selection through the late-bound sender, so the field saves as
                ' Nothing. The same pattern repeats in the other incidence and situação combos.
                sender.selectedindex = -1
            Case Keys.Enter
                licenciaPremioComboBox.Focus()
        End Select
    End Sub

    Private Sub licenciaPremioComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles licenciaPremioComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                sender.selectedindex = -1
            Case Keys.Enter
                decimoTerceiroComboBox.Focus()
        End Select
    End Sub

    Private Sub decimoTerceiroComboBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles decimoTerceiroComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                sender.selectedindex = -1
            Case Keys.Enter
                tempoServicoComboBox.Focus()
        End Select
    End Sub

    Private Sub tempoServicoComboBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tempoServicoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                sender.selectedindex = -1
            Case Keys.Enter
                ' Leaving the last incidence combo closes the flyout and moves on to the RAIS code
                ' on its tab.
                FlyoutPanel1.HideBeakForm()
                TabControl.SelectTab(TabControl.TabCount - 4)
                raisTextBox.Focus()
        End Select
    End Sub

    Private Sub situacaoComboBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles situacaoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                sender.selectedindex = -1
            Case Keys.Enter
                ' Situação is the last field in the Enter order, so Enter here hands focus to the
                ' save button.
                botoesToolStrip.Focus()
                salvarButton.Select()
        End Select
    End Sub
End Class

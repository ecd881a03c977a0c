Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Variable entries of one employee in the [Shared] period: M (monthly, AFTAI10), D (13th salary,
''' AFTWI10) or REC (termination, MOVREC). The launcher opens it with TipoCalc "" (monthly) and
''' CalculoRescisaoForm with "REC"; chapa selects the employee opened on.
''' </summary>
Public Class LancamentosVariaveisForm

#Region "Atributos"
    ''' <summary>
    ''' Empty on entry means monthly and is replaced by "M" in Load. The same value is passed to
    ''' every business call, so the grid, navigation, duplicate check, insert, update, delete and
    ''' report all work on one kind of entry.
    ''' </summary>
    Public TipoCalc As String = ""
    ''' <summary>
    ''' When nonzero at Load, that employee is opened directly. When zero, the form opens on the
    ''' record Getlast returns for the kind.
    ''' </summary>
    Public chapa As Integer
    ''' <summary>
    ''' Set to Novo or Alteracao by the buttons before Trava(Botoes.Editar) is called. Trava resets
    ''' it to Nenhum whenever it leaves edit state, and salvar and AlimentaObjeto branch on it.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' The entry whose values fill the lower fields. Only CarregarItem sets it, and it is Nothing
    ''' when the employee has no entries. Alterar and excluir refuse to run without it, and
    ''' AlimentaObjeto reads the old item code, Digito and CodTab from it.
    ''' </summary>
    Dim lancamentoAtual As LancamentosVariaveis
#End Region

#Region "Métodos"

    Private Sub LancamentosVariaveisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centers on the working area: a working height of 1040 and a form height of 600 give Y =
        ' 220.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Defaulting happens before the title is built and before any business call, so "" never
        ' reaches the business layer.
        If TipoCalc = "" Then TipoCalc = "M"
        Text = "Lançamentos Variáveis - " & If(TipoCalc = "D", "13º Salário", If(TipoCalc = "REC", "Rescisão", "Mensal")) & " [LancamentosVariaveisForm]"
        ' Termination entries carry no competence range.
        competenciaIniTextBox.Enabled = (TipoCalc <> "REC")
        competenciaFimTextBox.Enabled = (TipoCalc <> "REC")

        If chapa <> 0 Then
            CarregarFuncionario(chapa)
        Else
            ' Carregar ignores a Nothing result or one with Codigo 0, so with no entries at all
            ' the fields stay empty.
            Carregar((New LancamentosVariaveisBusiness).Getlast(TipoCalc))
        End If
        ' Starts in browse state, which also resets operacao to Nenhum.
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub Carregar(ByVal registro As LancamentosVariaveis)
        ' A missing record or code 0 leaves the screen as it was, which is what the navigation
        ' buttons get at either end.
        If registro IsNot Nothing AndAlso registro.Codigo <> 0 Then CarregarFuncionario(registro.Codigo)
    End Sub

    ''' <summary>
    ''' Shows the employee's name and entries; the first entry fills the fields.
    ''' </summary>
    Private Sub CarregarFuncionario(ByVal codigo As Integer)
        codigoTextBox.Text = codigo
        nomeTextBox.Text = (New FuncionarioBusiness).GetNome(codigo)
        ' Rebinding the grid replaces the whole list, so this is also how saves, deletes and
        ' cancels refresh the screen.
        lancamentosGridControl.DataSource = (New LancamentosVariaveisBusiness).GetFuncionario(codigo, TipoCalc)
        lancamentosGridControl.Refresh()
        ' Fills the fields from whatever row the grid focuses after binding. An employee with no
        ' entries gives Nothing, which clears the fields and lancamentoAtual.
        CarregarItem(lancamentosGridView.GetFocusedRow)
    End Sub

    Private Sub CarregarItem(ByVal registro As LancamentosVariaveis)
        ' Assigned before the early exit so that an empty row also clears the current entry.
        lancamentoAtual = registro
        LimparItem()
        If registro Is Nothing Then Exit Sub
        itemTextBox.Text = registro.Item
        descricaoItemTextBox.Text = registro.DescricaoItem
        horasTextBox.Text = registro.Horas
        valorTextBox.Text = registro.Valor
        ' Shown as MM/yyyy, the same shape salvar validates and AlimentaObjeto parses by prefixing
        ' "01/".
        If registro.CompetenciaIni.HasValue Then competenciaIniTextBox.Text = registro.CompetenciaIni.Value.ToString("MM/yyyy")
        If registro.CompetenciaFim.HasValue Then competenciaFimTextBox.Text = registro.CompetenciaFim.Value.ToString("MM/yyyy")
        observacaoTextBox.Text = registro.Observacao
    End Sub

    Private Sub lancamentosGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles lancamentosGridView.FocusedRowChanged
        ' Only while browsing. In edit state the save button is enabled and typed values are not
        ' overwritten by a focus change.
        If Not salvarButton.Enabled Then CarregarItem(lancamentosGridView.GetFocusedRow)
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        ' The handlers elsewhere treat salvarButton.Enabled as the "editing" flag.
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        Dim editar As Boolean = (estado = Botoes.Editar)
        ' The employee is chosen for a new entry only; the grid is locked while editing.
        codigoTextBox.ReadOnly = editar And operacao = OperacaoNet.Alteracao
        pesquisaFuncionarioButton.Enabled = Not codigoTextBox.ReadOnly
        lancamentosGridControl.Enabled = Not editar
        ' descricaoItemTextBox is left out because itemTextBox_TextChanged fills it from the item
        ' code.
        For Each c As TextBox In New TextBox() {itemTextBox, horasTextBox, valorTextBox, competenciaIniTextBox, competenciaFimTextBox, observacaoTextBox}
            c.ReadOnly = Not editar
        Next
        pesquisaItemButton.Enabled = editar
        If Not editar Then operacao = OperacaoNet.Nenhum
    End Sub

    Private Sub LimparItem()
        For Each c As TextBox In New TextBox() {itemTextBox, descricaoItemTextBox, horasTextBox, valorTextBox, competenciaIniTextBox, competenciaFimTextBox, observacaoTextBox}
            c.Clear()
        Next
    End Sub

    Private Sub Limpar()
        codigoTextBox.Clear()
        nomeTextBox.Clear()
        lancamentosGridControl.DataSource = Nothing
        LimparItem()
    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        ' Only the entry fields are cleared, so a new entry goes to the employee already shown
        ' unless another code is typed.
        LimparItem()
        If codigoTextBox.Text = "" Then codigoTextBox.Focus() Else itemTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' An alteration needs a loaded entry to take the old item code, Digito and CodTab from.
        If lancamentoAtual Is Nothing Then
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
        ' The name is filled by codigoTextBox_TextChanged, so an empty name means the code did not
        ' match any employee.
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
        ' An empty description means itemTextBox_TextChanged found no item for the code.
        If descricaoItemTextBox.Text = "" Then
            MsgBox("Item não cadastrado!", MsgBoxStyle.Information)
            itemTextBox.Focus()
            Exit Sub
        End If
        ' Either field is enough, because the empty one is stored as "0" by AlimentaObjeto.
        If horasTextBox.Text = "" And valorTextBox.Text = "" Then
            MsgBox("Campo Horas ou Valor obrigatorio em branco!", MsgBoxStyle.Information)
            horasTextBox.Focus()
            Exit Sub
        End If
        For Each c As TextBox In New TextBox() {competenciaIniTextBox, competenciaFimTextBox}
            ' The "01/" prefix turns MM/AAAA into a full date on day 1. Empty competences are
            ' allowed; any other shape that does not parse is refused.
            If c.Text <> "" And Not IsDate("01/" & c.Text) Then
                MsgBox("Competência inválida! Informe MM/AAAA.", MsgBoxStyle.Information)
                c.Focus()
                Exit Sub
            End If
        Next

        Dim negocio As New LancamentosVariaveisBusiness
        Dim registro As LancamentosVariaveis = AlimentaObjeto()
        ' A new item, or a changed item code, must not repeat one the employee already has.
        If operacao = OperacaoNet.Novo Or registro.Item <> registro.AntigoCODIVENDES Then
            Dim existe As Integer
            ' Each kind has its own existence check, matching the table the entries are kept in.
            If TipoCalc = "D" Then
                existe = negocio.VerificaVariaveis13CodItem(registro.Codigo, registro.Item)
            ElseIf TipoCalc = "REC" Then
                existe = negocio.VerificaVariaveisRECCodItem(registro.Codigo, registro.Item)
            Else
                existe = negocio.VerificaVariaveisCodItem(registro.Codigo, registro.Item)
            End If
            ' Any positive count blocks the save.
            If existe > 0 Then
                MsgBox("Item já lançado para este funcionário!", MsgBoxStyle.Information)
                itemTextBox.Focus()
                Exit Sub
            End If
        End If

        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            ' The first Insert passes no year or month. The repeat loop below passes them
            ' explicitly.
            resultado = negocio.Insert(registro, TipoCalc)
            ' An entry with a competence range is repeated in each later month up to its end.
            If resultado And registro.CompetenciaFim.HasValue Then
                ' Starts one month after the Ano/Mes period. With period month 3 and an end of 06
                ' in the same year, months 4, 5 and 6 are inserted. Because CompetenciaFim is day
                ' 1, the end month itself passes the <= test, and the first failed insert stops
                ' the loop.
                Dim competencia As Date = DateSerial(Ano, Mes, 1).AddMonths(1)
                While resultado And competencia <= registro.CompetenciaFim.Value
                    resultado = negocio.Insert(registro, TipoCalc, competencia.Year, competencia.Month)
                    competencia = competencia.AddMonths(1)
                End While
            End If
        Else
            ' The record carries the previous item code in AntigoCODIVENDES alongside the new one.
            resultado = negocio.Update(registro, TipoCalc)
        End If
        ' On failure the form stays in edit state with the typed values, so the user can retry.
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(Botoes.Inicio)
            CarregarFuncionario(registro.Codigo)
        End If
    End Sub

    Private Function AlimentaObjeto() As LancamentosVariaveis
        Dim registro As New LancamentosVariaveis
        ' CInt is reached only after salvar has rejected an empty code and item.
        registro.Codigo = CInt(codigoTextBox.Text)
        registro.Nome = nomeTextBox.Text
        registro.Item = CInt(itemTextBox.Text)
        registro.AntigoCODIVENDES = If(lancamentoAtual Is Nothing, registro.Item, lancamentoAtual.Item)
        If operacao = OperacaoNet.Novo Then registro.AntigoCODIVENDES = registro.Item
        ' Amounts are stored with a dot, whatever separator was typed.
        registro.Horas = Trim(Str(Val(Replace(horasTextBox.Text, ",", "."))))
        registro.Valor = Trim(Str(Val(Replace(valorTextBox.Text, ",", "."))))
        If competenciaIniTextBox.Text <> "" Then registro.CompetenciaIni = CDate("01/" & competenciaIniTextBox.Text)
        If competenciaFimTextBox.Text <> "" Then registro.CompetenciaFim = CDate("01/" & competenciaFimTextBox.Text)
        ' The CompInicial/CompFinal pair mirrors the competence dates; excluir sets it the same
        ' way before deleting.
        registro.CompInicial = registro.CompetenciaIni
        registro.CompFinal = registro.CompetenciaFim
        registro.Observacao = observacaoTextBox.Text
        ' An alteration keeps the existing entry's Digito and CodTab. Otherwise Digito comes from
        ' the employee record, and Val of Digito & "" turns a missing digit into 0.
        If lancamentoAtual IsNot Nothing And operacao = OperacaoNet.Alteracao Then
            registro.Digito = lancamentoAtual.Digito
            registro.CodTab = lancamentoAtual.CodTab
        Else
            Dim funcionario As Funcionario = (New FuncionarioBusiness).GetFuncionario(codigoTextBox.Text)
            If funcionario IsNot Nothing Then registro.Digito = Val(funcionario.Digito & "")
        End If
        Return registro
    End Function

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If lancamentoAtual Is Nothing Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim registro As LancamentosVariaveis = lancamentoAtual
        registro.CompInicial = registro.CompetenciaIni
        registro.CompFinal = registro.CompetenciaFim
        Dim negocio As New LancamentosVariaveisBusiness
        Dim resultado As Boolean
        ' An entry with a competence range may be removed from the open months that follow too.
        If TipoCalc <> "REC" AndAlso registro.CompetenciaIni.HasValue AndAlso registro.CompetenciaFim.HasValue AndAlso
            MsgBox("Excluir também das competências seguintes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            resultado = negocio.DeleteCompetenciaNaoEncerradas(registro, TipoCalc)
        Else
            resultado = negocio.Delete(registro, TipoCalc)
        End If
        If Not resultado Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' The form stays in browse state, and reloading focuses the first remaining entry or
            ' clears the fields.
            CarregarFuncionario(registro.Codigo)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' Leaving edit state first lets the reload below replace the typed values with the stored
        ' ones. A non-numeric code clears everything and falls back to the last record.
        Trava(Botoes.Inicio)
        If IsNumeric(codigoTextBox.Text) Then
            CarregarFuncionario(CInt(codigoTextBox.Text))
        Else
            Limpar()
            Carregar((New LancamentosVariaveisBusiness).Getlast(TipoCalc))
        End If
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click, pesquisaFuncionarioButton.Click
        Dim pesquisaForm As New PesquisaFuncionarioForm
        pesquisaForm.TipoCalc = TipoCalc
        pesquisaForm.ShowDialog()
        ' A Nothing or non-numeric code means the search was closed without a choice.
        If pesquisaForm.codigo IsNot Nothing AndAlso IsNumeric(pesquisaForm.codigo) Then
            ' In edit state only the code is set, and codigoTextBox_TextChanged fills the name. In
            ' browse state the employee is loaded at once.
            If salvarButton.Enabled Then
                codigoTextBox.Text = pesquisaForm.codigo
            Else
                CarregarFuncionario(CInt(pesquisaForm.codigo))
            End If
        End If
        pesquisaForm.Dispose()
    End Sub

    Private Sub codigoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoTextBox.TextChanged
        ' While a new entry is typed the name follows the code.
        If codigoTextBox.ReadOnly Or Not salvarButton.Enabled Then Exit Sub
        ' A non-numeric code clears the name, which then blocks salvar.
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
        ' CarregarItem sets the code while the field is read-only, so loading an entry takes the
        ' description from the record instead of looking it up.
        If itemTextBox.ReadOnly Then Exit Sub
        Dim item = If(itemTextBox.Text = "", Nothing, (New BloqueioItemBusiness).GetDescricaoItem(itemTextBox.Text))
        ' A Nothing or String result counts as not found and leaves the description empty, which
        ' blocks salvar. A found item shows as "code - Descricao".
        descricaoItemTextBox.Text = If(item Is Nothing OrElse TypeOf item Is String, "", itemTextBox.Text & " - " & item.Descricao)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New LancamentosVariaveisBusiness).GetFirst(TipoCalc))
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Previous and next are taken relative to the employee code on screen, so they do nothing
        ' while the code is empty or not numeric.
        If IsNumeric(codigoTextBox.Text) Then Carregar((New LancamentosVariaveisBusiness).GetPrevious(CInt(codigoTextBox.Text), TipoCalc))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If IsNumeric(codigoTextBox.Text) Then Carregar((New LancamentosVariaveisBusiness).GetNext(CInt(codigoTextBox.Text), TipoCalc))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New LancamentosVariaveisBusiness).Getlast(TipoCalc))
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_LancamentosVariaveis.mrt")
        ' Removes the report's own connections, so it reads only the data registered below.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
        relatorio.RegData("Firma", (New FirmaBusiness).GetFirma)
        ' Lists every entry of the current kind, not only the employee on screen.
        relatorio.RegData("LancamentosVariaveis", (New LancamentosVariaveisBusiness).List(TipoCalc))
        ' The report must be compiled after the data and variable are set and before it is shown.
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress, itemTextBox.KeyPress, competenciaIniTextBox.KeyPress, competenciaFimTextBox.KeyPress
        ' Code and item pass no extra allowed character; the competence fields pass "/". A zero
        ' result cancels the key.
        If Utils.SoNumeros(Asc(e.KeyChar), If(sender Is codigoTextBox Or sender Is itemTextBox, "", "/")) = 0 Then e.Handled = True
    End Sub

    Private Sub Valores_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles horasTextBox.KeyPress, valorTextBox.KeyPress
        ' A zero result from Utils.SoDecimal cancels the key.
        If Utils.SoDecimal(Asc(e.KeyChar), sender) = 0 Then e.Handled = True
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown, itemTextBox.KeyDown, horasTextBox.KeyDown, valorTextBox.KeyDown, competenciaIniTextBox.KeyDown, competenciaFimTextBox.KeyDown, observacaoTextBox.KeyDown
        ' Enter moves through the fields in tab order, and from the last field, observacao, it
        ' goes to the save button.
        If e.KeyCode = Keys.Enter Then
            If sender Is observacaoTextBox Then
                botoesToolStrip.Focus()
                salvarButton.Select()
            Else
                SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub LancamentosVariaveisForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the focus set in Load, which may not hold before the form is visible.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True whenever any instance is open, including the one this is called on.
        If Application.OpenForms.OfType(Of LancamentosVariaveisForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

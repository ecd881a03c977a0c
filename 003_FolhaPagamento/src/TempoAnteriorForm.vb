Imports Business
Imports EnumHelper

''' <summary>
''' Periods an employee served before this admission (TempoAnterior). Codigo, set by the launcher
''' or by FPPE45, selects the employee; each period is one row of the grid.
''' </summary>
Public Class TempoAnteriorForm

#Region "Atributos"
    Public Codigo As Integer
    Dim operacao As OperacaoNet
    Dim tempoAtual As TempoAnterior
#End Region

#Region "Métodos"

    ''' <summary>
    ''' Centres the form on the primary screen's working area, shows the employee's code and name,
    ''' then fills the grid and the detail fields and puts the buttons in their initial state.
    ''' </summary>
    Private Sub TempoAnteriorForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Codigo must be set before the form loads, because it is the only key used here for the
        ' name lookup, the grid and the totals.
        codigoTextBox.Text = Codigo
        nomeTextBox.Text = (New FuncionarioBusiness).GetNome(Codigo)
        CarregaGrid()
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub CarregaGrid()
        Dim negocio As New TempoAnteriorBusiness
        ' The grid lists every period of the employee, while the edit fields show only one record
        ' at a time.
        tempoGridControl.DataSource = negocio.ListTempoAnterior(Codigo)
        tempoGridControl.Refresh()
        ' Days by regime, as the actuarial export counts them.
        Dim total As TempoAnterior = negocio.TempoAnteriorList(Codigo)
        ' Appending "" turns a null total into "", and Val("") gives 0, so a missing regime total
        ' shows as 0 instead of failing. The label is left blank when no total comes back.
        totalLabel.Text = If(total Is Nothing, "", "Dias RGPS: " & Val(total.TempoContribuicaoAntRGPS & "") & "   Dias RPPS: " & Val(total.TempoContribuicaoAntRPPSMunicipal & ""))
        ' After a reload the detail is re-read by the focused row's Id, so the fields match what
        ' is stored. When the grid is empty, Carregar(Nothing) just clears them.
        Dim linha As TempoAnterior = tempoGridView.GetFocusedRow
        Carregar(If(linha Is Nothing, Nothing, negocio.GetTempoAnterior(linha.Id)))
    End Sub

    Private Sub Carregar(ByVal registro As TempoAnterior)
        ' tempoAtual is set before anything else, so Alterar, Excluir and the Id kept on save
        ' always act on the record now on screen. It becomes Nothing when no row is focused.
        tempoAtual = registro
        Limpar()
        If registro Is Nothing Then Exit Sub
        If registro.Inicio.HasValue Then inicioTextBox.Text = registro.Inicio.Value.ToString("dd/MM/yyyy")
        If registro.Fim.HasValue Then fimTextBox.Text = registro.Fim.Value.ToString("dd/MM/yyyy")
        anoTextBox.Text = registro.Ano & ""
        mesTextBox.Text = registro.Mes & ""
        diaTextBox.Text = registro.Dia & ""
        matriculaTextBox.Text = registro.Matricula & ""
        ' Only Previdencia values 0 to 3 map to a combo entry; anything else leaves the combo
        ' blank. A blank combo is saved as 0, so such a record reads back with the first entry
        ' selected.
        previdenciaComboBox.SelectedIndex = If(registro.Previdencia.HasValue AndAlso registro.Previdencia >= 0 AndAlso registro.Previdencia <= 3, registro.Previdencia.Value, -1)
        cnpjTextBox.Text = registro.CNPJ
        quinquenioCheckBox.Checked = registro.Quinquenio.GetValueOrDefault
        sextaParteCheckBox.Checked = registro.SextaParte.GetValueOrDefault
        faixaSalarialCheckBox.Checked = registro.FaixaSalarial.GetValueOrDefault
        observacaoTextBox.Text = registro.Observacao
    End Sub

    Private Sub tempoGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles tempoGridView.FocusedRowChanged
        Dim linha As TempoAnterior = tempoGridView.GetFocusedRow
        ' Reloads only while the save button is disabled, so typed values are not replaced by the
        ' stored record in the middle of an edit.
        If Not salvarButton.Enabled And linha IsNot Nothing Then Carregar((New TempoAnteriorBusiness).GetTempoAnterior(linha.Id))
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        ' In edit mode the grid is disabled so the focused row, and with it tempoAtual, cannot
        ' change until the user saves or cancels. Text boxes become read-only instead of disabled,
        ' so their text stays readable.
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        Dim editar As Boolean = (estado = Botoes.Editar)
        tempoGridControl.Enabled = Not editar
        For Each c As TextBox In New TextBox() {inicioTextBox, fimTextBox, anoTextBox, mesTextBox, diaTextBox, matriculaTextBox, cnpjTextBox, observacaoTextBox}
            c.ReadOnly = Not editar
        Next
        For Each c As Control In New Control() {previdenciaComboBox, quinquenioCheckBox, sextaParteCheckBox, faixaSalarialCheckBox}
            c.Enabled = editar
        Next
    End Sub

    Private Sub Limpar()
        For Each c As TextBox In New TextBox() {inicioTextBox, fimTextBox, anoTextBox, mesTextBox, diaTextBox, matriculaTextBox, cnpjTextBox, observacaoTextBox}
            c.Clear()
        Next
        previdenciaComboBox.SelectedIndex = -1
        quinquenioCheckBox.Checked = False
        sextaParteCheckBox.Checked = False
        faixaSalarialCheckBox.Checked = False
    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' Limpar runs after Trava, so the fields are empty and editable. tempoAtual keeps the last
        ' record, but operacao Novo stops AlimentaObjeto from copying its Id.
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        inicioTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' With no focused record there is nothing to change, so edit mode is not entered.
        If tempoAtual Is Nothing Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        inicioTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' The checks run in order and stop at the first failure: both dates present, both
        ' parseable, and end not before start.
        If inicioTextBox.Text = "" Then
            MsgBox("Campo Início obrigatorio em branco!", MsgBoxStyle.Information)
            inicioTextBox.Focus()
            Exit Sub
        End If
        If fimTextBox.Text = "" Then
            MsgBox("Campo Fim obrigatorio em branco!", MsgBoxStyle.Information)
            fimTextBox.Focus()
            Exit Sub
        End If
        If Not IsDate(inicioTextBox.Text) Or Not IsDate(fimTextBox.Text) Then
            MsgBox("Data inválida!", MsgBoxStyle.Information)
            inicioTextBox.Focus()
            Exit Sub
        End If
        If CDate(fimTextBox.Text) < CDate(inicioTextBox.Text) Then
            MsgBox("Data final não pode ser menor que a data inicial!", MsgBoxStyle.Information)
            fimTextBox.Focus()
            Exit Sub
        End If
        ' A period may not overlap another one of the same employee.
        Dim filtro As String = " AND DTINI <= '" & CDate(fimTextBox.Text).ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture) & "' AND DTFIM >= '" & CDate(inicioTextBox.Text).ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture) & "'"
        ' When editing, the record itself is left out, or it would always clash with its own
        ' stored period.
        If operacao = OperacaoNet.Alteracao Then filtro &= " AND ID <> " & tempoAtual.Id
        Dim sobrepostos = (New TempoAnteriorBusiness).VerificaTempoAnterior(Codigo, filtro)
        ' Counts as a clash only when the result is a List(Of TempoAnterior) that has items.
        If TypeOf sobrepostos Is List(Of TempoAnterior) AndAlso sobrepostos.Count > 0 Then
            MsgBox("Período já cadastrado para este funcionário!", MsgBoxStyle.Information)
            inicioTextBox.Focus()
            Exit Sub
        End If

        ' The record is built only after every check has passed, and Insert or Update is chosen by
        ' the mode set from Novo or Alterar.
        Dim registro As TempoAnterior = AlimentaObjeto()
        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            resultado = (New TempoAnteriorBusiness).Insert(registro)
        Else
            resultado = (New TempoAnteriorBusiness).Update(registro)
        End If
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' On success the form returns to view mode and reloads, so the grid and totals include
            ' the saved period.
            Trava(Botoes.Inicio)
            CarregaGrid()
        End If
    End Sub

    Private Function AlimentaObjeto() As TempoAnterior
        Dim registro As New TempoAnterior
        If operacao = OperacaoNet.Alteracao Then registro.Id = tempoAtual.Id
        registro.Codigo = Codigo
        registro.Inicio = CDate(inicioTextBox.Text)
        registro.Fim = CDate(fimTextBox.Text)
        ' Val turns blank or partial text into 0, so empty year, month or day fields are stored as
        ' 0.
        registro.Ano = CInt(Val(anoTextBox.Text))
        registro.Mes = CInt(Val(mesTextBox.Text))
        registro.Dia = CInt(Val(diaTextBox.Text))
        ' A blank Matricula leaves the property unset, instead of writing 0.
        If matriculaTextBox.Text <> "" Then registro.Matricula = CInt(matriculaTextBox.Text)
        registro.Previdencia = If(previdenciaComboBox.SelectedIndex < 0, 0, previdenciaComboBox.SelectedIndex)
        registro.CNPJ = cnpjTextBox.Text
        registro.Quinquenio = quinquenioCheckBox.Checked
        registro.SextaParte = sextaParteCheckBox.Checked
        registro.FaixaSalarial = faixaSalarialCheckBox.Checked
        registro.Observacao = observacaoTextBox.Text
        Return registro
    End Function

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If tempoAtual Is Nothing Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The record is deleted only on a Yes answer. After the reload, the detail shows whichever
        ' row the grid focuses next.
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If Not (New TempoAnteriorBusiness).Delete(tempoAtual.Id) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            CarregaGrid()
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' Edits are dropped by reloading from storage, not by restoring the old field values.
        Trava(Botoes.Inicio)
        CarregaGrid()
    End Sub

    Private Sub Datas_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles inicioTextBox.TextChanged, fimTextBox.TextChanged
        ' Date formatting applies only while the box is editable, so values loaded in view mode
        ' stay as written.
        If Not CType(sender, TextBox).ReadOnly Then Utils.TextBoxData(sender)
    End Sub

    Private Sub Datas_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles inicioTextBox.Validated, fimTextBox.Validated
        ' The time served is worked out from the dates (years of 365 days, months of 30).
        If inicioTextBox.ReadOnly Or Not IsDate(inicioTextBox.Text) Or Not IsDate(fimTextBox.Text) Then Exit Sub
        Dim dias As Long = DateDiff(DateInterval.Day, CDate(inicioTextBox.Text), CDate(fimTextBox.Text)) + 1
        ' A span of zero or fewer days leaves the typed year, month and day unchanged.
        If dias <= 0 Then Exit Sub
        anoTextBox.Text = dias \ 365
        mesTextBox.Text = (dias Mod 365) \ 30
        diaTextBox.Text = (dias Mod 365) Mod 30
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles inicioTextBox.KeyPress, fimTextBox.KeyPress, anoTextBox.KeyPress, mesTextBox.KeyPress, diaTextBox.KeyPress, matriculaTextBox.KeyPress, cnpjTextBox.KeyPress
        ' Keystrokes that SoNumeros rejects (it returns 0) are discarded. The CNPJ box also
        ' accepts ".", "/" and "-".
        If Utils.SoNumeros(Asc(e.KeyChar), If(sender Is cnpjTextBox, "./-", "")) = 0 Then e.Handled = True
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles inicioTextBox.KeyDown, fimTextBox.KeyDown, anoTextBox.KeyDown, mesTextBox.KeyDown, diaTextBox.KeyDown, matriculaTextBox.KeyDown, previdenciaComboBox.KeyDown, cnpjTextBox.KeyDown, quinquenioCheckBox.KeyDown, sextaParteCheckBox.KeyDown, faixaSalarialCheckBox.KeyDown, observacaoTextBox.KeyDown
        ' Enter moves to the next control in tab order. Pressing it in the last field, Observação,
        ' moves to the Save button instead.
        If e.KeyCode = Keys.Enter Then
            If sender Is observacaoTextBox Then
                botoesToolStrip.Focus()
                salvarButton.Select()
            Else
                SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub TempoAnteriorForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Returns True when any TempoAnteriorForm is open, so a caller can avoid opening a second one.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of TempoAnteriorForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

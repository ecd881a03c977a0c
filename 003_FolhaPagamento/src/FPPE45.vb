Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' The employee record (launcher button "Funcionario"): browses the employees of the [Shared]
''' period, changes what FuncionarioBusiness can update (activity, salary band, CBO, complementary
''' pension) and opens the screens that work on the employee shown.
''' </summary>
Public Class FPPE45

#Region "Atributos"
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' The record last shown by Carregar. salvarButton_Click compares the edited values with it so
    ''' only changed fields are sent, and Chapa() takes its code for the child screens. Limpar sets
    ''' it to Nothing.
    ''' </summary>
    Dim funcionarioAtual As Funcionario
    ' Navigation sorts by the employee code; GetFirst/GetNext/GetPrevious/Getlast take the
    ' condition and the order as SQL pieces.
    Const ordem As String = "ORDER BY A9.CHAPA"
#End Region

#Region "Métodos"

    Private Sub FPPE45_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' With the order reversed, Getlast returns the highest code, so the screen opens on the
        ' last employee.
        Carregar((New FuncionarioBusiness).Getlast("", ordem & " DESC"))
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        alterarButton.Select()
    End Sub

    Private Sub Carregar(ByVal registro As Funcionario)
        ' A Nothing record leaves both the fields and funcionarioAtual as they were, so stepping
        ' past the first or last employee keeps the current one on screen.
        If registro Is Nothing Then Exit Sub
        funcionarioAtual = registro
        codigoTextBox.Text = registro.Codigo
        digitoTextBox.Text = registro.Digito
        nomeTextBox.Text = registro.Nome
        cpfTextBox.Text = registro.CPF
        ' An empty date shows as a blank field instead of a default date.
        admissaoTextBox.Text = If(registro.DataAdmissao.HasValue, registro.DataAdmissao.Value.ToString("dd/MM/yyyy"), "")
        demissaoTextBox.Text = If(registro.DataDemissao.HasValue, registro.DataDemissao.Value.ToString("dd/MM/yyyy"), "")
        funcaoTextBox.Text = registro.CGFUNCAO & " - " & registro.FUNCDESCR
        secaoTextBox.Text = registro.Secao
        ' An Atividade outside 0 to 3 clears the combo to index -1, which salvarButton_Click
        ' rejects as blank, so the user must pick a value before saving.
        atividadeComboBox.SelectedIndex = If(registro.Atividade >= 0 And registro.Atividade <= 3, registro.Atividade, -1)
        faixaTextBox.Text = registro.FxsAL
        cboTextBox.Text = registro.CBO
        ' Salary and complementary pension are read by GetFuncionario, which the navigation
        ' queries do not cover.
        Dim dados As Funcionario = (New FuncionarioBusiness).GetFuncionario(registro.Codigo)
        ' Val reads only a dot as the decimal point, so the comma is swapped first, e.g. "1234,56"
        ' becomes 1234.56 and then two decimals. Appending "" turns a Nothing salary into "",
        ' which Val reads as 0. Without dados, VALOR from the navigation record is shown instead.
        salarioTextBox.Text = If(dados Is Nothing, Utils.FormatDecimal(registro.VALOR, 2), Utils.FormatDecimal(Val(Replace(dados.Salario & "", ",", ".")), 2))
        ' AndAlso keeps a Nothing dados from being read, and in that case the box is left
        ' unchecked.
        previdenciaComplementarCheckBox.Checked = dados IsNot Nothing AndAlso dados.PrevidenciaComplementar = 1
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' Only the fields that FuncionarioBusiness can update open for editing.
        Dim editar As Boolean = (estado = Botoes.Editar)
        ' In edit mode the code is locked, and codigoTextBox_Validated returns at once on
        ' ReadOnly, so no lookup fires while a record is being edited.
        codigoTextBox.ReadOnly = editar
        For Each c As Control In New Control() {atividadeComboBox, faixaTextBox, pesquisaFaixaButton, cboTextBox, previdenciaComplementarCheckBox}
            c.Enabled = editar
        Next
        ' The employee screens are disabled in edit mode, so none of them can open while an edit
        ' is pending.
        For Each b As Control In New Control() {jornadaButton, sindicatoButton, tempoAnteriorButton, beneficioButton, inssButton, tempoCovidButton, reintegracaoButton, lancamentosButton, clonarButton}
            b.Enabled = Not editar
        Next
    End Sub

    Private Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
        ' With funcionarioAtual cleared, both Chapa() and alterarButton_Click refuse to work until
        ' another employee is loaded.
        funcionarioAtual = Nothing
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If codigoTextBox.Text = "" Or funcionarioAtual Is Nothing Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        atividadeComboBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' The checks run in order (activity, band present, band registered), and the first one
        ' that fails focuses its field and stops the save.
        If atividadeComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Atividade obrigatorio em branco!", MsgBoxStyle.Information)
            atividadeComboBox.Focus()
            Exit Sub
        End If
        If faixaTextBox.Text = "" Then
            MsgBox("Campo Faixa Salarial obrigatorio em branco!", MsgBoxStyle.Information)
            faixaTextBox.Focus()
            Exit Sub
        End If
        ' The band is looked up here both to reject unknown codes and to get the Valor that
        ' UpdateFaixaSalarial receives.
        Dim faixa As FaixaSalarial = (New FaixaSalarialBusiness).GetFaixaSalarial(faixaTextBox.Text)
        If faixa Is Nothing Then
            MsgBox("Faixa Salarial não cadastrada!", MsgBoxStyle.Information)
            faixaTextBox.Focus()
            Exit Sub
        End If

        Dim registro As Funcionario = AlimentaObjeto()
        Dim negocio As New FuncionarioBusiness
        ' Starting at True lets fields that did not change count as success. Each update runs only
        ' when the earlier ones succeeded, so the first failure skips the rest.
        Dim resultado As Boolean = True
        ' Each field is compared with funcionarioAtual, so when only the CBO changed, only
        ' UpdateCBO and UpdatePrevComplementar run.
        If registro.Atividade <> funcionarioAtual.Atividade Then resultado = negocio.UpdateAtividade(registro.Codigo, registro.Atividade)
        ' The band value goes through the same comma-to-dot swap before CDec, e.g. "1500,00"
        ' becomes 1500.
        If resultado And registro.FxsAL <> funcionarioAtual.FxsAL Then resultado = negocio.UpdateFaixaSalarial(registro.Codigo, registro.FxsAL, CDec(Val(Replace(faixa.Valor, ",", "."))))
        If resultado And registro.CBO <> funcionarioAtual.CBO Then resultado = negocio.UpdateCBO(registro)
        ' The pension flag is written on every successful save, with no comparison against the
        ' loaded record.
        If resultado Then resultado = negocio.UpdatePrevComplementar(registro.Codigo, registro.PrevidenciaComplementar)
        ' The employee is marked for recalculation, as the other screens do after a change.
        If resultado Then negocio.AlteracaoCalculo(registro.Codigo, "S")

        ' On failure the screen stays in edit mode with the typed values, so the user can save
        ' again or cancel.
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' Reloading by code shows the stored values and refreshes funcionarioAtual for the
            ' next comparison.
            Carregar(negocio.Getlast("AND A9.CHAPA = " & registro.Codigo, ""))
            Trava(Botoes.Inicio)
        End If
    End Sub

    Private Function AlimentaObjeto() As Funcionario
        ' Only the fields that salvarButton_Click compares or writes are filled, and the rest of
        ' the object keeps its defaults.
        Dim registro As New Funcionario
        registro.Codigo = CInt(codigoTextBox.Text)
        registro.Digito = digitoTextBox.Text
        ' The combo's index is used directly as the activity code 0 to 3, the same mapping
        ' Carregar uses.
        registro.Atividade = atividadeComboBox.SelectedIndex
        registro.FxsAL = faixaTextBox.Text
        registro.CBO = cboTextBox.Text
        registro.PrevidenciaComplementar = If(previdenciaComplementarCheckBox.Checked, 1, 0)
        Return registro
    End Function

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' The code is locked while editing, so it still names the record to reload.
        Carregar((New FuncionarioBusiness).Getlast("AND A9.CHAPA = " & CInt(Val(codigoTextBox.Text)), ""))
        Trava(Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisaForm As New PesquisaFuncionarioForm
        pesquisaForm.ShowDialog()
        ' An empty or Nothing code means the dialog closed without a choice, and the current
        ' employee stays on screen.
        If pesquisaForm.codigo IsNot Nothing AndAlso pesquisaForm.codigo <> "" Then
            Carregar((New FuncionarioBusiness).Getlast("AND A9.CHAPA = " & CInt(Val(pesquisaForm.codigo)), ""))
        End If
        ' Disposed only after codigo is read, because ShowDialog does not dispose the form when it
        ' closes.
        pesquisaForm.Dispose()
    End Sub

    Private Sub codigoTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoTextBox.Validated
        ' Typing a code in browse mode opens that employee.
        If codigoTextBox.ReadOnly Or codigoTextBox.Text = "" Then Exit Sub
        ' Leaving the field without changing the code skips a reload of the record already shown.
        If funcionarioAtual IsNot Nothing AndAlso CStr(funcionarioAtual.Codigo) = codigoTextBox.Text Then Exit Sub
        ' Val then CInt normalise the typed code, e.g. "0012" becomes 12 in the condition.
        Dim registro As Funcionario = (New FuncionarioBusiness).Getlast("AND A9.CHAPA = " & CInt(Val(codigoTextBox.Text)), "")
        If registro Is Nothing Then
            MsgBox("Funcionário não encontrado!", MsgBoxStyle.Information)
            ' When no employee is found the whole screen is cleared, so no stale record stays
            ' selected.
            Limpar()
        Else
            Carregar(registro)
        End If
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New FuncionarioBusiness).GetFirst("", ordem))
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        ' Codes below the current one are sorted in descending order, so the nearest lower code
        ' comes first, e.g. at 120 with codes 100 and 110 it loads 110.
        Carregar((New FuncionarioBusiness).GetPrevious("AND A9.CHAPA < " & CInt(Val(codigoTextBox.Text)), ordem & " DESC"))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        ' Codes above the current one are sorted in ascending order, so the nearest higher code
        ' comes first.
        Carregar((New FuncionarioBusiness).GetNext("AND A9.CHAPA > " & CInt(Val(codigoTextBox.Text)), ordem))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New FuncionarioBusiness).Getlast("", ordem & " DESC"))
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Funcionario.mrt")
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
        relatorio.RegData("Firma", (New FirmaBusiness).GetFirma)
        ' The report lists every employee from FuncionarioBusiness.List, not only the one shown.
        relatorio.RegData("Funcionario", (New FuncionarioBusiness).List())
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub pesquisaFaixaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisaFaixaButton.Click
        Dim pesquisaFaixaSalarial As New PesquisaFaixaSalarialForm
        pesquisaFaixaSalarial.ShowDialog()
        ' Setting the text raises faixaTextBox_TextChanged, which refreshes the salary while the
        ' field is enabled.
        If pesquisaFaixaSalarial.codigo IsNot Nothing Then faixaTextBox.Text = pesquisaFaixaSalarial.codigo
        pesquisaFaixaSalarial.Dispose()
    End Sub

    Private Sub faixaTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixaTextBox.TextChanged
        ' Outside edit mode the field is disabled, so Carregar's assignment skips this lookup.
        ' While editing, each change that matches a band shows that band's value as the salary.
        If Not faixaTextBox.Enabled Then Exit Sub
        Dim faixa As FaixaSalarial = (New FaixaSalarialBusiness).GetFaixaSalarial(faixaTextBox.Text)
        ' A partly typed code that matches no band leaves the salary as it was.
        If faixa IsNot Nothing Then salarioTextBox.Text = Utils.FormatDecimal(Val(Replace(faixa.Valor & "", ",", ".")), 2)
    End Sub

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress, cboTextBox.KeyPress
        ' The handler is shared by the code and CBO fields, and a 0 from Utils.SoNumeros discards
        ' the key.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown, atividadeComboBox.KeyDown, faixaTextBox.KeyDown, cboTextBox.KeyDown, previdenciaComplementarCheckBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the last field jumps to Salvar. The other fields move forward in tab order,
            ' wrapping at the end.
            If sender Is previdenciaComplementarCheckBox Then
                botoesToolStrip.Focus()
                salvarButton.Select()
            Else
                SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

#Region "Telas do funcionário"
    ' Each screen below works on the employee shown; none opens without one.
    Private Function Chapa() As Integer
        ' Each button calls Chapa() twice, once to check and once to pass the code. With no
        ' employee, the first call shows the message and the button exits before the second call.
        If funcionarioAtual Is Nothing Then
            MsgBox("Selecione um funcionário!", MsgBoxStyle.Information)
            Return 0
        End If
        Return funcionarioAtual.Codigo
    End Function

    Private Sub jornadaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jornadaButton.Click
        If Chapa() = 0 Then Exit Sub
        Dim frm As New TrabalhadorJornadaForm
        frm.codigo = Chapa()
        frm.wkTela = "FPPE45"
        frm.ShowDialog()
    End Sub

    Private Sub sindicatoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sindicatoButton.Click
        If Chapa() = 0 Then Exit Sub
        Dim frm As New TrabalhadorSindicatoForm
        frm.Codigo = Chapa()
        frm.ShowDialog()
    End Sub

    Private Sub tempoAnteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tempoAnteriorButton.Click
        If Chapa() = 0 Then Exit Sub
        Dim frm As New TempoAnteriorForm
        frm.Codigo = Chapa()
        frm.ShowDialog()
    End Sub

    Private Sub beneficioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles beneficioButton.Click
        If Chapa() = 0 Then Exit Sub
        Dim frm As New TrabalhadorBeneficioPrevidenciarioForm
        frm.Codigo = Chapa()
        frm.ShowDialog()
    End Sub

    Private Sub inssButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inssButton.Click
        If Chapa() = 0 Then Exit Sub
        Dim frm As New INSSForm
        frm.chapaAtual = Chapa()
        frm.ShowDialog()
    End Sub

    Private Sub tempoCovidButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tempoCovidButton.Click
        If Chapa() = 0 Then Exit Sub
        Dim frm As New TempoCovidForm
        frm.chapaAtual = Chapa()
        frm.ShowDialog()
    End Sub

    Private Sub reintegracaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reintegracaoButton.Click
        If Chapa() = 0 Then Exit Sub
        Dim frm As New TrabalhadorReintegracaoForm
        frm.Chapa = Chapa()
        frm.ShowDialog()
    End Sub

    Private Sub lancamentosButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lancamentosButton.Click
        If Chapa() = 0 Then Exit Sub
        Dim frm As New LancamentosVariaveisForm
        frm.TipoCalc = "M"
        frm.chapa = Chapa()
        frm.ShowDialog()
    End Sub

    Private Sub clonarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clonarButton.Click
        If Chapa() = 0 Then Exit Sub
        Dim frm As New ClonarFuncionarioForm
        frm.Codigo = Chapa()
        frm.ShowDialog()
    End Sub
#End Region

    Private Sub FPPE45_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The focus from Load is set again here, because focus given before the form is visible
        ' does not stay.
        botoesToolStrip.Focus()
        alterarButton.Select()
    End Sub

    ''' <summary>
    ''' True when any FPPE45 is in Application.OpenForms.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of FPPE45).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

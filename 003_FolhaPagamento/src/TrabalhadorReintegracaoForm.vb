Imports Business
Imports EnumHelper

''' <summary>
''' Reinstatement of a worker (TrabalhadorReintegracao, eSocial): kind, date, lawsuit or amnesty
''' law. Chapa, set by the launcher or FPPE45, selects the worker; one record per worker.
''' </summary>
Public Class TrabalhadorReintegracaoForm

#Region "Atributos"
    ''' <summary>
    ''' Preset worker code. On Load a value of 0 leaves the code box empty, and any other value is
    ''' copied into codigoTextBox before the worker is loaded.
    ''' </summary>
    Public Chapa As Integer
    ''' <summary>
    ''' Set to Novo or Alteracao by the new and alter buttons. salvarButton_Click reads it to choose
    ''' between Insert and Update.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' Holds the record last passed to Carregar, or Nothing when the worker has none. It gates
    ''' alterarButton_Click and gives AlimentaObjeto the ID to update.
    ''' </summary>
    Dim reintegracaoAtual As TrabalhadorReintegracao
#End Region

#Region "Métodos"

    Private Sub TrabalhadorReintegracaoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        Dim negocio As New TrabalhadorReintegracaoBusiness
        ' The table is created on first use, before any query against it runs.
        If Not negocio.VerificaTabelaTrabalhadorReintegracao() Then negocio.CreateTableTrabalhadorReintegracao()

        If Chapa <> 0 Then codigoTextBox.Text = Chapa
        ' Loads the name and record once more, whatever the TextChanged handler did when the code
        ' was set.
        CarregarFuncionario()
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub CarregarFuncionario()
        ' A non-numeric code gives a blank name. A blank name passes Nothing to Carregar, which
        ' clears the fields. CInt is reached only when a name was found, so it only ever sees
        ' numeric text.
        nomeTextBox.Text = If(IsNumeric(codigoTextBox.Text), (New FuncionarioBusiness).GetNome(codigoTextBox.Text), "")
        Carregar(If(nomeTextBox.Text = "", Nothing, (New TrabalhadorReintegracaoBusiness).GetLast(CInt(codigoTextBox.Text))))
    End Sub

    Private Sub Carregar(ByVal registro As TrabalhadorReintegracao)
        reintegracaoAtual = registro
        Limpar()
        If registro Is Nothing Then Exit Sub
        ' The stored code is looked up by position. For example, "9" gives index 5 and "3" gives
        ' index 2. An unknown code gives -1, which leaves the combo unselected. Save stores the
        ' first character of the item text, so the two must agree in order.
        tipoComboBox.SelectedIndex = Array.IndexOf(New String() {"1", "2", "3", "4", "5", "9"}, registro.TpReint)
        If registro.DataReintegracao.HasValue Then dataTextBox.Text = registro.DataReintegracao.Value.ToString("dd/MM/yyyy")
        ' "S" selects the first item and "N" the second. Any other value leaves the combo empty.
        pagtoJuizoComboBox.SelectedIndex = If(registro.IndPagtoJuizo = "S", 0, If(registro.IndPagtoJuizo = "N", 1, -1))
        processoTextBox.Text = registro.NrProcJud
        leiTextBox.Text = registro.NrLeiAnistia
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' Only the Editar state opens the record fields. Every other state leaves them read-only
        ' and the worker selectable.
        Dim editar As Boolean = (estado = Botoes.Editar)
        ' The worker is chosen before editing and stays fixed while the record is edited.
        codigoTextBox.ReadOnly = editar
        pesquisaFuncionarioButton.Enabled = Not editar
        For Each c As TextBox In New TextBox() {dataTextBox, processoTextBox, leiTextBox}
            c.ReadOnly = Not editar
        Next
        tipoComboBox.Enabled = editar
        pagtoJuizoComboBox.Enabled = editar
    End Sub

    ''' <summary>
    ''' Clears only the record fields. The code and name stay, so the worker remains selected.
    ''' </summary>
    Private Sub Limpar()
        For Each c As TextBox In New TextBox() {dataTextBox, processoTextBox, leiTextBox}
            c.Clear()
        Next
        tipoComboBox.SelectedIndex = -1
        pagtoJuizoComboBox.SelectedIndex = -1
    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' A blank name means the code matched no worker.
        If nomeTextBox.Text = "" Then
            MsgBox("Campo Funcionário obrigatorio em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        ' Update changes every row of the worker, so a worker keeps a single record.
        If (New TrabalhadorReintegracaoBusiness).VerificaCodigo(CInt(codigoTextBox.Text)) > 0 Then
            MsgBox("Código Já existente!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        tipoComboBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If reintegracaoAtual Is Nothing Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Unlike Novo, the loaded values stay in the fields to be edited.
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        tipoComboBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If tipoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Tipo de Reintegração obrigatorio em branco!", MsgBoxStyle.Information)
            tipoComboBox.Focus()
            Exit Sub
        End If
        ' IsDate here guarantees that the CDate in AlimentaObjeto succeeds.
        If Not IsDate(dataTextBox.Text) Then
            MsgBox("Campo Data Reintegração obrigatorio em branco!", MsgBoxStyle.Information)
            dataTextBox.Focus()
            Exit Sub
        End If
        ' A court decision needs its lawsuit, an amnesty its law.
        If tipoComboBox.SelectedIndex = 0 And processoTextBox.Text = "" Then
            MsgBox("Campo Nº Processo Judicial obrigatorio em branco!", MsgBoxStyle.Information)
            processoTextBox.Focus()
            Exit Sub
        End If
        If tipoComboBox.SelectedIndex = 1 And leiTextBox.Text = "" Then
            MsgBox("Campo Nº Lei de Anistia obrigatorio em branco!", MsgBoxStyle.Information)
            leiTextBox.Focus()
            Exit Sub
        End If

        Dim registro As TrabalhadorReintegracao = AlimentaObjeto()
        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            resultado = (New TrabalhadorReintegracaoBusiness).Insert(registro)
        Else
            resultado = (New TrabalhadorReintegracaoBusiness).Update(registro)
        End If
        ' On failure the form stays in edit mode with the typed values, so the user can save
        ' again.
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(Botoes.Inicio)
            ' After a successful save the fields are reloaded from the database, not taken from
            ' the form.
            CarregarFuncionario()
        End If
    End Sub

    Private Function AlimentaObjeto() As TrabalhadorReintegracao
        Dim registro As New TrabalhadorReintegracao
        ' Copying the loaded ID is what lets Update target the existing row. A new record with
        ' nothing loaded keeps the default ID.
        If reintegracaoAtual IsNot Nothing Then registro.ID = reintegracaoAtual.ID
        registro.Codigo = CInt(codigoTextBox.Text)
        registro.TpReint = Strings.Left(tipoComboBox.Text, 1)
        registro.DataReintegracao = CDate(dataTextBox.Text)
        ' With no payment item selected the text is empty, so an empty string is stored.
        registro.IndPagtoJuizo = Strings.Left(pagtoJuizoComboBox.Text, 1)
        registro.NrProcJud = processoTextBox.Text
        registro.NrLeiAnistia = leiTextBox.Text
        Return registro
    End Function

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Trava(Botoes.Inicio)
        ' Cancelling discards the edits by reloading the stored record.
        CarregarFuncionario()
    End Sub

    ''' <summary>
    ''' Shared by both search buttons. Setting the code fires TextChanged, which loads the worker. A
    ''' Nothing or non-numeric result leaves the box unchanged.
    ''' </summary>
    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click, pesquisaFuncionarioButton.Click
        Dim pesquisaForm As New PesquisaFuncionarioForm
        pesquisaForm.ShowDialog()
        If pesquisaForm.codigo IsNot Nothing AndAlso IsNumeric(pesquisaForm.codigo) Then
            codigoTextBox.Text = pesquisaForm.codigo
        End If
        pesquisaForm.Dispose()
    End Sub

    Private Sub codigoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoTextBox.TextChanged
        ' While editing, the code box is read-only, so the record being edited is not reloaded
        ' over.
        If Not codigoTextBox.ReadOnly Then CarregarFuncionario()
    End Sub

    Private Sub dataTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataTextBox.TextChanged
        If Not dataTextBox.ReadOnly Then Utils.TextBoxData(dataTextBox)
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress, dataTextBox.KeyPress
        ' A return of 0 from SoNumeros rejects the key.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown, tipoComboBox.KeyDown, dataTextBox.KeyDown, pagtoJuizoComboBox.KeyDown, processoTextBox.KeyDown, leiTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the last field selects Save. In any other field it moves on in tab order.
            If sender Is leiTextBox Then
                botoesToolStrip.Focus()
                salvarButton.Select()
            Else
                SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub TrabalhadorReintegracaoForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the focus set in Load, now that the form is visible.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Returns True when any instance of this form is open.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of TrabalhadorReintegracaoForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

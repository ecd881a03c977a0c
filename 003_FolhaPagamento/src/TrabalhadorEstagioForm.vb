Imports Business
Imports EnumHelper

''' <summary>
''' Internship data of a worker (TrabalhadorEstagio, eSocial): nature, level, school, integration
''' agent and supervisor. One record per worker of the firm.
''' </summary>
Public Class TrabalhadorEstagioForm

#Region "Atributos"
    Dim operacao As OperacaoNet
#End Region

#Region "Métodos"

    ''' <summary>
    ''' The text boxes and the model property each one shows.
    ''' </summary>
    Private Function Campos() As Dictionary(Of TextBox, String)
        ' Property names are used by CallByName in Carregar and AlimentaObjeto, so each string
        ' must match a TrabalhadorEstagio property exactly; adding a field here also makes Trava
        ' and Limpar handle it.
        Return New Dictionary(Of TextBox, String) From {
            {areaTextBox, "AreaAtu"}, {apoliceTextBox, "NumeroApol"},
            {cnpjEnsTextBox, "CNPJEns"}, {razaoEnsTextBox, "RazaoEns"}, {codMunEnsTextBox, "CodMunEns"}, {ufEnsTextBox, "UFEns"},
            {enderecoEnsTextBox, "EnderecoEns"}, {numeroEnsTextBox, "NumeroEns"}, {bairroEnsTextBox, "BairroEns"}, {cepEnsTextBox, "CEPEns"},
            {cnpjAgTextBox, "CNPJAg"}, {razaoAgTextBox, "RazaoAg"}, {codMunAgTextBox, "CodMunAg"}, {ufAgTextBox, "UFAg"},
            {enderecoAgTextBox, "EnderecoAg"}, {numeroAgTextBox, "NumeroAg"}, {bairroAgTextBox, "BairroAg"}, {cepAgTextBox, "CEPAg"},
            {cpfSupTextBox, "CPFSup"}, {nomeSupTextBox, "NomeSup"}}
    End Function

    Private Sub TrabalhadorEstagioForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        Dim negocio As New TrabalhadorEstagioBusiness
        ' The table is created on first use, before any lookup or save on it.
        If Not negocio.VerificaTabelaTrabalhadorEstagio() Then negocio.CreateTableTrabalhadorEstagio()

        Limpar()
        Trava(Botoes.Inicio)
        ' The form opens in read mode with the worker code box editable, so typing a code loads
        ' that worker's record.
        codigoTextBox.Focus()
    End Sub

    Private Sub Carregar(ByVal registro As TrabalhadorEstagio)
        Limpar()
        If registro Is Nothing Then Exit Sub
        ' Stored codes map to list positions: "O" is item 0, "N" is item 1, anything else leaves
        ' no item selected.
        naturezaComboBox.SelectedIndex = If(registro.NaturezaEst = "O", 0, If(registro.NaturezaEst = "N", 1, -1))
        ' The level code's position in this list is the combo index, for example "8" gives 4; an
        ' unknown code gives -1, no selection.
        nivelComboBox.SelectedIndex = Array.IndexOf(New String() {"1", "2", "3", "4", "8", "9"}, registro.NivelEst)
        ' Date.MinValue marks a record without an end date, which is then left blank.
        If registro.DataPrevTerm <> Date.MinValue Then dataPrevTermTextBox.Text = registro.DataPrevTerm.ToString("dd/MM/yyyy")
        For Each campo In Campos()
            ' Each property is read by name and turned into text; a Nothing value becomes an empty
            ' box.
            campo.Key.Text = CallByName(registro, campo.Value, CallType.Get) & ""
        Next
        ' A zero municipality code of the integration agent is shown as an empty box, matching
        ' AlimentaObjeto, which stores an empty box as zero.
        If registro.CodMunAg = 0 Then codMunAgTextBox.Clear()
    End Sub

    Private Sub CarregarFuncionario()
        ' A code that is not numeric, or names no worker, leaves the name empty, and the fields
        ' are then cleared instead of loaded.
        nomeTextBox.Text = If(IsNumeric(codigoTextBox.Text), (New FuncionarioBusiness).GetNome(codigoTextBox.Text), "")
        Carregar(If(nomeTextBox.Text = "", Nothing, (New TrabalhadorEstagioBusiness).GetLast(CInt(codigoTextBox.Text))))
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        Dim editar As Boolean = (estado = Botoes.Editar)
        ' The worker is chosen before editing and stays fixed while the record is edited.
        codigoTextBox.ReadOnly = editar
        pesquisaFuncionarioButton.Enabled = Not editar
        For Each campo In Campos()
            campo.Key.ReadOnly = Not editar
        Next
        dataPrevTermTextBox.ReadOnly = Not editar
        naturezaComboBox.Enabled = editar
        nivelComboBox.Enabled = editar
    End Sub

    Private Sub Limpar()
        For Each campo In Campos()
            campo.Key.Clear()
        Next
        dataPrevTermTextBox.Clear()
        naturezaComboBox.SelectedIndex = -1
        nivelComboBox.SelectedIndex = -1
    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' A new record needs a worker found by code, shown by a non-empty name.
        If nomeTextBox.Text = "" Then
            MsgBox("Campo Funcionário obrigatorio em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        ' A worker has one internship record.
        If (New TrabalhadorEstagioBusiness).VerificaCodigo(CInt(codigoTextBox.Text)) > 0 Then
            MsgBox("Código Já existente!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        naturezaComboBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Alteracao needs a stored record for the shown worker; the name check comes first so CInt
        ' is not run on a code that names no worker.
        If nomeTextBox.Text = "" OrElse (New TrabalhadorEstagioBusiness).GetLast(CInt(codigoTextBox.Text)) Is Nothing Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        naturezaComboBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If naturezaComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Natureza obrigatorio em branco!", MsgBoxStyle.Information)
            naturezaComboBox.Focus()
            Exit Sub
        End If
        If nivelComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Nível obrigatorio em branco!", MsgBoxStyle.Information)
            nivelComboBox.Focus()
            Exit Sub
        End If
        ' The end date is required and must parse, since AlimentaObjeto converts it with CDate.
        If Not IsDate(dataPrevTermTextBox.Text) Then
            MsgBox("Campo Previsão Término obrigatorio em branco!", MsgBoxStyle.Information)
            dataPrevTermTextBox.Focus()
            Exit Sub
        End If
        If razaoEnsTextBox.Text = "" Then
            MsgBox("Campo Razão Social obrigatorio em branco!", MsgBoxStyle.Information)
            razaoEnsTextBox.Focus()
            Exit Sub
        End If
        ' CNPJ and CPF are optional, but a filled one must pass the Utils check.
        For Each cnpj As TextBox In New TextBox() {cnpjEnsTextBox, cnpjAgTextBox}
            If cnpj.Text <> "" AndAlso Not Utils.ValidaCNPJ(cnpj.Text) Then
                MsgBox("CNPJ inválido!", MsgBoxStyle.Information)
                cnpj.Focus()
                Exit Sub
            End If
        Next
        If cpfSupTextBox.Text <> "" AndAlso Not Utils.ValidaCPF(cpfSupTextBox.Text) Then
            MsgBox("CPF inválido!", MsgBoxStyle.Information)
            cpfSupTextBox.Focus()
            Exit Sub
        End If

        Dim registro As TrabalhadorEstagio = AlimentaObjeto()
        Dim resultado As Boolean
        ' The mode set by Novo or Alterar chooses Insert or Update.
        If operacao = OperacaoNet.Novo Then
            resultado = (New TrabalhadorEstagioBusiness).Insert(registro)
        Else
            resultado = (New TrabalhadorEstagioBusiness).Update(registro)
        End If
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' After a successful save the fields keep the saved values in read mode.
            Trava(Botoes.Inicio)
        End If
    End Sub

    Private Function AlimentaObjeto() As TrabalhadorEstagio
        Dim registro As New TrabalhadorEstagio
        registro.Codigo = codigoTextBox.Text
        ' Only the first character of the combo text is stored, so each item's text must begin
        ' with the code Carregar maps back from.
        registro.NaturezaEst = Strings.Left(naturezaComboBox.Text, 1)
        registro.NivelEst = Strings.Left(nivelComboBox.Text, 1)
        registro.DataPrevTerm = CDate(dataPrevTermTextBox.Text)
        For Each campo In Campos()
            If campo.Key Is codMunAgTextBox Then
                ' Val turns an empty box into zero, the value Carregar shows as empty, so the
                ' round trip keeps an empty field empty.
                registro.CodMunAg = CInt(Val(codMunAgTextBox.Text))
            Else
                ' Every other field is written as text by name, leaving conversion to the
                ' property's type to late binding.
                CallByName(registro, campo.Value, CallType.Let, campo.Key.Text)
            End If
        Next
        Return registro
    End Function

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Trava(Botoes.Inicio)
        ' Reloads the worker's stored record, discarding what was typed.
        CarregarFuncionario()
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click, pesquisaFuncionarioButton.Click
        Dim pesquisaForm As New PesquisaFuncionarioForm
        pesquisaForm.ShowDialog()
        If pesquisaForm.codigo IsNot Nothing AndAlso IsNumeric(pesquisaForm.codigo) Then
            ' Setting the code triggers TextChanged, which loads the chosen worker when the code
            ' box is editable.
            codigoTextBox.Text = pesquisaForm.codigo
        End If
        pesquisaForm.Dispose()
    End Sub

    Private Sub codigoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoTextBox.TextChanged
        ' Only outside edit mode, while the code box is editable, does a changed code reload the
        ' worker and record.
        If Not codigoTextBox.ReadOnly Then CarregarFuncionario()
    End Sub

    Private Sub dataPrevTermTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataPrevTermTextBox.TextChanged
        If Not dataPrevTermTextBox.ReadOnly Then Utils.TextBoxData(dataPrevTermTextBox)
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress, dataPrevTermTextBox.KeyPress, cnpjEnsTextBox.KeyPress, cnpjAgTextBox.KeyPress, codMunEnsTextBox.KeyPress, codMunAgTextBox.KeyPress, cepEnsTextBox.KeyPress, cepAgTextBox.KeyPress, cpfSupTextBox.KeyPress
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown, naturezaComboBox.KeyDown, nivelComboBox.KeyDown, areaTextBox.KeyDown, apoliceTextBox.KeyDown, dataPrevTermTextBox.KeyDown, cnpjEnsTextBox.KeyDown, razaoEnsTextBox.KeyDown, codMunEnsTextBox.KeyDown, ufEnsTextBox.KeyDown, enderecoEnsTextBox.KeyDown, numeroEnsTextBox.KeyDown, bairroEnsTextBox.KeyDown, cepEnsTextBox.KeyDown, cnpjAgTextBox.KeyDown, razaoAgTextBox.KeyDown, codMunAgTextBox.KeyDown, ufAgTextBox.KeyDown, enderecoAgTextBox.KeyDown, numeroAgTextBox.KeyDown, bairroAgTextBox.KeyDown, cepAgTextBox.KeyDown, cpfSupTextBox.KeyDown, nomeSupTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves through the fields in tab order; the supervisor's name, the last field,
            ' sends focus to Save.
            If sender Is nomeSupTextBox Then
                botoesToolStrip.Focus()
                salvarButton.Select()
            Else
                SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

    Public Function VerificaAbertura()
        ' Returns True when any instance of this form is open, this one included.
        If Application.OpenForms.OfType(Of TrabalhadorEstagioForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

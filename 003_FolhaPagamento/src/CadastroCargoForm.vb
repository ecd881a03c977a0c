' Maintains job-position records (function code, evaluation date, situation and duties) in a
' Windows form with toolbar navigation, editing, deletion, search and printing. On load it
' prepares the table if needed, shows the last record and puts the toolbar in its initial state.
' The Novo and Alterar buttons set operacao, which Salvar later reads to choose between Insert and
' Update, and which Cancelar reads to decide what to reload. The ID field holds the key of the
' displayed record and drives Cancelar, Anterior and Próximo, while AlimentaObjeto turns the text
' boxes into the object passed to the business layer.
Imports Business
Public Class CadastroCargoForm

    ''' <summary>
    ''' Set only by the Novo and Alterar buttons; until one of them is clicked it keeps the enum's
    ''' default value.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet
    Private cargo As New CadastroCargo
    Private cargoList As New List(Of CadastroCargo)
    ''' <summary>
    ''' Written only by Carregar, so it keeps its old value when Carregar receives Nothing and also
    ''' after Novo clears the fields.
    ''' </summary>
    Private ID As Integer

    ''' <summary>
    ''' Returns True when any instance of this form is already among the application's open forms.
    ''' Callers can use it to avoid opening a second copy.
    ''' </summary>
    Public Function VerificaAbertura()
        If (From frm In Application.OpenForms.OfType(Of CadastroCargoForm)()).Any Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub CadastroCargoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area; a 1920-wide area and an 800-wide
        ' form give X = (1920 - 800) / 2 = 560.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        Dim cargoBusiness As New CadastroCargoBusiness
        ' A zero result makes AlteraTabelaCadCargo run before GetLast, so the table is prepared
        ' before the first read.
        Dim iRet As Integer = cargoBusiness.VerificaTabela()

        If iRet = 0 Then
            cargoBusiness.AlteraTabelaCadCargo()
        End If

        ' Carregar ignores Nothing, so with no stored record the fields keep their designer
        ' contents.
        cargo = New CadastroCargoBusiness().GetLast
        Carregar(cargo)
        Trava(EnumHelper.Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub
#Region "Trava - Destrava botões e campos"
    ''' <summary>
    ''' Inicio and Editar select which toolbar buttons and principalFrame fields Utils.Trava
    ''' enables.
    ''' </summary>
    Private Sub Trava(ByVal opcaoBotoes As EnumHelper.Botoes)
        'Trava os botões
        Utils.Trava(botoesToolStrip, opcaoBotoes, principalFrame, Nothing)
    End Sub
#End Region
#Region "Carrega Objeto"
    ''' <summary>
    ''' Funcao and Data are read through .Value. The date is written as two-digit day, two-digit
    ''' month and four-digit year, the same layout the date text box builds as the user types.
    ''' </summary>
    Private Sub Carregar(ByVal cargo As CadastroCargo)
        If cargo IsNot Nothing Then
            ID = cargo.ID
            funcaoTextBox.Text = cargo.Funcao.Value
            dataAvaliacaoTextBox.Text = cargo.Data.Value.ToString("dd/MM/yyyy")
            situacaoTextBox.Text = cargo.Situacao
            atribuicoesTextBox.Text = cargo.Atribuicoes
        End If
    End Sub
#End Region
#Region "Código"
    Private Sub funcaoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcaoTextBox.KeyPress
        ' Utils.SoNumeros returns 0 for a rejected key, and marking the event handled keeps that
        ' character out of the box.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcaoTextBox.KeyDown
        ' Pressing Enter on an empty box opens the function search and copies its codigo here.
        ' That copy raises TextChanged, which fills in the description.
        If funcaoTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim frmPesquisaFuncao As New PesquisaFuncaoForm
                Dim DialogResult As DialogResult = frmPesquisaFuncao.ShowDialog
                funcaoTextBox.Text = frmPesquisaFuncao.codigo
                frmPesquisaFuncao.Dispose()
            End If
        End If

        ' Enter always moves on to the date, whether or not the search ran.
        If e.KeyCode = Keys.Enter Then
            dataAvaliacaoTextBox.Focus()
        End If
    End Sub

    Private Sub funcaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcaoTextBox.TextChanged
        ' Runs a lookup on every text change, so typing a three-digit code queries FuncaoBusiness
        ' three times.
        descricaoFuncaoTextBox.Text = New FuncaoBusiness().GetSingle(funcaoTextBox.Text)
    End Sub
#End Region
#Region "Data Avaliação"
    Private Sub dataAvaliacaoDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles dataAvaliacaoDateTimePicker.ValueChanged
        ' A date picked in the calendar replaces whatever was typed, in the same day/month/year
        ' text form.
        With dataAvaliacaoDateTimePicker.Value
            dataAvaliacaoTextBox.Text = .ToString("dd/MM/yyyy")
        End With
    End Sub

    Private Sub dataAvaliacaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataAvaliacaoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
        ' Adds the slashes automatically. With "15" in the box, typing 0 first appends "/" and
        ' then the digit goes in, giving "15/0". Backspace (8) and rejected keys (0) never add a
        ' slash.
        If (Len(dataAvaliacaoTextBox.Text) = 2 Or Len(dataAvaliacaoTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataAvaliacaoTextBox.Text = dataAvaliacaoTextBox.Text & "/"
            dataAvaliacaoTextBox.SelectionStart = Len(dataAvaliacaoTextBox.Text) + 1
        End If
    End Sub
#End Region
#Region "CadastroCargoForm_Shown"
    Private Sub CadastroCargoForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Load runs before the form is visible, so the toolbar focus is set again once it is
        ' shown.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub
#End Region
#Region "Novo Botão"
    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        ' Clears the panel but leaves ID untouched, which is why Cancelar reloads the last record
        ' instead of using ID in this mode.
        Utils.Limpar(principalPanel, Nothing)

        funcaoTextBox.Focus()
    End Sub
#End Region
#Region "Alterar Botão"
    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Blocks the change only when both key fields are empty; a single filled field is enough
        ' to proceed.
        If funcaoTextBox.Text = "" And dataAvaliacaoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
    End Sub
#End Region
#Region "Excluir Botão"
    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If funcaoTextBox.Text = "" And dataAvaliacaoTextBox.Text = "" Then
            MsgBox("Não foi encontrado registro para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Any answer other than No goes on to delete.
        If MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            'Sai da rotina
            Exit Sub
        End If

        'CONSISTÊNCIA
        cargo = AlimentaObjeto()
        ' The record to delete is rebuilt from the text boxes. On failure the fields stay as they
        ' are, and on success the last record is shown.
        Dim bRetorno = New CadastroCargoBusiness().Delete(cargo)
        If bRetorno = False Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            'Carrega o último registro e trava os campos
            cargo = New CadastroCargoBusiness().GetLast()
            Carregar(cargo)
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Trims each field and stores Nothing for an empty or spaces-only field. Funcao and Data
    ''' receive strings, so any conversion depends on their property types.
    ''' </summary>
    Private Function AlimentaObjeto() As CadastroCargo
        Dim cargo As New CadastroCargo

        If Not String.IsNullOrEmpty(funcaoTextBox.Text.Trim) Then
            cargo.Funcao = funcaoTextBox.Text.Trim
        Else : cargo.Funcao = Nothing
        End If

        If Not String.IsNullOrEmpty(dataAvaliacaoTextBox.Text.Trim) Then
            cargo.Data = dataAvaliacaoTextBox.Text.Trim
        Else : cargo.Data = Nothing
        End If

        If Not String.IsNullOrEmpty(situacaoTextBox.Text.Trim) Then
            cargo.Situacao = situacaoTextBox.Text.Trim
        Else : cargo.Situacao = Nothing
        End If

        If Not String.IsNullOrEmpty(atribuicoesTextBox.Text.Trim) Then
            cargo.Atribuicoes = atribuicoesTextBox.Text.Trim
        Else : cargo.Atribuicoes = Nothing
        End If

        Return cargo
    End Function
#Region "Cancelar Operação"
    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        'Se estiver cadastrando, carrega o último registro 
        'SENÃO, caso esteja alterando, cancela a alteração e carrega o anterior
        If operacao = EnumHelper.OperacaoNet.Novo Then
            ' A cancelled insert shows the last record, while a cancelled change reloads the
            ' record by ID and discards the edits.
            cargo = New CadastroCargoBusiness().GetLast
        Else
            'CONSISTÊNCIA
            cargo = New CadastroCargoBusiness().GetCadastroCargo(ID) ' pega o anterior
        End If

        Carregar(cargo)

        Trava(EnumHelper.Botoes.Inicio)
    End Sub
#End Region
#Region "Salvar Botão"
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' These checks use the trimmed text, as AlimentaObjeto does, so a field holding only
        ' spaces counts as blank.
        If funcaoTextBox.Text.Trim = "" Then
            MsgBox("Campo Função obrigatório em branco!", MsgBoxStyle.Information)
            funcaoTextBox.Focus()
            Exit Sub
        End If
        If dataAvaliacaoTextBox.Text.Trim = "" Then
            MsgBox("Campo Data Avaliação obrigatório em branco!", MsgBoxStyle.Information)
            dataAvaliacaoTextBox.Focus()
            Exit Sub
        End If
        If situacaoTextBox.Text.Trim = "" Then
            MsgBox("Campo Situação obrigatório em branco!", MsgBoxStyle.Information)
            situacaoTextBox.Focus()
            Exit Sub
        End If
        If atribuicoesTextBox.Text.Trim = "" Then
            MsgBox("Campo Atribuições obrigatório em branco!", MsgBoxStyle.Information)
            atribuicoesTextBox.Focus()
            Exit Sub
        End If
        'CONSISTÊNCIA
        cargo = AlimentaObjeto()
        ' A count above zero stops only inserts; an Update goes ahead even when a matching record
        ' exists.
        Dim x As Integer = New CadastroCargoBusiness().VerificaRegistro(cargo)
        If x > 0 And operacao = EnumHelper.OperacaoNet.Novo Then
            MsgBox("Registro Já existente", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim bRetorno As Boolean
        'Executa rotina para Inserir ou Atualizar conforme o estado de edição
        If operacao = EnumHelper.OperacaoNet.Novo Then
            bRetorno = New CadastroCargoBusiness().Insert(cargo)
        Else
            bRetorno = New CadastroCargoBusiness().Update(cargo)
        End If

        ' On failure the form stays in edit state so the user can correct the data and save again.
        If bRetorno = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(EnumHelper.Botoes.Inicio)
        End If
    End Sub
#End Region
    Private Sub dataAvaliacaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataAvaliacaoTextBox.KeyDown
        ' Enter moves on to Situação only once a date has been entered.
        If Not String.IsNullOrEmpty(dataAvaliacaoTextBox.Text.Trim) Then
            If e.KeyCode = Keys.Enter Then
                situacaoTextBox.Focus()
            End If
        End If
    End Sub
#Region "Pesquisar Registros Botão"
    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim frmPesquisaCargo As New PesquisaCadastroCargoForm
        Dim drDialog As DialogResult = frmPesquisaCargo.ShowDialog

        ' The search form's cargo is used whatever the dialog result. It is re-read through
        ' GetSingle before being shown.
        If frmPesquisaCargo.cargo IsNot Nothing Then
            cargo = New CadastroCargoBusiness().GetSingle(frmPesquisaCargo.cargo)
            Carregar(cargo)
        End If
        frmPesquisaCargo.Dispose()
    End Sub
#End Region
#Region "Primeiro Registro Botão"
    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        ' The local variable shadows the cargo field, so only the fields and ID change here.
        Dim cargo As CadastroCargo = New CadastroCargoBusiness().GetFirst()
        Carregar(cargo)
    End Sub
#End Region
#Region "Último Registro Botão"
    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Dim cargo As CadastroCargo = New CadastroCargoBusiness().GetLast()
        Carregar(cargo)
    End Sub
#End Region
#Region "Registro Anterior Botão"
    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' GetPrevious returns Nothing at the start of the table, and the current record then stays
        ' on screen.
        If Not IsNothing(ID) Then
            'CONSISTÊNCIA
            Dim cargo As CadastroCargo = New CadastroCargoBusiness().GetPrevious(ID)

            If cargo IsNot Nothing Then
                Carregar(cargo)
            End If
        End If
    End Sub
#End Region
#Region "Imprimir Botão"
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click

        Dim report As New Stimulsoft.Report.StiReport
        Dim dadosFirma As Firma = New FirmaBusiness().GetFirma()
        cargoList = New CadastroCargoBusiness().ListarPesquisa()
        Dim caminho As String = "C:\SyveLio\Folha_Net\relatorios\relatorio_CadastroCargo.mrt"

        report.Load(caminho)

        ' Clearing the template's own database connections leaves the firm data and cargo list
        ' registered below as the report's only data. The report is then compiled and previewed.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("firma", dadosFirma)
        report.RegData("cargoList", cargoList)
        report.Compile()
        report.Show()
    End Sub
#End Region
#Region "Próximo Registro Botão"
    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If Not IsNothing(ID) Then
            ' Walks forward from the displayed ID; when GetNext returns Nothing the current record
            ' stays displayed.
            Dim cargo As CadastroCargo = New CadastroCargoBusiness().GetNext(ID)

            If cargo IsNot Nothing Then
                Carregar(cargo)
            End If
        End If
    End Sub
#End Region
End Class

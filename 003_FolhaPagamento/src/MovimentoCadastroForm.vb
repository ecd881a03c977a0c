' Maintains the records of movement types (code, description, type) through a toolbar that
' supports first, previous, next and last navigation, new, edit, save, delete, cancel, search and
' print. Each action creates a fresh MovimentoCadastroBusiness call, then passes the returned
' record to Carregar, which fills the three input fields. The operacao field records whether the
' user started a new record or an edit. Save, cancel and the read-only state of the code box all
' depend on that field, so New or Edit must run before Save. Trava switches the toolbar and frame
' between the idle and editing states.
Imports Business
Public Class MovimentoCadastroForm

    ''' <summary>
    ''' Set only by the New and Edit buttons and never reset, so after a save it still holds the
    ''' last mode until one of those buttons is pressed again.
    ''' </summary>
    Dim operacao As EnumHelper.OperacaoNet
    Dim movimento As MovimentoCadastro

    Private Sub MovimentoForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        ' Centers the form in the primary screen's working area, which excludes the taskbar.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        ' Opens on the last record, and Carregar leaves the fields untouched if none exists.
        movimento = New MovimentoCadastroBusiness().GetLast()
        Carregar(movimento)


        Trava(EnumHelper.Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()

    End Sub


    ''' <summary>
    ''' Does nothing when given Nothing, so navigating past either end or loading from an empty
    ''' table keeps the current values on screen.
    ''' </summary>
    Private Sub Carregar(ByVal movimento As MovimentoCadastro)
        If movimento IsNot Nothing Then
            movimentoTextBox.Text = movimento.Movimento
            descricaoTextBox.Text = movimento.Descricao
            ' Concatenating with an empty string turns a Nothing type into an empty string. When
            ' no item matches exactly, FindStringExact returns -1, which clears the selection.
            tipoMovimentoComboBox.SelectedIndex = tipoMovimentoComboBox.FindStringExact(movimento.Tipo & "")
        End If
    End Sub

    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)

        ' The code is the record's key, so it is locked only while an existing record is being
        ' edited. In every other state, including new entry and idle, it stays editable and white.
        If (botoes = EnumHelper.Botoes.Editar And operacao = EnumHelper.OperacaoNet.Alteracao) Then
            movimentoTextBox.ReadOnly = True
            movimentoTextBox.BackColor = SystemColors.ControlLight
        Else
            movimentoTextBox.ReadOnly = False
            movimentoTextBox.BackColor = Color.White
        End If
    End Sub

    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click

        operacao = EnumHelper.OperacaoNet.Novo

        Trava(EnumHelper.Botoes.Editar)

        Utils.Limpar(principalPanel, Nothing)
        movimentoTextBox.Focus()

    End Sub

    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click

        ' An empty code box means no record is loaded, so there is nothing to edit.
        If movimentoTextBox.Text = "" Then
            MsgBox("Não foi encontrado registro para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If

        operacao = EnumHelper.OperacaoNet.Alteracao

        Trava(EnumHelper.Botoes.Editar)
        descricaoTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click

        If movimentoTextBox.Text = "" Then
            MsgBox("Campo Movimento obrigatório em branco!", MsgBoxStyle.Information)
            movimentoTextBox.Focus()
            Exit Sub

        End If


        If descricaoTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatório em branco!", MsgBoxStyle.Information)
            descricaoTextBox.Focus()
            Exit Sub
        End If


        ' The record is built from the screen before choosing between insert and update, so both
        ' branches send the same values.
        Dim movimento As MovimentoCadastro = AlimentaObjeto()
        Dim retorno As Boolean
        If operacao = EnumHelper.OperacaoNet.Novo Then
            ' In new mode the code is checked first. A result greater than zero means the code
            ' already exists, and the user may overwrite that record instead.
            Dim vrMovimento As Object = New Business.MovimentoCadastroBusiness().VerificaMovimento(movimentoTextBox.Text)

            If vrMovimento > 0 Then
                If MsgBox("Movimento Já Cadastrado, Deseja Editar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    retorno = New Business.MovimentoCadastroBusiness().Update(movimento)
                    If Not retorno Then
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                    End If
                    descricaoTextBox.Focus()
                    ' Both answers to the duplicate prompt leave the form in editing mode,
                    ' skipping the Trava call at the end.
                    Exit Sub
                Else
                    descricaoTextBox.Focus()
                    Exit Sub
                End If

            Else
                retorno = New Business.MovimentoCadastroBusiness().Insert(movimento)
            End If

        Else
            retorno = New Business.MovimentoCadastroBusiness().Update(movimento)
        End If


        If Not retorno Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub

        End If


        ' Trava is reached only after a successful insert or update. On failure the form stays in
        ' editing mode so the input is not lost.
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Function AlimentaObjeto() As MovimentoCadastro
        Dim movimento As New MovimentoCadastro
        movimento.Movimento = movimentoTextBox.Text
        movimento.Descricao = descricaoTextBox.Text
        movimento.Tipo = tipoMovimentoComboBox.Text

        Return movimento

    End Function

    Private Sub excluirButton_Click(sender As Object, e As EventArgs) Handles excluirButton.Click

        If movimentoTextBox.Text = "" Then
            MsgBox("Não foi encontrado registro para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        Else

            ' The answer is compared with MsgBoxResult.No, so closing the prompt any other way
            ' continues to the delete.
            Dim resposta As Integer = MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
            If resposta = MsgBoxResult.No Then
                Exit Sub
            End If

        End If

        ' Overwrites the form-level record with the values on screen. After a successful delete
        ' the last remaining record is shown.
        movimento = AlimentaObjeto()
        Dim retorno As Boolean
        retorno = New Business.MovimentoCadastroBusiness().Delete(movimento)


        If Not retorno Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Exit Sub
        Else
            movimento = New MovimentoCadastroBusiness().GetLast()
            Carregar(movimento)
        End If

    End Sub

    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        Dim movimento As New MovimentoCadastro
        ' A cancelled new entry has no saved version, so the last record is shown. A cancelled
        ' edit reloads the record by its code, which could not change because the code box was
        ' read-only.
        If operacao = EnumHelper.OperacaoNet.Novo Then
            movimento = New MovimentoCadastroBusiness().GetLast

            Carregar(movimento)
        Else
            'carrega dados antigo
            movimento = New MovimentoCadastroBusiness().GetMovimento(movimentoTextBox.Text)
            Carregar(movimento)
        End If
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click

        Dim frmPesq As New PesquisaMovimentoCadastroForm()
        Dim resultFrmPesq As Windows.Forms.DialogResult

        resultFrmPesq = frmPesq.ShowDialog()

        ' The search result is read whether or not the dialog was confirmed. A record loads only
        ' if the search form set its Movimento value.
        If frmPesq.Movimento IsNot Nothing Then
            movimento = New MovimentoCadastroBusiness().GetMovimento(frmPesq.Movimento)
            Carregar(movimento)
        End If
        frmPesq.Dispose()

    End Sub

    Private Sub movimentoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles movimentoTextBox.KeyPress

        Dim retorno As Short
        retorno = Asc(e.KeyChar)

        ' Utils.SoNumeros decides whether the key is accepted. A result of 0 marks the keystroke
        ' as handled, so it never reaches the box.
        retorno = Utils.SoNumeros(retorno, "")

        If retorno = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub movimentoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles movimentoTextBox.KeyDown
        ' Enter moves from the code to the description, and from the description to the Save
        ' button, so the form can be filled without the mouse.
        If e.KeyCode = Keys.Enter Then
            descricaoTextBox.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub descricaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles descricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
            Exit Sub
        End If
    End Sub

    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        Dim movimento As New MovimentoCadastro
        movimento = New MovimentoCadastroBusiness().GetFirst
        Carregar(movimento)
    End Sub

    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        ' Previous and Next are relative to the code shown, so they do nothing when no record is
        ' loaded.
        If movimentoTextBox.Text = "" Then
            Exit Sub
        End If

        Dim movimento As New MovimentoCadastro
        movimento = New MovimentoCadastroBusiness().GetPrevious(movimentoTextBox.Text)
        Carregar(movimento)
    End Sub

    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        If movimentoTextBox.Text = "" Then
            Exit Sub
        End If

        Dim movimento As New MovimentoCadastro
        movimento = New MovimentoCadastroBusiness().GetNext(movimentoTextBox.Text)
        Carregar(movimento)
    End Sub

    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click

        Dim movimento As New MovimentoCadastro
        movimento = New MovimentoCadastroBusiness().GetLast
        Carregar(movimento)
    End Sub

    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        ' Loads a report template from a fixed path and removes its stored database connections.
        ' Then it registers the company record and the full list as the data sources named Firma
        ' and Movimento. The template must be compiled after RegData and before it is shown.
        Dim report As New Stimulsoft.Report.StiReport
        Dim lista As List(Of MovimentoCadastro)

        lista = New MovimentoCadastroBusiness().List()
        Dim firma = New Business.FirmaBusiness().GetFirma()
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_MovimentoCadastro.mrt")
        report.Dictionary.Databases.Clear()

        report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
        report.RegData("Firma", firma)
        report.RegData("Movimento", lista)
        report.Compile()
        report.Show()

    End Sub
    ''' <summary>
    ''' Returns True when any MovimentoCadastroForm is open, including this instance once it is
    ''' shown.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of MovimentoCadastroForm).Any Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Focus given during Load can be lost before the form is first displayed, so the toolbar focus
    ''' and New button selection are applied again here.
    ''' </summary>
    Private Sub MovimentoCadastroForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub
End Class

' A Windows Forms screen for browsing and maintaining CBO records, each with a code, description
' and type, through Business.CBOBusiness. Navigation and search handlers fetch a record and hand
' it to Carregar, which fills the three inputs or clears them when given Nothing. The operacao
' field, set by the new and alter buttons, tells the save handler whether to insert or update and
' tells cancel which record to reload. Trava switches the toolbar and frame between the start
' state and the editing state, so editing runs as new or alter, then save or cancel. Printing
' sends the full list and the firm data to a Stimulsoft report.
Imports EnumHelper
Imports Stimulsoft.Report

Public Class CBOForm

#Region "Declaração de Variáveis"

    ''' <summary>
    ''' Stays Nothing until new or alter is pressed, and neither save nor cancel resets it, so a
    ''' later cancel still reads the last operation chosen.
    ''' </summary>
    Dim operacao As OperacaoNet = Nothing
    ''' <summary>
    ''' Assigned only by the search handler; the other handlers declare local variables of the same
    ''' name.
    ''' </summary>
    Dim cbo As Business.CBO

#End Region 'Declaração de Variáveis

#Region ""

    Private Sub CBOForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centers the form inside the primary screen's working area, the region not covered by the
        ' taskbar.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        Me.Activate()

        ' The form opens on the last record; if GetLast returns Nothing, Carregar leaves the
        ' inputs empty.
        Dim cbo As Business.CBO = New Business.CBOBusiness().GetLast()
        Me.Carregar(cbo)

        Me.Trava(EnumHelper.Botoes.Inicio)
        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()

    End Sub


    ''' <summary>
    ''' Receives Nothing when navigation or a lookup finds no record, and then clears the inputs
    ''' exactly as Limpar does.
    ''' </summary>
    Private Sub Carregar(ByVal cbo As Business.CBO)

        If cbo IsNot Nothing Then
            Me.codigoTextBox.Text = cbo.Codigo
            Me.descricaoTextBox.Text = cbo.Descricao
            Me.tipoComboBox.Text = cbo.Tipo
        Else
            Me.codigoTextBox.Clear()
            Me.descricaoTextBox.Clear()
            Me.tipoComboBox.SelectedIndex = -1

        End If

    End Sub


    ''' <summary>
    ''' Utils.Trava sets the shared locked or unlocked state, then the code field is handled on its
    ''' own: it is read-only and grey only while altering an existing record, so that record's key
    ''' cannot change. In every other state it is writable and white.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        Utils.Trava(Me.botoesToolStrip, botoes, Me.principalFrame, Nothing)
        If botoes = EnumHelper.Botoes.Editar AndAlso Me.operacao = OperacaoNet.Alteracao Then
            Me.codigoTextBox.ReadOnly = True
            Me.codigoTextBox.BackColor = SystemColors.ControlLight

        Else
            Me.codigoTextBox.ReadOnly = False
            Me.codigoTextBox.BackColor = Color.White
        End If
    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        Me.operacao = OperacaoNet.Novo
        ' operacao must be set before this call, because Trava reads it to decide whether the code
        ' field stays writable.
        Me.Trava(EnumHelper.Botoes.Editar)
        Me.Limpar()
        Me.codigoTextBox.Focus()

    End Sub

    Private Sub Limpar()
        Me.codigoTextBox.Clear()
        Me.descricaoTextBox.Clear()
        Me.tipoComboBox.SelectedIndex = -1
    End Sub


    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click

        ' An empty code means no record is loaded, for example after a clear or when the table is
        ' empty.
        If Me.codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The record is built from the displayed fields rather than reloaded from storage.
        Dim cbo As Business.CBO = Me.AlimentaObjeto()

        Dim deleteOK As Boolean = New Business.CBOBusiness().Delete(cbo)

        If Not deleteOK Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After a successful delete the form moves to the last record, or clears if GetLast
            ' returns Nothing.
            cbo = New Business.CBOBusiness().GetLast
            Me.Carregar(cbo)
        End If

    End Sub

    ''' <summary>
    ''' Copies the current input text into a new CBO without validation; the save handler checks
    ''' required fields before calling it, while delete only checks the code.
    ''' </summary>
    Public Function AlimentaObjeto() As Business.CBO
        Dim objeto As New Business.CBO
        objeto.Codigo = Me.codigoTextBox.Text
        objeto.Descricao = Me.descricaoTextBox.Text
        ' Tipo is saved as the item's text (Ocupação, Sinônimo, Família), which Carregar selects
        ' again.
        objeto.Tipo = Me.tipoComboBox.Text

        Return objeto

    End Function

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim cbo As New Business.CBO
        ' A cancelled new record has no stored version, so the last record is shown instead. A
        ' cancelled alteration reloads the stored record by its read-only code, which discards the
        ' edits.
        If Me.operacao = OperacaoNet.Novo Then
            cbo = New Business.CBOBusiness().GetLast()
        Else
            cbo = New Business.CBOBusiness().GetCBO(Me.codigoTextBox.Text)
        End If
        Me.Carregar(cbo)
        Me.Trava(EnumHelper.Botoes.Inicio)

    End Sub

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress
        Dim codigoChar As Short = Asc(e.KeyChar)

        ' When Utils.SoNumeros returns 0 for the key's character code, setting e.Handled keeps
        ' that character out of the text box.
        codigoChar = Utils.SoNumeros(codigoChar, "")

        If codigoChar = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click

        If Me.codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Alteration keeps the current values and only unlocks them. Focus goes to the description
        ' because Trava makes the code read-only in this mode.
        Me.operacao = OperacaoNet.Alteracao
        Me.Trava(EnumHelper.Botoes.Editar)

        Me.descricaoTextBox.Focus()

    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Required fields are checked in the order code, description, type, stopping at the first
        ' empty one and focusing it.
        If Me.codigoTextBox.Text = "" Then
            MsgBox("Campo Codigo obrigatório em branco!", MsgBoxStyle.Information)
            Me.codigoTextBox.Focus()
            Exit Sub
        End If
        If Me.descricaoTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatório em branco!", MsgBoxStyle.Information)
            Me.descricaoTextBox.Focus()
            Exit Sub
        End If
        If Me.tipoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Tipo obrigatório em branco!", MsgBoxStyle.Information)
            Me.tipoComboBox.Focus()
            Exit Sub
        End If

        Dim cbo As Business.CBO = Me.AlimentaObjeto

        Dim saveOK As Boolean

        If Me.operacao = OperacaoNet.Novo Then
            ' For a new record, any VerificaCodigo result above zero blocks the insert. The inputs
            ' are then cleared while the form stays in the editing state.
            Dim verificaCodigo As Integer = New Business.CBOBusiness().VerificaCodigo(Me.codigoTextBox.Text)
            If verificaCodigo > 0 Then
                MsgBox("Código Já existente!", MsgBoxStyle.Information)
                Me.codigoTextBox.Focus()
                Me.Limpar()
                Exit Sub
            Else
                saveOK = New Business.CBOBusiness().Insert(cbo)
            End If
        Else
            saveOK = New Business.CBOBusiness().Updade(cbo)
        End If

        ' On failure the form stays in editing mode with the inputs intact. On success it returns
        ' to the start state with the saved values still shown.
        If Not saveOK Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Me.Trava(EnumHelper.Botoes.Inicio)
        End If

    End Sub

    Private Sub tipoComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipoComboBox.KeyDown
        ' Delete clears the type selection, which the save check then reports as missing. Enter
        ' moves to the save button, ending the keyboard chain that runs code, then description,
        ' then type.
        Select Case e.KeyCode
            Case Keys.Delete
                Me.tipoComboBox.SelectedIndex = -1
            Case Keys.Enter
                Me.botoesToolStrip.Focus()
                Me.salvarButton.Select()
        End Select
    End Sub

#End Region

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisaCBOForm As New PesquisaCBOForm()

        Dim resultado As DialogResult = pesquisaCBOForm.ShowDialog()

        ' The dialog's DialogResult is not checked. A record is loaded whenever the dialog exposes
        ' a code, and nothing changes when Codigo is Nothing.
        If pesquisaCBOForm.Codigo IsNot Nothing Then

            cbo = New Business.CBOBusiness().GetCBO(pesquisaCBOForm.Codigo)

            Carregar(cbo)
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        pesquisaCBOForm.Dispose()
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Dim cbo As Business.CBO = New Business.CBOBusiness().GetFirst()
        Me.Carregar(cbo)

    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Previous and next need a current code as their reference point. At either end, when
        ' Nothing comes back, the current record stays on screen.
        If Me.codigoTextBox.Text = "" Then
            Exit Sub
        End If

        Dim cbo As Business.CBO = New Business.CBOBusiness().GetPrevious(Me.codigoTextBox.Text)
        If cbo IsNot Nothing Then
            Me.Carregar(cbo)
        End If

    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If Me.codigoTextBox.Text = "" Then
            Exit Sub
        End If

        Dim cbo As Business.CBO = New Business.CBOBusiness().GetNext(Me.codigoTextBox.Text)
        If cbo IsNot Nothing Then
            Me.Carregar(cbo)
        End If

    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Dim cbo As Business.CBO = New Business.CBOBusiness().GetLast()
        Me.Carregar(cbo)

    End Sub

    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.descricaoTextBox.Focus()
        End If
    End Sub

    Private Sub descricaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tipoComboBox.Focus()
        End If

    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport

        Dim cbo As List(Of Business.CBO) = New Business.CBOBusiness().List()
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        ' The layout is read from a fixed path, and its design-time database connections are
        ' removed. The lists registered below under the names Firma and CBO, plus the usuario
        ' variable, supply the data instead.
        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_CBO.mrt")
        relatorio.Dictionary.Databases.Clear()

        relatorio.Dictionary.Variables.Item("usuario").Value = Business.Shared.Usuario

        relatorio.RegData("Firma", firma)
        relatorio.RegData("CBO", cbo)

        relatorio.Compile()

        relatorio.Show()

    End Sub

    Private Sub CBOForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Repeats the focus steps from Load, since focus set during Load can be lost when the form
        ' is first displayed.
        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()

    End Sub

    ''' <summary>
    ''' Returns True when any CBOForm, this one included, is open. With no declared return type, the
    ''' result is returned as Object.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of CBOForm).Any Then
            Return True

        Else
            Return False
        End If
    End Function
End Class

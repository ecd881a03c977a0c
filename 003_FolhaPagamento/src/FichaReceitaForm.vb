' Shows one FichaReceita record at a time in text boxes and lets the user create, change, delete,
' browse, search and print records through FichaReceitaBusiness. Carregar copies a record into the
' controls, and AlimentaObjeto builds a new record from them, so the screen holds the only working
' copy between calls. The operacao field is set by the New and Change buttons. It decides whether
' Trava locks the key fields, whether Save inserts or updates, and what Cancel reloads. Trava
' switches the toolbar and input frame between the browsing state (Inicio) and the editing state
' (Editar).
Imports Business

Public Class FichaReceitaForm

    ''' <summary>
    ''' Starts as the enum's default value until New or Change sets it. It is not reset after saving
    ''' or cancelling, so it keeps the last chosen operation.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet = Nothing

    ''' <summary>
    ''' Set only by the search button; every other action loads records into the controls without
    ''' touching it.
    ''' </summary>
    Private fichaReceita As FichaReceita

#Region "Carregamento"

    Private Sub FichaReceitaForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Normalizar form
        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area; for example, a 600-wide form on a
        ' 1366-wide area gets X = (1366 - 600) / 2 = 383.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        Dim FRBusiness As FichaReceitaBusiness = New FichaReceitaBusiness()
        Dim fr As FichaReceita = FRBusiness.GetLast
        ' Carregar ignores Nothing, so if GetLast returns no record the fields stay blank.
        Carregar(fr)

        Trava(EnumHelper.Botoes.Inicio)
        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()

    End Sub

    ''' <summary>
    ''' Repeats the focus calls from Load, because focus requested before the form is visible may
    ''' not stick. Here the toolbar's New button ends up selected.
    ''' </summary>
    Private Sub FichaReceitaForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()
    End Sub

    Public Sub Carregar(fichaReceita As Business.FichaReceita)

        If (fichaReceita Is Nothing) Then
            Exit Sub
        End If

        ' codigoTextBox_TextChanged recomputes the digit when the code reaches 4 characters.
        ' Because Codigo is written before Digito, the stored digit overwrites the computed one.
        Me.codigoTextBox.Text = fichaReceita.Codigo
        Me.digitoTextBox.Text = fichaReceita.Digito
        Me.elementoTextBox.Text = fichaReceita.Rubrica
        ' UnidadeOrcamentaria is split by position into 2, 3 and 3 characters; for example,
        ' "01122003" gives "01", "122" and "003". Mid returns an empty string for parts past the
        ' end of a shorter value.
        Me.funcaoTextBox.Text = Mid(fichaReceita.UnidadeOrcamentaria, 1, 2)
        Me.subFuncaoTextBox.Text = Mid(fichaReceita.UnidadeOrcamentaria, 3, 3)
        Me.programaTextBox.Text = Mid(fichaReceita.UnidadeOrcamentaria, 6, 3)
        ' Recurso is stored one-based while the combo index is zero-based, so Recurso 1 selects
        ' the first item. AlimentaObjeto applies the reverse +1.
        Me.recursoComboBox.SelectedIndex = fichaReceita.Recurso - 1
        Me.aplicacaoTextBox.Text = fichaReceita.Aplicacao
        Me.convenioTextBox.Text = fichaReceita.Convenio
        Me.planoContaTextBox.Text = fichaReceita.Plano


    End Sub

#End Region

#Region "Botões"

    ''' <summary>
    ''' Sets operacao before calling Trava because Trava reads it. With Novo, the code and digit
    ''' boxes stay editable, and then every field is cleared.
    ''' </summary>
    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click

        Me.operacao = EnumHelper.OperacaoNet.Novo

        Trava(EnumHelper.Botoes.Editar)
        Limpar()

        Me.codigoTextBox.Focus()

    End Sub

    ''' <summary>
    ''' Utils.Trava switches the toolbar and principalFrame for the given state. Afterwards, the
    ''' code and digit boxes are locked and greyed only while an existing record is being edited, so
    ''' its key cannot change during an update. In every other case they are editable and white.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)

        Utils.Trava(Me.botoesToolStrip, botoes, Me.principalFrame, Nothing)

        If botoes = EnumHelper.Botoes.Editar And Me.operacao = EnumHelper.OperacaoNet.Alteracao Then
            Me.codigoTextBox.ReadOnly = True
            Me.codigoTextBox.BackColor = SystemColors.ControlLight
            Me.digitoTextBox.ReadOnly = True
            Me.digitoTextBox.BackColor = SystemColors.ControlLight

        Else
            Me.codigoTextBox.ReadOnly = False
            Me.codigoTextBox.BackColor = Color.White
            Me.digitoTextBox.ReadOnly = False
            Me.digitoTextBox.BackColor = Color.White

        End If


    End Sub

    ''' <summary>
    ''' Resets every input, including the combo selection to -1 (none), which salvar reports as a
    ''' missing Fonte de Recurso.
    ''' </summary>
    Private Sub Limpar()

        Me.codigoTextBox.Clear()
        Me.digitoTextBox.Clear()
        Me.elementoTextBox.Clear()
        Me.funcaoTextBox.Clear()
        Me.subFuncaoTextBox.Clear()
        Me.programaTextBox.Clear()
        Me.recursoComboBox.SelectedIndex = -1
        Me.aplicacaoTextBox.Clear()
        Me.convenioTextBox.Clear()
        Me.planoContaTextBox.Clear()


    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click

        ' An empty code box means no record is loaded, so there is nothing to change.
        If Me.codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", vbInformation)
            Exit Sub
        End If

        ' Must be set before Trava so that the key boxes are locked; focus then goes to the first
        ' editable field after them.
        Me.operacao = EnumHelper.OperacaoNet.Alteracao

        Me.Trava(EnumHelper.Botoes.Editar)
        Me.elementoTextBox.Focus()

    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click

        ' Records are read again from the business layer so that edits made in the controls are
        ' discarded.
        Dim fReceita As List(Of FichaReceita) = New FichaReceitaBusiness().List()

        If Me.operacao = EnumHelper.OperacaoNet.Novo Then

            ' After a new record is cancelled, the last record in the list is shown. With an empty
            ' list Carregar gets Nothing and leaves the blank fields.
            Carregar(fReceita.LastOrDefault)

        Else

            ' In change mode the key boxes are locked, so the code on screen still identifies the
            ' record being edited, and its stored version is found in the full list and shown
            ' again.
            Carregar(fReceita.Where(Function(fichaReceita) fichaReceita.Codigo = Me.codigoTextBox.Text).First())

        End If

        Trava(EnumHelper.Botoes.Inicio)

    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click

        'Não excluir caso não haja um registro na tela

        If Me.codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", vbInformation)
            Exit Sub
        End If

        If MsgBox("Deseja realmente excluir esse resgistro?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        End If

        ' The record is built from the current controls, so the key shown on screen decides which
        ' record is removed. After success the last record is displayed, and the toolbar state is
        ' left as it was.
        Dim fichareceitaLocal As FichaReceita = Me.AlimentaObjeto()
        Dim ok As Boolean = New Business.FichaReceitaBusiness().Delete(fichareceitaLocal)

        If Not ok Then
            MsgBox("Erro ao excluir registro!", vbCritical)
        Else
            fichareceitaLocal = New Business.FichaReceitaBusiness().GetLast()
            Carregar(fichareceitaLocal)

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Builds a new FichaReceita from the controls without validating them. salvar checks required
    ''' fields before calling it, while excluir uses it as is. The three programmatic parts are
    ''' concatenated (e.g. "01" &amp; "122" &amp; "003" gives "01122003"), and the combo index is
    ''' shifted back to one-based, so no selection (-1) gives "0".
    ''' </summary>
    Public Function AlimentaObjeto() As FichaReceita

        Dim fichareceitaLocal As FichaReceita = New FichaReceita()

        fichareceitaLocal.Codigo = Me.codigoTextBox.Text
        fichareceitaLocal.Digito = Me.digitoTextBox.Text
        fichareceitaLocal.Rubrica = Me.elementoTextBox.Text
        fichareceitaLocal.UnidadeOrcamentaria = Me.funcaoTextBox.Text & Me.subFuncaoTextBox.Text & Me.programaTextBox.Text
        fichareceitaLocal.Recurso = CStr(Me.recursoComboBox.SelectedIndex + 1)
        fichareceitaLocal.Aplicacao = Me.aplicacaoTextBox.Text
        fichareceitaLocal.Convenio = Me.convenioTextBox.Text
        fichareceitaLocal.Plano = Me.planoContaTextBox.Text

        Return fichareceitaLocal

    End Function

    ''' <summary>
    ''' Checks the fields in screen order and stops at the first empty one, putting focus on it.
    ''' elementoTextBox is not checked.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click


        If Me.codigoTextBox.Text = "" Then

            MsgBox("Campo Ficha obrigatório em branco!", vbInformation)
            Me.codigoTextBox.Focus()
            Exit Sub

        End If

        If Me.digitoTextBox.Text = "" Then

            MsgBox("Campo Digito inválido!", vbInformation)
            Me.digitoTextBox.Focus()
            Exit Sub

        End If

        If Me.funcaoTextBox.Text = "" Then
            MsgBox("Campo Programática obrigatório em branco!", vbInformation)
            Me.funcaoTextBox.Focus()
            Exit Sub
        End If

        If Me.subFuncaoTextBox.Text = "" Then
            MsgBox("Campo Programática obrigatório em branco!", vbInformation)
            Me.subFuncaoTextBox.Focus()
            Exit Sub
        End If

        If Me.programaTextBox.Text = "" Then
            MsgBox("Campo Programática obrigatório em branco!", vbInformation)
            Me.programaTextBox.Focus()
            Exit Sub
        End If

        If Me.recursoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Fonte de Recurso obrigatório em branco", vbInformation)
            Me.recursoComboBox.Focus()
            Exit Sub
        End If

        If Me.aplicacaoTextBox.Text = "" Then
            MsgBox("Campo Aplicação obrigatório em branco!", vbInformation)
            Me.aplicacaoTextBox.Focus()
            Exit Sub
        End If

        If Me.convenioTextBox.Text = "" Then
            MsgBox("Campo Aplicação obrigatório em branco!", vbInformation)
            Me.convenioTextBox.Focus()
            Exit Sub
        End If

        If Me.planoContaTextBox.Text = "" Then
            MsgBox("Campo Plano de Contas obrigatório em branco!", vbInformation)
            Me.planoContaTextBox.Focus()
            Exit Sub
        End If

        Dim fRL As FichaReceita = Me.AlimentaObjeto() ' fichareceita local
        Dim ok As Boolean

        ' Only Novo inserts; any other value of operacao, including its starting default, goes to
        ' Update.
        If Me.operacao = EnumHelper.OperacaoNet.Novo Then

            Dim numCodigoRegistro As Integer = New Business.FichaReceitaBusiness().VerificaCodigo(Me.codigoTextBox.Text)

            ' A count above zero means a record with this code is already stored. The insert is
            ' refused and the whole form is cleared while it stays in edit mode.
            If numCodigoRegistro > 0 Then

                MsgBox("Código Já existente!", vbInformation)
                Me.codigoTextBox.Focus()
                Me.Limpar()

                Exit Sub

            End If

            ok = New Business.FichaReceitaBusiness().Insert(fRL)

        Else

            ok = New Business.FichaReceitaBusiness().Update(fRL)

        End If


        ' On failure the form remains in edit mode so the user can retry. On success it returns to
        ' the browsing state, leaving operacao unchanged.
        If Not ok Then
            MsgBox("Erro ao salvar!", vbCritical)
        Else
            Trava(EnumHelper.Botoes.Inicio)
        End If


    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click

        Dim pesquisaForm As PesquisaFichaReceitaForm = New PesquisaFichaReceitaForm()
        ' The dialog is modal, so its Codigo property is read only after it closes; Nothing there
        ' means no record was chosen.
        Dim dialogResult As DialogResult = pesquisaForm.ShowDialog()

        If Not pesquisaForm.Codigo Is Nothing Then
            ' Codigo is converted with CInt, so it must hold a numeric value.
            Me.fichaReceita = New FichaReceitaBusiness().GetFichaReceita(CInt(pesquisaForm.Codigo))
            Carregar(Me.fichaReceita)
        End If
        ' Forms shown with ShowDialog are not disposed when closed, so it is released here after
        ' its Codigo has been read.
        pesquisaForm.Dispose()

    End Sub

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress


        ' Each typed character goes through Utils.SoNumeros; a zero result marks the key as
        ' handled, so the character is not inserted. The same pattern repeats for the other
        ' numeric boxes below.
        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then e.Handled = True

    End Sub
    
    Private Sub digitoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles digitoTextBox.KeyPress

        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub funcaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcaoTextBox.KeyPress

        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then e.Handled = True


    End Sub

    Private Sub subFuncaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles subFuncaoTextBox.KeyPress

        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub programaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles programaTextBox.KeyPress

        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub aplicacaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles aplicacaoTextBox.KeyPress

        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub convenioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles convenioTextBox.KeyPress

        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub planoContaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles planoContaTextBox.KeyPress

        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then e.Handled = True

    End Sub

    Private Sub recursoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles recursoComboBox.KeyDown
        ' Enter moves on like the text boxes do. Delete clears the selection, which salvar then
        ' reports as missing.
        Select Case e.KeyCode
            Case Keys.Enter
                Me.aplicacaoTextBox.Focus()
            Case Keys.Delete
                Me.recursoComboBox.SelectedIndex = -1
        End Select
    End Sub

#Region "Botoes de Navegação"

    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        ' Carregar ignores Nothing, so when a navigation call returns no record the current one
        ' stays on screen.
        Dim fichareceita As FichaReceita = New FichaReceitaBusiness().GetFirst()
        Carregar(fichareceita)
    End Sub

    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        ' Previous and next are looked up relative to the code shown, so they do nothing when no
        ' record is loaded.
        If Me.codigoTextBox.Text <> "" Then
            Dim fichareceita As FichaReceita = New FichaReceitaBusiness().GetPrevious(Me.codigoTextBox.Text)
            Carregar(fichareceita)
        End If
    End Sub

    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        If Me.codigoTextBox.Text <> "" Then
            Dim fichareceita As FichaReceita = New FichaReceitaBusiness().GetNext(Me.codigoTextBox.Text)
            Carregar(fichareceita)
        End If
    End Sub

    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        Dim fichareceita As FichaReceita = New FichaReceitaBusiness().GetLast()
        Carregar(fichareceita)
    End Sub

#End Region

#Region "Navegação por KeyCode"

    ''' <summary>
    ''' Enter walks the fields in screen order: code, digit, element, function, subfunction,
    ''' program, resource, application, agreement, account plan, and finally the Save button.
    ''' </summary>
    Private Sub codigoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.digitoTextBox.Focus()
        End If
    End Sub

    Private Sub digitoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles digitoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.elementoTextBox.Focus()
        End If
    End Sub

    Private Sub elementoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles elementoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.funcaoTextBox.Focus()
        End If
    End Sub

    Private Sub funcaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.subFuncaoTextBox.Focus()
        End If
    End Sub

    Private Sub subFuncaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles subFuncaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.programaTextBox.Focus()
        End If
    End Sub

    Private Sub programaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles programaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.recursoComboBox.Focus()
        End If
    End Sub

    Private Sub aplicacaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles aplicacaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.convenioTextBox.Focus()
        End If
    End Sub

    Private Sub convenioTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles convenioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.planoContaTextBox.Focus()
        End If
    End Sub

    Private Sub planoContaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles planoContaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The last field hands focus to the toolbar with Save selected.
            Me.botoesToolStrip.Focus()
            Me.salvarButton.Select()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Prints all records, not only the one on screen, using a Stimulsoft template loaded from a
    ''' fixed path. The names "Firma", "FichaReceita" and "usuario" must match those defined in the
    ''' template. The report is compiled after the data is registered, then shown.
    ''' </summary>
    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click

        Dim relatorio As New Stimulsoft.Report.StiReport
        Dim frBusiness As FichaReceitaBusiness = New FichaReceitaBusiness()
        Dim firmaBusiness As FirmaBusiness = New FirmaBusiness()

        Dim fichareceitaList As List(Of Business.FichaReceita) = frBusiness.List
        Dim firma As Firma = firmaBusiness.GetFirma

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaReceita.mrt")

        relatorio.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("FichaReceita", fichareceitaList)

        relatorio.Compile()
        relatorio.Show()

    End Sub

    ''' <summary>
    ''' Computes a check digit from the first three characters of the code, weighted 9, 7 and 3. For
    ''' "1234" the sum is 1*9 + 2*7 + 3*9/3... that is, 1*9 + 2*7 + 3*3 = 32, which is above 10, so
    ''' its second character gives 2; the fourth character is not used. The largest possible sum is
    ''' 171.
    ''' </summary>
    Public Function VerificaDigito() As Integer
        Try
            Dim CartaoLocal As Integer = 0

            Dim Cartao(2) As Integer
            Cartao(0) = Mid(Me.codigoTextBox.Text, 1, 1)
            Cartao(1) = Mid(Me.codigoTextBox.Text, 2, 1)
            Cartao(2) = Mid(Me.codigoTextBox.Text, 3, 1)

            Cartao(0) = Cartao(0) * 9
            Cartao(1) = Cartao(1) * 7
            Cartao(2) = Cartao(2) * 3

            CartaoLocal = Cartao(0) + Cartao(1) + Cartao(2)

            ' Mid works on the number as text, so 171 becomes "171" and position 3 gives 1. A sum
            ' of exactly 100 skips this step, and the next step yields "0". A sum of exactly 10
            ' passes both tests and is returned as 10.
            If CartaoLocal > 100 Then
                CartaoLocal = Mid(CartaoLocal, 3, 1)
            End If

            If CartaoLocal > 10 Then
                CartaoLocal = Mid(CartaoLocal, 2, 1)
            End If

            Return CartaoLocal
        Catch ex As Exception
            ' A non-digit character or a code shorter than three characters makes the Integer
            ' conversion throw. The user is told, and Nothing is returned, which is 0 for Integer.
            MsgBox("Erro ao gerar digito!", vbCritical)
            Return Nothing
        End Try
        
    End Function

    ''' <summary>
    ''' Fires both for typing and for Carregar setting the text. So loading a 4-character code also
    ''' recomputes the digit and moves focus to the element box.
    ''' </summary>
    Private Sub codigoTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoTextBox.TextChanged
        If Me.codigoTextBox.Text.Length = 4 Then
            Me.digitoTextBox.Text = VerificaDigito()
            Me.elementoTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when any FichaReceitaForm, including this one once it is shown, is in
    ''' Application.OpenForms. With no declared return type, the result is an Object.
    ''' </summary>
    Public Function VerificaAbertura()

        Dim formlocal = From [form] In Application.OpenForms.OfType(Of FichaReceitaForm)()

        If formlocal.Any Then
            Return True
        Else
            Return False
        End If

    End Function

End Class

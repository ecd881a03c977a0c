''' <summary>
''' Maintains economic-account records (code, grade and name) on a form that opens on the last
''' record, browses first, previous, next and last, and creates, edits, deletes, searches and prints
''' records, all through Business.ContaEconomicaBusiness. The operacao field holds whether a pending
''' edit is a new record or an alteration. novoButton and alterarButton set it, and the save and
''' cancel handlers read it to choose Insert or Update and to pick which record to reload. Trava
''' switches the toolbar and frame between the start and edit states and locks the code box during
''' an alteration. Each business call creates a fresh ContaEconomicaBusiness instance.
''' </summary>
Public Class ContaEconomicaForm

    ''' <summary>
    ''' Set to Novo by novoButton and to Alteracao by alterarButton, and never reset after a save or
    ''' cancel, so Trava and the save and cancel handlers always see the last value set.
    ''' </summary>
    Private operacao As New EnumHelper.OperacaoNet
    ''' <summary>
    ''' Holds only the record picked through the search dialog; every other handler works from the
    ''' text boxes instead.
    ''' </summary>
    Private contaEconomica As Business.ContaEconomica

    Private Sub ContaEconomicaForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area; for example, a 1920-wide area and
        ' an 800-wide form give X = (1920 - 800) / 2 = 560.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        Me.Activate()

        Dim businessContaEconomica = New Business.ContaEconomicaBusiness()
        ' The form opens on the last record; if GetLast returns Nothing, Carregar leaves the boxes
        ' as they are.
        Dim upContaEconomica = businessContaEconomica.GetLast()
        Me.Carregar(upContaEconomica)
        Me.Trava(EnumHelper.Botoes.Inicio)
        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()
    End Sub

    Private Sub Carregar(contaEconomica As Business.ContaEconomica)
        ' A Nothing record leaves the current box contents untouched, which is why the delete
        ' handler calls Limpar itself when no record remains.
        If contaEconomica IsNot Nothing Then
            codigoTextBox.Text = contaEconomica.Codigo
            grauTextBox.Text = contaEconomica.Grau
            nomeTextBox.Text = contaEconomica.Nome
        End If
    End Sub

    Private Sub novoButton_Click(sender As Object, e As EventArgs) Handles novoButton.Click
        Me.operacao = EnumHelper.OperacaoNet.Novo
        Me.Trava(EnumHelper.Botoes.Editar)
        ' operacao is set before Trava because Trava reads it; for Novo, the code box stays
        ' editable.
        Me.Limpar()
        Me.codigoTextBox.Focus()
    End Sub

    Private Sub Trava(botoes As EnumHelper.Botoes)
        Utils.Trava(Me.botoesToolStrip, botoes, Me.principalFrame, Nothing)
        ' The code box is read-only only while an existing record is being altered, so the code
        ' identifying that record cannot change; in every other state it is editable and white.
        If botoes = EnumHelper.Botoes.Editar And Me.operacao = EnumHelper.OperacaoNet.Alteracao Then
            codigoTextBox.ReadOnly = True
            codigoTextBox.BackColor = SystemColors.ControlLight
        Else
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = Color.White
        End If
    End Sub

    Private Sub Limpar()
        codigoTextBox.Clear()
        grauTextBox.Clear()
        nomeTextBox.Clear()
    End Sub

    Private Sub alterarButton_Click(sender As Object, e As EventArgs) Handles alterarButton.Click
        ' An empty code box means no record is loaded, so there is nothing to alter.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Return
        End If
        Me.operacao = EnumHelper.OperacaoNet.Alteracao
        Me.Trava(EnumHelper.Botoes.Editar)
        Me.grauTextBox.Focus()
    End Sub

    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        Dim businessContaEconomica = New Business.ContaEconomicaBusiness()
        Dim listContaEconomica = businessContaEconomica.ListEconomica()
        ' A cancelled new record falls back to the last record in ListEconomica; a cancelled
        ' alteration reloads the stored record whose code is in the box, discarding the edited
        ' grade and name.
        If Me.operacao = EnumHelper.OperacaoNet.Novo Then
            Me.Carregar(listContaEconomica.LastOrDefault)
        Else
            Me.Carregar(listContaEconomica.Where(Function(contaEconomica) contaEconomica.Codigo = codigoTextBox.Text).First)
        End If
        Me.Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub excluirButton_Click(sender As Object, e As EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Return
        End If

        If MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The record sent to Delete is built from the boxes, so it carries the displayed code and
        ' values.
        Dim upContaEconomica = AlimentaObjeto()
        Dim businessContaEconomica = New Business.ContaEconomicaBusiness()
        Dim sucesso = businessContaEconomica.Delete(upContaEconomica)

        If sucesso = False Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Return
        End If

        ' After a delete, the last record is shown, or the fields are cleared when none is left.
        upContaEconomica = New Business.ContaEconomicaBusiness().GetLast()
        If upContaEconomica Is Nothing Then Me.Limpar()
        Me.Carregar(upContaEconomica)
    End Sub

    ''' <summary>
    ''' Copies the three boxes into a new record; save and delete both build their record this way,
    ''' so unsaved edits in the boxes go with it.
    ''' </summary>
    Public Function AlimentaObjeto() As Business.ContaEconomica
        Dim upContaEconomica As New Business.ContaEconomica

        upContaEconomica.Codigo = codigoTextBox.Text
        upContaEconomica.Grau = grauTextBox.Text
        upContaEconomica.Nome = nomeTextBox.Text

        Return upContaEconomica
    End Function

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        ' The checks run in order (code empty, code length, grade, name); the first that fails
        ' shows a message, focuses its box and stops the save.
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Código obrigatório em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Return
        End If

        ' Len counts characters, so "12345" fails with 5 and "012345" passes; a code longer than
        ' six characters also passes this check.
        If Len(codigoTextBox.Text) < 6 Then
            MsgBox("Campo Código deve conter 6 dígitos!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Return
        End If

        If grauTextBox.Text = "" Then
            MsgBox("Campo Grau obrigatório em branco!", MsgBoxStyle.Information)
            grauTextBox.Focus()
            Return
        End If

        If nomeTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatorio em branco!", MsgBoxStyle.Information)
            nomeTextBox.Focus()
            Return
        End If

        Dim upContaEconomica = AlimentaObjeto()
        Dim sucesso As Boolean

        If operacao = EnumHelper.OperacaoNet.Novo Then
            ' Only a new record is checked for a duplicate code; a count above zero aborts the
            ' save, and Limpar then empties all three boxes, so the user must retype everything.
            Dim contasEconomicas As Integer = New Business.ContaEconomicaBusiness().VerificaCodigo(CInt(codigoTextBox.Text))
            If contasEconomicas > 0 Then
                MsgBox("Código Já existente!", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                Me.Limpar()
                Return
            End If
            sucesso = New Business.ContaEconomicaBusiness().Insert(upContaEconomica)
        Else
            sucesso = New Business.ContaEconomicaBusiness().Update(upContaEconomica)
        End If

        If sucesso = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            ' On failure a new record's fields are cleared and the form stays in edit mode, because
            ' Trava is not called.
            If operacao = EnumHelper.OperacaoNet.Novo Then
                Me.Limpar()
            End If
            Return
        End If

        ' Only a successful save returns the form to the start state.
        Me.Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click
        Dim pesquisaContaEconomicaForm = New PesquisaContaEconomicaForm()
        Dim dialogResult As DialogResult

        dialogResult = pesquisaContaEconomicaForm.ShowDialog

        ' Codigo is read whatever the dialog result is; a Nothing code loads nothing and the
        ' current record stays shown.
        If pesquisaContaEconomicaForm.Codigo IsNot Nothing Then
            Dim businessCongaEconomica = New Business.ContaEconomicaBusiness()
            Me.contaEconomica = businessCongaEconomica.GetContaEconomica(CInt(pesquisaContaEconomicaForm.Codigo))

            Me.Carregar(contaEconomica)
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        pesquisaContaEconomicaForm.Dispose()
    End Sub

    Private Sub codigoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoTextBox.KeyPress
        ' Each typed character goes to Utils.SoNumeros, and a returned 0 marks the key handled so
        ' the TextBox drops it.
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub grauTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles grauTextBox.KeyPress
        ' Same keystroke filter as the code box.
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        Dim businessContaEconomica = New Business.ContaEconomicaBusiness()
        Dim upContaEconomica = businessContaEconomica.GetFirst()
        Me.Carregar(upContaEconomica)
    End Sub

    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        ' Previous needs the current code as its anchor, so with an empty box it does nothing; a
        ' Nothing result leaves the current record shown.
        If codigoTextBox.Text <> "" Then
            Dim businessContaEconomica = New Business.ContaEconomicaBusiness()
            Dim upContaEconomica = businessContaEconomica.GetPrevious(codigoTextBox.Text)
            Me.Carregar(upContaEconomica)
        End If
    End Sub

    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        ' Next uses the current code as its anchor in the same way as previous.
        If codigoTextBox.Text <> "" Then
            Dim businessContaEconomica = New Business.ContaEconomicaBusiness()
            Dim upContaEconomica = businessContaEconomica.GetNext(codigoTextBox.Text)
            Me.Carregar(upContaEconomica)
        End If
    End Sub

    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        Dim businessContaEconomica = New Business.ContaEconomicaBusiness()
        Dim upContaEconomica = businessContaEconomica.GetLast()
        Me.Carregar(upContaEconomica)
    End Sub

    Private Sub codigoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoTextBox.KeyDown
        ' Enter moves from code to grade to name, then to the save button.
        If e.KeyCode = Keys.Enter Then
            grauTextBox.Focus()
        End If
    End Sub

    Private Sub grauTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles grauTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            nomeTextBox.Focus()
        End If
    End Sub

    Private Sub nomeTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles nomeTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        ' The report takes the full List (not ListEconomica) plus the firm record. Databases are
        ' cleared so that the report reads only the objects registered here, and
        ' Business.Shared.Usuario fills the usuario variable. The data is registered before
        ' Compile and Show.
        Dim relatorio = New Stimulsoft.Report.StiReport
        Dim businessContaEconomica = New Business.ContaEconomicaBusiness()
        Dim businessFirma = New Business.FirmaBusiness()
        Dim listContaEconomica = businessContaEconomica.List()
        Dim firma As Business.Firma = businessFirma.GetFirma

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ContaEconomica.mrt")
        relatorio.Dictionary.Databases.Clear()

        relatorio.Dictionary.Variables.Item("usuario").Value = Business.[Shared].Usuario

        relatorio.RegData("Firma", firma)
        relatorio.RegData("ContaEconomica", listContaEconomica)

        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub ContaEconomicaForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus set during Load can be lost before the form becomes visible, so Shown sets it
        ' again.
        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True if any ContaEconomicaForm is open, including this one once it is shown; with no
        ' declared return type, the result comes back as Object.
        If Application.OpenForms().OfType(Of ContaEconomicaForm).Any Then
            Return True
        End If
        Return False
    End Function

End Class

' Windows Forms screen for keeping workers' toxicology exam records. It shows one record at a time
' and lets the user create, edit, delete, browse and search records, and print them all through a
' Stimulsoft report. Each exam read or write creates a new Business.ExameToxicologicoBusiness.
' Carregar moves a record into the controls and AlimentaObjeto builds one back from them. The
' operacao field, set by the Novo and Alterar buttons, decides whether salvar inserts or updates.
' The worker, laboratory and health-professional boxes fill their description boxes on
' TextChanged, and the laboratory lookup also keeps IDLaboratorio for saving.
Imports Business
Imports Stimulsoft.Report
Public Class ExameToxicologicoForm

#Region "Variaveis de Instancia"

    ''' <summary>
    ''' Set to Novo or Alteracao by the toolbar buttons; salvar uses it to choose Insert or Update,
    ''' and cancelar uses it to choose which record to reload.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' Record most recently loaded or built by this form; navigation buttons load into a local
    ''' variable instead, so this is not updated by them.
    ''' </summary>
    Private exame As New Business.ExameToxicologico
    ''' <summary>
    ''' Filled only when printing, with the whole list handed to the report.
    ''' </summary>
    Private exameList As List(Of Business.ExameToxicologico)
    ''' <summary>
    ''' Database ID of the record shown, set by Carregar (0 when nothing is shown) and copied into
    ''' the object AlimentaObjeto builds, so Update and DeleteUpdate target it.
    ''' </summary>
    Private ID As Integer
    ''' <summary>
    ''' Kept in step with the laboratory box by its TextChanged handler; 0 (Nothing) means no
    ''' laboratory matched.
    ''' </summary>
    Private IDLaboratorio As Integer
    ''' <summary>
    ''' Read by cancelar to reload the record when the operation is not Novo.
    ''' </summary>
    Private CodigoAnterior As String
#End Region

#Region "METODOS FORM"

    ''' <summary>
    ''' Looks through Application.OpenForms for any instance of this form type, not just this one,
    ''' so a caller can avoid opening a second copy.
    ''' </summary>
    Function VerificaAbertura()
        'Pode ser chamado para verificar se um form OBJETO está aberto.
        ' Se o retorno for True - Form Aberto e False - Form Fechado

        Dim FormAberto = (From a In Application.OpenForms.OfType(Of ExameToxicologicoForm))
        If FormAberto.Any = True Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub ExameToxicologicoForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub ExameToxicologicoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area, e.g. a 1920-wide area and an
        ' 800-wide form give x = (1920 - 800) / 2 = 560.
        Me.Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Me.Activate()
        Application.EnableVisualStyles()

        ' The table must exist before GetLast runs, so it is created on first use when the check
        ' fails.
        If Not (New Business.ExameToxicologicoBusiness).VerificaTabelaExamesToxicologicos() Then Call (New Business.ExameToxicologicoBusiness).CreateTableExamesToxicologicos()
        Me.exame = (New Business.ExameToxicologicoBusiness).GetLast

        ' On an empty table GetLast gives Nothing, and Carregar then clears the panel and resets
        ' ID to 0.
        Carregar(Me.exame)

        Trava(EnumHelper.Botoes.Inicio)

    End Sub

    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)

        ' All button enabling goes through Utils.Trava with the toolbar and principalFrame, driven
        ' by the Inicio or Editar state passed in.
        Utils.Trava(Me.botoesToolStrip, botoes, principalFrame, Nothing)

    End Sub

#End Region

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click

        operacao = EnumHelper.OperacaoNet.Novo

        Me.Trava(EnumHelper.Botoes.Editar)

        ' Clears the input panel for a fresh entry; the ID field is not touched here.
        Utils.Limpar(Me.principalPanel, Nothing)

        Me.codigoTextBox.Focus()
        ' Defaults the refusal field, so a new exam is saved as "N" unless changed to "Sim".
        Me.recusouComboBox.Text = "Não"

    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click

        If Me.codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        operacao = EnumHelper.OperacaoNet.Alteracao

        Me.Trava(EnumHelper.Botoes.Editar)

        Me.codigoTextBox.Focus()

    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click

        ' Se os dados estiverem OK, alimenta o objeto de domínio e faz a atualização

        If Me.descricaoTextBox.Text = "" Then
            MsgBox("Campo Trabalhador obrigatório em branco!", MsgBoxStyle.Information)
            Me.codigoTextBox.Focus()
            Exit Sub
        End If

        If Me.dataTextBox.Text = "" Then
            MsgBox("Campo Data do Exame obrigatório em branco!", MsgBoxStyle.Information)
            Me.dataTextBox.Focus()
            Exit Sub
        End If

        ' Guards the CDate conversion in AlimentaObjeto, which would otherwise throw on text such
        ' as "31/02/".
        If IsDate(dataTextBox.Text) = False Then
            MsgBox("Data Fechamento Inválida")
            dataTextBox.Focus()
            Exit Sub
        End If

        ' A laboratory code the lookup could not resolve leaves the description empty and is
        ' rejected; an empty laboratory box passes and is saved as no laboratory.
        If Me.laboratorioTextBox.Text <> "" And Me.descricaoLaboratorioTextBox.Text = "" Then
            MsgBox("Campo Laboratório invalido!", MsgBoxStyle.Information)
            Me.laboratorioTextBox.Focus()
            Exit Sub
        End If

        Me.exame = Me.AlimentaObjeto

        If operacao = EnumHelper.OperacaoNet.Novo Then
            ' VerificaCodigo returning more than 0 is taken as the code already being registered,
            ' so new records cannot duplicate a code; updates skip this check.
            Dim Codigo As Integer = (New Business.ExameToxicologicoBusiness).VerificaCodigo(Me.codigoTextBox.Text)
            If Codigo > 0 Then
                MsgBox("Código Já Cadastrado!", MsgBoxStyle.Information)
                Me.codigoTextBox.Focus()
                Exit Sub
            End If
            'Salvar Novo
            Dim retorno As Boolean = (New Business.ExameToxicologicoBusiness).Insert(Me.exame)
            ' On failure the form stays in edit state so the user can correct and save again.
            If retorno = False Then
                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                Exit Sub
            Else
                Me.Trava(EnumHelper.Botoes.Inicio)
            End If

        Else
            'Atualizar Registro existente.
            Dim retorno As Boolean = (New Business.ExameToxicologicoBusiness).Update(Me.exame)
            If retorno = False Then
                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                Exit Sub
            Else
                Me.Trava(EnumHelper.Botoes.Inicio)
            End If

        End If

    End Sub

    Private Function AlimentaObjeto() As Business.ExameToxicologico

        ' Builds a new object from the controls rather than editing Me.exame, so only what is on
        ' screen plus ID and IDLaboratorio is sent.
        Dim objExame As New Business.ExameToxicologico

        objExame.ID = ID
        ' IDLaboratorio is an Integer, so comparing to Nothing tests for 0; a laboratory ID of 0
        ' therefore saves as no laboratory.
        If IDLaboratorio = Nothing Then
            objExame.IDLaboratorio = Nothing
        Else
            objExame.IDLaboratorio = CInt(IDLaboratorio)
        End If

        If Me.medicoTextBox.Text = "" Then
            objExame.IDProfissionalSaude = Nothing
        Else
            ' The doctor box holds the professional's numeric ID directly; its KeyPress filter
            ' allows only digits.
            objExame.IDProfissionalSaude = CInt(Me.medicoTextBox.Text)
        End If

        objExame.Codigo = CInt(Me.codigoTextBox.Text)
        objExame.CodigoExame = Me.exameTextBox.Text
        objExame.DataExame = CDate(Me.dataTextBox.Text)
        ' Only the exact text "Sim" maps to "S"; "Não", a cleared combo (Delete key) or anything
        ' else saves as "N".
        If Me.recusouComboBox.Text = "Sim" Then
            objExame.Recusou = "S"
        Else
            objExame.Recusou = "N"
        End If

        Return objExame

    End Function

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click

        If Me.codigoTextBox.Text = "" Then
            MsgBox("Não foi encontrado registro para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        Else
            ' The record to delete is rebuilt from the screen, so the ID of the loaded record and
            ' convertible code and date fields are needed.
            Me.exame = Me.AlimentaObjeto
            Dim retorno As Boolean = (New Business.ExameToxicologicoBusiness).DeleteUpdate(Me.exame)
            If retorno = False Then
                MsgBox("Erro ao excluir", MsgBoxStyle.Critical)
            Else
                ' After a successful delete the last record is shown, or the panel is cleared when
                ' none remain.
                Me.exame = (New Business.ExameToxicologicoBusiness).GetLast
                Carregar(Me.exame)
            End If
        End If

    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click

        ' A new entry has no saved record to return to, so cancel falls back to the last record;
        ' when the table is empty GetLast gives Nothing and the panel is cleared.
        If Me.operacao = EnumHelper.OperacaoNet.Novo Then
            Me.exame = (New Business.ExameToxicologicoBusiness).GetLast
            If Me.exame Is Nothing Then
                Utils.Limpar(principalPanel, Nothing)
            End If
        Else
            Me.exame = (New Business.ExameToxicologicoBusiness).GetExame(Me.CodigoAnterior)
        End If

        Carregar(Me.exame)

        Trava(EnumHelper.Botoes.Inicio)

    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click

        Dim frm As New PesquisaExameToxicologicoForm
        Dim result As DialogResult = frm.ShowDialog()

        ' The search dialog's Codigo stays Nothing when no record was chosen, in which case the
        ' current record remains on screen.
        If frm.Codigo IsNot Nothing Then

            Me.exame = (New Business.ExameToxicologicoBusiness).GetExame(frm.Codigo)
            Carregar(Me.exame)

        End If
        frm.Dispose()

    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click

        Dim relatorio As New Stimulsoft.Report.StiReport
        Me.exameList = (New Business.ExameToxicologicoBusiness).List
        Dim Firma As Business.Firma = (New Business.FirmaBusiness).GetFirma
        ' The report layout is read from a fixed file path on disk.
        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ExameToxicologico.mrt")
        ' Removes the template's own database connections so the report reads only the objects
        ' registered below.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables.Item("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", Firma)
        ' Registers the full exam list, so the report covers every exam, not just the one shown.
        relatorio.RegData("ExameToxicologico", Me.exameList)
        relatorio.Compile()
        relatorio.Show()

    End Sub

#Region "EVENTOS DE TEXTBOX"

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress

        ' Utils.SoNumeros returns 0 for keys it rejects, and setting Handled drops that keystroke;
        ' the same filter guards the exam, date, laboratory and doctor boxes.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True '//se so digitar numeros executa

    End Sub

    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty code opens the worker search; putting the chosen code in the box
            ' fires TextChanged, which fills the worker name.
            If Me.codigoTextBox.Text = "" Then
                Dim frm As New PesquisaFuncionarioForm
                Dim result As DialogResult = frm.ShowDialog()
                Me.codigoTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

        ' Checked after the search so focus moves on whether or not the dialog was used; Enter
        ' walks code, exam, date, refusal, laboratory, doctor and then the save button.
        If e.KeyCode = Keys.Enter Then
            Me.exameTextBox.Focus()
        End If

    End Sub

    Private Sub codigoTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles codigoTextBox.TextChanged
        ' Runs on every change, including those made by Carregar and Limpar, so the worker name
        ' always follows the code shown.
        Me.descricaoTextBox.Text = (New Business.FuncionarioBusiness()).GetNome(Me.codigoTextBox.Text)
    End Sub

    Private Sub exameTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles exameTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True '//se so digitar numeros executa

    End Sub

    Private Sub dataTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True '//se so digitar numeros executa

        ' KeyPress fires before the typed character is inserted, so after "12" the next digit
        ' first gets "/" added and then lands after it, giving "12/0"; the same happens at length
        ' 5 for the month. Backspace (8) and rejected keys (0) add no slash.
        If (Len(Me.dataTextBox.Text) = 2 Or Len(Me.dataTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then '//formata automaticamente para a data
            Me.dataTextBox.Text = Me.dataTextBox.Text & "/"
            ' Puts the caret at the end so the pending character is inserted after the new slash.
            Me.dataTextBox.SelectionStart = Len(Me.dataTextBox.Text) + 1
        End If

    End Sub

    Private Sub recusouComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles recusouComboBox.KeyDown

        Select Case e.KeyCode
            Case Keys.Delete
                ' Late-bound call on sender that clears the selection.
                sender.selectedindex = -1

            Case Keys.Enter
                Me.laboratorioTextBox.Focus()

        End Select

    End Sub

    Private Sub laboratorioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles laboratorioTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True '//se so digitar numeros executa
    End Sub

    Private Sub laboratorioTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles laboratorioTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty laboratory box opens the laboratory search and writes its result
            ' into the box, which fires TextChanged to resolve the ID and name.
            If laboratorioTextBox.Text = "" Then
                Dim frm As New PesquisaCadastroLaboratorioForm
                Dim result As DialogResult = frm.ShowDialog()
                laboratorioTextBox.Text = frm.Codigo
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            medicoTextBox.Focus()
        End If

    End Sub

    Private Sub laboratorioTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles laboratorioTextBox.TextChanged

        ' The lookup result is used late-bound; its ID and RazaoSocial members are read without a
        ' declared type.
        Dim nome As Object = (New Business.CadastroLaboratorioBusiness).GetNome(laboratorioTextBox.Text)

        If nome IsNot Nothing Then
            IDLaboratorio = CInt(nome.ID)
            descricaoLaboratorioTextBox.Text = CStr(nome.RazaoSocial)
        Else
            ' Resetting to 0 here keeps a stale ID from an earlier laboratory from being saved
            ' after the text stops matching.
            IDLaboratorio = Nothing
            descricaoLaboratorioTextBox.Clear()
        End If

    End Sub

    Private Sub medicoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles medicoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True '//se so digitar numeros executa
    End Sub

    Private Sub medicoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles medicoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Same pattern as the code box: Enter on empty opens the professional search and its
            ' code fills the box and, through TextChanged, the name.
            If medicoTextBox.Text = "" Then
                Dim frm As New PesquisaProfissionalSaudeForm
                Dim result As DialogResult = frm.ShowDialog()
                medicoTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ' Focuses the toolbar and selects the save button, ending the Enter chain on save.
            Me.botoesToolStrip.Focus()
            Me.salvarButton.Select()
        End If

    End Sub

    Private Sub medicoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles medicoTextBox.TextChanged
        Me.descricaoMedicoTextBox.Text = (New Business.ProfissionalSaudeBusiness()).GetNome(Me.medicoTextBox.Text)
    End Sub

    Private Sub exameTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles exameTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            dataTextBox.Focus()
        End If

    End Sub

    Private Sub dataTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            recusouComboBox.Focus()
        End If

    End Sub

#End Region

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Dim exame As Business.ExameToxicologico = (New Business.ExameToxicologicoBusiness).GetFirst
        Carregar(exame)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click

        If Me.codigoTextBox.Text <> "" Then
            ' Previous and next are found relative to the code shown; at either end the lookup
            ' returns Nothing and the current record stays on screen.
            Dim exame As Business.ExameToxicologico = (New Business.ExameToxicologicoBusiness).GetPrevious(Me.codigoTextBox.Text)
            If exame IsNot Nothing Then
                Carregar(exame)
            End If
        End If

    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click

        If Me.codigoTextBox.Text <> "" Then
            Dim exame As Business.ExameToxicologico = (New Business.ExameToxicologicoBusiness).GetNext(Me.codigoTextBox.Text)
            If exame IsNot Nothing Then
                Carregar(exame)
            End If
        End If

    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        ' Shares Carregar's empty handling: with no records the panel is cleared.
        Dim exame As Business.ExameToxicologico = (New Business.ExameToxicologicoBusiness).GetLast
        Carregar(exame)
    End Sub

    ''' <summary>
    ''' Shows a stored exam. The laboratory box takes the laboratory's CNPJ (its TextChanged fills
    ''' the name and IDLaboratorio back), the doctor box the professional's code. Nothing clears the
    ''' panel.
    ''' </summary>
    Private Sub Carregar(ByVal exameAtual As Business.ExameToxicologico)
        If exameAtual Is Nothing Then
            Utils.Limpar(principalPanel, Nothing)
            ID = 0
            Exit Sub
        End If
        ID = exameAtual.ID
        ' Setting the code fires codigoTextBox_TextChanged, which fills the worker name.
        Me.codigoTextBox.Text = exameAtual.Codigo
        Me.exameTextBox.Text = exameAtual.CodigoExame
        ' Uses the same dd/MM/yyyy shape that the date box's slash mask builds while typing.
        Me.dataTextBox.Text = If(exameAtual.DataExame Is Nothing, "", Format(exameAtual.DataExame, "dd/MM/yyyy"))
        ' Any stored value other than "S" is shown as "Não".
        Me.recusouComboBox.Text = If(exameAtual.Recusou = "S", "Sim", "Não")
        ' Blanked first so that when this exam has no laboratory, or its lookup fails, the box
        ' does not keep the previous record's value and IDLaboratorio.
        Me.laboratorioTextBox.Text = ""
        If exameAtual.IDLaboratorio IsNot Nothing Then
            Dim laboratorio = New Business.CadastroLaboratorioBusiness().GetLaboratorioCNPJ(exameAtual.IDLaboratorio)
            If laboratorio IsNot Nothing Then Me.laboratorioTextBox.Text = laboratorio.CNPJ
        End If
        ' The doctor box shows the raw professional ID, matching AlimentaObjeto's CInt conversion
        ' of the same box.
        Me.medicoTextBox.Text = If(exameAtual.IDProfissionalSaude Is Nothing, "", CStr(exameAtual.IDProfissionalSaude))
    End Sub

End Class

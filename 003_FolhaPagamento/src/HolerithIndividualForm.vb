' Maintains one payslip message per employee (a Holerith with an employee code and message text)
' for the month and year held in Business.Shared, and prints those messages through a Stimulsoft
' report. Load shows the first stored record and puts the toolbar in its Inicio state. Novo and
' Alterar set the operacao field and call Trava, and Salvar reads the text boxes through
' AlimentaObjeto, then inserts or updates according to operacao. Deleting and printing run inside
' flyout panels, and the form stays disabled until their own buttons close them. The operacao
' field is shared by most handlers: it decides whether the code box is editable, whether saving
' inserts or updates, and what Cancelar reloads.
Imports Business
Imports System.Math
Imports System.Windows.Forms.Design
Imports System.ComponentModel
Imports Stimulsoft.Report
Public Class HolerithIndividualForm

    Public codigo As String

    ''' <summary>
    ''' Returns True when at least one HolerithIndividualForm is in Application.OpenForms; an
    ''' instance that is already shown counts itself.
    ''' </summary>
    Function VerificaAbertura()
        Dim janelas = Application.OpenForms.OfType(Of HolerithIndividualForm)()

        If janelas.Any Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Current edit mode: Novo makes Salvar insert and any other value makes it update; Trava and
    ''' the code box's LostFocus also read it.
    ''' </summary>
    Dim operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' Record currently on screen; it is replaced on load, save, cancel, search, LostFocus lookup
    ''' and after deletion.
    ''' </summary>
    Dim holerithAtual As New Holerith
    ''' <summary>
    ''' Rows fetched for the most recent report run.
    ''' </summary>
    Dim holerithList As New List(Of Holerith)

    ''' <summary>
    ''' Centers the form in the primary screen's working area, e.g. a 1920-wide area and an 800-wide
    ''' form give X = 560. The form starts in Alteracao mode, so saving the first loaded record
    ''' updates it rather than inserting it.
    ''' </summary>
    Private Sub FPPE65_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        Me.Location = New System.Drawing.Point((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2, _
        (Screen.PrimaryScreen.WorkingArea.Height - Height) / 2)
        Me.Activate()

        Application.EnableVisualStyles()
        Me.Text = "Mensagem para Holerith  -  " & Utils.BuscaMes(Business.[Shared].Mes) & " / " & Business.[Shared].Ano & ""

        operacao = EnumHelper.OperacaoNet.Alteracao
        holerithAtual = New HolerithBusiness().GetFirst
        Me.Carregar(holerithAtual)

        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>
    ''' A Nothing record leaves both boxes unchanged; setting funcionarioTextBox.Text raises
    ''' TextChanged, which refreshes the employee name.
    ''' </summary>
    Sub Carregar(ByVal registro As Holerith)
        If registro IsNot Nothing Then
            Me.funcionarioTextBox.Text = registro.Codigo
            Me.mensagemTextBox.Text = registro.Mensagem
        End If
    End Sub

    ''' <summary>
    ''' Utils.Trava handles the toolbar and frame for the given state; here only the code box's
    ''' read-only flag is set. It is editable for a new entry, locked while altering so the key
    ''' cannot change, and editable again at Inicio.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        Utils.Trava(Me.botoesToolStrip, botoes, Me.principalFrame, Nothing)
        If botoes = EnumHelper.Botoes.Editar Then
            If operacao = EnumHelper.OperacaoNet.Novo Then
                Me.funcionarioTextBox.ReadOnly = False
            ElseIf operacao = EnumHelper.OperacaoNet.Alteracao Then
                Me.funcionarioTextBox.ReadOnly = True
            Else

            End If
        ElseIf botoes = EnumHelper.Botoes.Inicio Then
            Me.funcionarioTextBox.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' operacao must be set before Trava, because Trava reads it to unlock the code box; Limpar
    ''' then empties the main panel.
    ''' </summary>
    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        Limpar()
        funcionarioTextBox.Focus()
    End Sub

    Sub Limpar()
        Utils.Limpar(Me.principalPanel, Nothing)
    End Sub

    ''' <summary>
    ''' Altering needs a loaded or typed employee code.
    ''' </summary>
    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If Me.funcionarioTextBox.Text = "" Then
            MsgBox("Selecione um funcionário para alterar!", MsgBoxStyle.Information)
        Else
            operacao = EnumHelper.OperacaoNet.Alteracao
            Trava(EnumHelper.Botoes.Editar)
        End If
    End Sub

    ''' <summary>
    ''' Both the code and the message must be non-empty, and focus goes to the first empty one. On
    ''' failure the form stays in edit mode so the user can retry; on success it returns to Inicio.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        Dim result As Boolean

        If Me.funcionarioTextBox.Text = "" Then
            MsgBox("Selecione um funcionário!", MsgBoxStyle.Information)
            Me.funcionarioTextBox.Focus()
            Exit Sub
        End If

        If Me.mensagemTextBox.Text = "" Then
            MsgBox("Digite uma Mensagem !", MsgBoxStyle.Exclamation)
            Me.mensagemTextBox.Focus()
            Exit Sub
        End If

        Me.holerithAtual = AlimentaObjeto()

        ' After either an insert or an update, the current time is written under the key
        ' "subiuafpai11" in the ini file at Business.Shared.CaminhoIniWeb.
        If operacao = EnumHelper.OperacaoNet.Novo Then
            result = New HolerithBusiness().Insert(Me.holerithAtual)
            Dim escreveu As String = New Utils().EscreverIni(Business.[Shared].CaminhoIniWeb, "subiuafpai11", 10, Now)
        Else
            result = New HolerithBusiness().Update(Me.holerithAtual)
            Dim escreveu As String = New Utils().EscreverIni(Business.[Shared].CaminhoIniWeb, "subiuafpai11", 10, Now)
        End If

        If result = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(EnumHelper.Botoes.Inicio)
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh Holerith from the two text boxes only; every other property keeps its
    ''' default.
    ''' </summary>
    Function AlimentaObjeto() As Holerith
        Dim objretorno As New Holerith

        objretorno.Codigo = funcionarioTextBox.Text
        objretorno.Mensagem = mensagemTextBox.Text

        Return objretorno
    End Function

    ''' <summary>
    ''' Disables the form and opens the delete flyout; cancelarExcluirButton or a completed deletion
    ''' re-enables it.
    ''' </summary>
    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        Me.Enabled = False
        FlyoutPanelControl1.FlyoutPanel.ShowPopup()
        excluirToolStrip.Focus()
    End Sub
    
    ''' <summary>
    ''' A new entry was never saved, so the first record is reloaded. When altering, the record is
    ''' re-read by its code, which discards the edits; if that lookup returns Nothing, Carregar
    ''' leaves the boxes as they are.
    ''' </summary>
    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        If operacao = EnumHelper.OperacaoNet.Novo Then
            Me.holerithAtual = New HolerithBusiness().GetFirst
        Else
            Me.holerithAtual = New HolerithBusiness().GetFuncionario(Me.funcionarioTextBox.Text)
        End If

        Me.Carregar(holerithAtual)
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>
    ''' A Nothing codigo means the search closed without a choice, and the current record stays on
    ''' screen.
    ''' </summary>
    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click

        Dim frm As PesquisaHolerithForm = New PesquisaHolerithForm
        Dim outroForm As DialogResult = frm.ShowDialog()
        frm.Dispose()

        If frm.codigo Is Nothing Then
            Exit Sub
        End If

        Me.holerithAtual = New HolerithBusiness().GetFuncionario(frm.codigo)
        Me.Carregar(holerithAtual)

    End Sub

    ''' <summary>
    ''' Runs on every change, so each keystroke triggers a name lookup for the partial code.
    ''' </summary>
    Private Sub funcionarioTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioTextBox.TextChanged

        Me.descricaoTextBox.Text = New FuncionarioBusiness().GetNome(Me.funcionarioTextBox.Text)

    End Sub

    ''' <summary>
    ''' Enter on an empty box opens the employee search for the Shared year and month and copies the
    ''' chosen code. Any Enter then moves focus to the message box.
    ''' </summary>
    Private Sub funcionarioTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles funcionarioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.funcionarioTextBox.Text = "" Then
                Dim f As New PesquisaFuncionarioForm

                f.Ano = Business.[Shared].Ano
                f.Mes = Business.[Shared].Mes

                Dim x As DialogResult = f.ShowDialog()

                funcionarioTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            mensagemTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Utils.SoNumeros returns 0 for a key that must be rejected, and Handled = True drops it
    ''' before it reaches the box.
    ''' </summary>
    Private Sub funcionarioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioTextBox.KeyPress
        Dim tecla As Int16

        tecla = Asc(e.KeyChar)
        tecla = Utils.SoNumeros(tecla, "")

        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Disables the form and opens the report flyout; cancelarRelatorioButton closes it.
    ''' </summary>
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Me.Enabled = False
        principalFlyoutPanel.FlyoutPanel.ShowPopup()
        imprimirToolStrip.Focus()
    End Sub

    ''' <summary>
    ''' Re-enables the form, hides the report flyout and clears the filter fields in Panel.
    ''' </summary>
    Private Sub cancelarRelatorioButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cancelarRelatorioButton.Click
        Me.Enabled = True
        FlyoutPanel1.HideBeakForm()
        botoesToolStrip.Focus()

        Utils.Limpar(Me.Panel, Nothing)
    End Sub

    ''' <summary>
    ''' Builds the CHAPA range filter. Initial 5 and final 20 give " AND A11.CHAPA &gt;= 5 AND
    ''' A11.CHAPA &lt;= 20"; initial 5 alone gives " AND A11.CHAPA &gt;= 5"; two empty boxes leave
    ''' the condition empty, so every record is listed. A final value without an initial one is
    ''' rejected, and so is an initial value greater than the final one, such as 30 and 10.
    ''' </summary>
    Private Sub imprimirRelatorioButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imprimirRelatorioButton.Click

        Dim condicao As String = ""

        If funcionarioInicialTextBox.Text = "" And funcionarioFinalTextBox.Text <> "" Then
            MsgBox("Selecione um funcionário inicial!", MsgBoxStyle.Information)
            funcionarioInicialTextBox.Focus()
            Exit Sub
        End If
        If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then

            If Val(funcionarioInicialTextBox.Text) > Val(funcionarioFinalTextBox.Text) Then
                MsgBox("Funcionário inicial deve ser menor que funcionário final!", MsgBoxStyle.Information)
                funcionarioInicialTextBox.Focus()
                Exit Sub
            End If

            condicao = " AND A11.CHAPA >= " & CLng(Val(funcionarioInicialTextBox.Text)) & " AND A11.CHAPA <= " & CLng(Val(funcionarioFinalTextBox.Text))

        End If
        If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text = "" Then

            condicao = " AND A11.CHAPA >= " & CLng(Val(funcionarioInicialTextBox.Text)) & ""

        End If
        Dim Report As StiReport = New StiReport()
        Dim firmaRelatorio As Firma = New FirmaBusiness().GetFirma

        Me.holerithList = New HolerithBusiness().ListHolerith(condicao)

        ' With no rows the report is not loaded at all.
        If holerithList.Count = 0 Then
            MsgBox("Não há registro na tabela para esta competência. Não será possível a geração do relatório", MsgBoxStyle.Information)
            Exit Sub
        End If

        Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Msg.mrt")

        ' If neither sort option is checked, no "funcionario" data is registered.
        If numericaRadioButton.Checked = True Then
            Report.RegData("funcionario", holerithList.OrderBy(Function(x) x.Codigo).ToList())
        ElseIf alfabeticaRadioButton.Checked Then
            Report.RegData("funcionario", holerithList.OrderBy(Function(x) x.Nome).ToList())
        End If

        ' Database connections stored in the template are removed, which leaves the registered
        ' objects as the report's data sources.
        Report.Dictionary.Databases.Clear()
        Report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        Report.RegData("Firma", firmaRelatorio)
        Report.Compile()
        Report.Show()
    End Sub

    ''' <summary>
    ''' For a new entry, an existing message for the typed code is shown with a warning, and
    ''' holerithAtual becomes Nothing when none exists. Otherwise, any mode other than Alteracao is
    ''' switched to Novo.
    ''' </summary>
    Private Sub funcionarioTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioTextBox.LostFocus

        If Me.funcionarioTextBox.Text <> "" And operacao = EnumHelper.OperacaoNet.Novo Then
            Me.holerithAtual = New HolerithBusiness().GetFuncionario(Me.funcionarioTextBox.Text)

            If Me.holerithAtual IsNot Nothing Then
                MsgBox("Mensagem para Funcionário já cadastrada !", MsgBoxStyle.Exclamation)
                Me.Carregar(holerithAtual)
            End If
        ElseIf operacao <> EnumHelper.OperacaoNet.Alteracao Then
            operacao = EnumHelper.OperacaoNet.Novo
        End If

    End Sub


    ''' <summary>
    ''' Looks up the name for the start of the print range on each change.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioInicialTextBox.TextChanged
        Me.descricaoInicialTextBox.Text = New FuncionarioBusiness().GetNome(Me.funcionarioInicialTextBox.Text)
    End Sub

    ''' <summary>
    ''' Same search-on-Enter as the main code box; Enter then moves focus to the final code box.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If Me.funcionarioInicialTextBox.Text = "" Then

                Dim f As New PesquisaFuncionarioForm

                f.Ano = Business.[Shared].Ano
                f.Mes = Business.[Shared].Mes

                Dim x As DialogResult = f.ShowDialog()

                funcionarioInicialTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            funcionarioFinalTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only keys that Utils.SoNumeros accepts reach the box.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        Dim tecla As Int16

        tecla = Asc(e.KeyChar)
        tecla = Utils.SoNumeros(tecla, "")

        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcionarioFinalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioFinalTextBox.TextChanged

        Me.descricaoFinalTextBox.Text = New FuncionarioBusiness().GetNome(Me.funcionarioFinalTextBox.Text)

    End Sub

    ''' <summary>
    ''' Enter on an empty box opens the search; any Enter then moves focus to the toolbar and
    ''' selects the print button.
    ''' </summary>
    Private Sub funcionarioFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            If Me.funcionarioFinalTextBox.Text = "" Then
                Dim f As New PesquisaFuncionarioForm

                f.Ano = Business.[Shared].Ano
                f.Mes = Business.[Shared].Mes

                Dim x As DialogResult = f.ShowDialog()

                funcionarioFinalTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            Me.botoesToolStrip.Focus()
            Me.imprimirButton.Select()
        End If

    End Sub

    ''' <summary>
    ''' Only keys that Utils.SoNumeros accepts reach the box.
    ''' </summary>
    Private Sub funcionarioFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioFinalTextBox.KeyPress
        Dim tecla As Int16

        tecla = Asc(e.KeyChar)
        tecla = Utils.SoNumeros(tecla, "")

        If tecla = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Closes the delete flyout without deleting anything.
    ''' </summary>
    Private Sub cancelarExcluirButton_Click(sender As Object, e As EventArgs) Handles cancelarExcluirButton.Click
        Me.Enabled = True
        FlyoutPanel2.HideBeakForm()
        botoesToolStrip.Focus()
    End Sub

    ''' <summary>
    ''' descricaoTextBox is filled only by a successful name lookup, so an empty name blocks
    ''' deletion. result starts True, so declining the confirmation follows the success path: the
    ''' flyout closes and the first record is reloaded.
    ''' </summary>
    Private Sub opacaoExcluirButton_Click(sender As Object, e As EventArgs) Handles opacaoExcluirButton.Click
        Dim result As Boolean = True

        If descricaoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The radio button chooses between deleting the shown employee's message and deleting all
        ' of them.
        If funcionarioRadioButton.Checked = True Then

            If MsgBox("Tem certeza que deseja excluir o funcionario:  " & funcionarioTextBox.Text & " - " & descricaoTextBox.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exclusão do Funcionário") = MsgBoxResult.Yes Then
                result = New HolerithBusiness().Delete(funcionarioTextBox.Text)
            End If
        Else

            If MsgBox("Tem certeza que deseja excluir Todos os funcionario?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exclusão dos Funcionário") = MsgBoxResult.Yes Then
                result = New HolerithBusiness().DeleteTodos
            End If

        End If

        If result = False Then
            MsgBox("Erro ao excluir o Funcionário!", MsgBoxStyle.Critical)
        Else
            Me.Enabled = True
            FlyoutPanel2.HideBeakForm()
            botoesToolStrip.Focus()

            Me.holerithAtual = New HolerithBusiness().GetFirst
            ' When no records remain, every toolbar button is disabled except
            ' usuarioSenhaWebButton, which becomes the only way forward.
            If holerithAtual IsNot Nothing Then
                Carregar(holerithAtual)
            Else
                novoButton.Enabled = False
                alterarButton.Enabled = False
                salvarButton.Enabled = False
                excluirButton.Enabled = False
                cancelarButton.Enabled = False
                pesquisarButton.Enabled = False
                imprimirButton.Enabled = False
                Me.principalPanel.Enabled = False
                usuarioSenhaWebButton.Enabled = True
                Utils.Limpar(Me.principalPanel, Nothing)
                botoesToolStrip.Focus()
                usuarioSenhaWebButton.Select()
            End If

        End If
    End Sub

    ''' <summary>
    ''' The code returned by the dialog goes into the code box, which triggers the name lookup. An
    ''' empty code reloads the first record; otherwise that employee's record is loaded. The main
    ''' panel is re-enabled afterwards, because deleting the last record disables it.
    ''' </summary>
    Private Sub usuarioSenhaWebButton_Click(sender As Object, e As EventArgs) Handles usuarioSenhaWebButton.Click

        Dim frm As HolerithSenhaWebForm = New HolerithSenhaWebForm
        Dim outroForm As DialogResult = frm.ShowDialog()

        Me.funcionarioTextBox.Text = frm.codigo
        frm.Dispose()

        If Me.funcionarioTextBox.Text = "" Then

            Me.holerithAtual = New HolerithBusiness().GetFirst

        Else

            Me.holerithAtual = New HolerithBusiness().GetFuncionario(Me.funcionarioTextBox.Text)

        End If

        Me.Carregar(holerithAtual)
        Me.principalPanel.Enabled = True
        Me.Trava(EnumHelper.Botoes.Inicio)
    End Sub

End Class

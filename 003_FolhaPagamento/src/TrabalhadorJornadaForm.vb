' Edits one worker's work-schedule record: a schedule id plus two flags shown as checkboxes. On
' load it fetches the record for codigo and fills the controls. Saving has two modes. When wkTela
' is "FPPE45" it writes only that worker. Otherwise it loops over the list that SelecaoForm
' returned and writes each code in it. In both modes VerificaJornada returning 0 chooses Insert,
' and any other value chooses Update. The list mode requires selecaoButton to run first, because
' the list stays Nothing until then.
Imports Business
Public Class TrabalhadorJornadaForm

    Private operacao As EnumHelper.OperacaoNet
    Private trabalhadorJornada As TrabalhadorJornada

    Private ContarTodos As List(Of TrabalhadorJornada)
    ''' <summary>
    ''' Untyped, so later calls on it are late-bound. It is filled only by selecaoButton_Click, and
    ''' while it is Nothing the list-mode save refuses to run.
    ''' </summary>
    Private funcionariosNaoSelecionadosList
    Private funcionariosSelecionados As IEnumerable(Of Integer)
    ''' <summary>
    ''' Worker code that the caller must set before the form loads. It is used for the fetch, the
    ''' label and the single-worker save.
    ''' </summary>
    Public codigo As String
    ''' <summary>
    ''' The value "FPPE45" selects single-worker mode, which hides the selection button and the
    ''' progress bar.
    ''' </summary>
    Public wkTela As String

    ''' <summary>
    ''' Returns True if any TrabalhadorJornadaForm is in Application.OpenForms, and once shown that
    ''' includes this instance itself.
    ''' </summary>
    Public Function VerificaAbertura()
        Dim ChildFormArray = Application.OpenForms.OfType(Of TrabalhadorJornadaForm)()
        If ChildFormArray.Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub TrabalhadorJornadaForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        ' Centers the form in the primary working area, e.g. width 1920 and form width 800 give x
        ' = (1920 - 800) / 2 = 560.
        Me.Location = New Point(CInt(((Screen.PrimaryScreen.WorkingArea.Width) - (Me.Width)) / 2), CInt(((Screen.PrimaryScreen.WorkingArea.Height) - (Me.Height)) / 2))
        Me.Activate()

        ' Nothing when the worker has no record, which leads to the cleared, new-entry layout
        ' below.
        trabalhadorJornada = New TrabalhadorJornadaBusiness().GetTrabalhadorJornada(codigo)
        Me.Carregar(Me.trabalhadorJornada)

        If Not Me.trabalhadorJornada Is Nothing Then
            Me.alterarButton.Visible = True
            Me.principalFrame.Visible = True

            Me.botoesToolStrip.Focus()

        Else
            Me.alterarButton.Visible = False
            Me.principalFrame.Visible = False

            Me.jornadaTextBox.Focus()
        End If

        If wkTela = "FPPE45" Then
            selecaoButton.Visible = False
            arquivoProgressBar.Visible = False
        Else
            selecaoButton.Visible = True
            arquivoProgressBar.Visible = True
        End If

        If codigo <> "" Then
            Dim nome = (New FuncionarioBusiness()).GetNome(codigo)
            funcionarioLabel.Text = codigo & " - " & nome
        End If
    End Sub

    ''' <summary>
    ''' Copies a fetched record into the controls, or clears principalPanel when there is none.
    ''' </summary>
    Private Sub Carregar(ByVal trabalhador As TrabalhadorJornada)
        If Not trabalhador Is Nothing Then
            ' Overwrites the record's Codigo with the form's codigo.
            trabalhador.Codigo = codigo
            ' Setting this text raises TextChanged, which fills descricaoJornadaTextBox; the save
            ' check depends on that description.
            Me.jornadaTextBox.Text = trabalhador.IDJORNADA

            If trabalhador.CARTAOPONTO = False Then
                dispensadoCheckBox.CheckState = CheckState.Unchecked
            Else
                dispensadoCheckBox.CheckState = CheckState.Checked
            End If

            If trabalhador.HORARIOTRABALHO = False Then
                submetidoCheckBox.CheckState = CheckState.Unchecked
            Else
                submetidoCheckBox.CheckState = CheckState.Checked
            End If

        Else
            Call Utils.Limpar(Me.principalPanel, Nothing)
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        Dim retorno As Boolean
        Dim verifica

        ' Validation tests the looked-up description, not the id, so an id whose lookup returns
        ' empty text is rejected as missing.
        If descricaoJornadaTextBox.Text = "" Then
            MsgBox("Campo Jornada de Trabalho é obrigatório.", MsgBoxStyle.Information)
            jornadaTextBox.Focus()
        Else
            If wkTela <> "FPPE45" Then
                If IsNothing(funcionariosNaoSelecionadosList) Then
                    MsgBox("Antes de Prosseguir, abra a Seleção, marque os funcionários e Salve.")
                Else
                    funcionarioLabel.Text = "Importando Jornada para todos funcionários....."
                    arquivoProgressBar.EditValue = 0
                    ' One step per listed code, and the value is reset to 0 after a full run.
                    arquivoProgressBar.Properties.Maximum = funcionariosNaoSelecionadosList.Count

                    For Each funcionario In funcionariosNaoSelecionadosList
                        Dim Trabalhador As New TrabalhadorJornada
                        Trabalhador.Codigo = funcionario
                        Trabalhador.IDJORNADA = jornadaTextBox.Text

                        If dispensadoCheckBox.CheckState = CheckState.Unchecked Then
                            Trabalhador.CARTAOPONTO = False
                        Else
                            Trabalhador.CARTAOPONTO = True
                        End If

                        If submetidoCheckBox.CheckState = CheckState.Unchecked Then
                            Trabalhador.HORARIOTRABALHO = False
                        Else
                            Trabalhador.HORARIOTRABALHO = True
                        End If

                        ' The check is done per code, so the same run can insert some workers and
                        ' update others.
                        verifica = New TrabalhadorJornadaBusiness().VerificaJornada(funcionario)

                        If verifica = 0 Then
                            retorno = New TrabalhadorJornadaBusiness().Insert(Trabalhador)
                        Else
                            retorno = New TrabalhadorJornadaBusiness().Update(Trabalhador)
                        End If

                        ' Stops at the first failure. Workers already written stay saved, and the
                        ' progress bar keeps its partial value.
                        If retorno = False Then
                            MsgBox("Erro ao salvar o Jornada de trabalho para funcionário: " & funcionario & "!", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                        ' Lets the window repaint and the progress bar advance while this loop
                        ' holds the UI thread.
                        Application.DoEvents()
                        arquivoProgressBar.EditValue += 1
                    Next funcionario
                    MsgBox("Jornada de Trabalho importado com sucesso!", MsgBoxStyle.Information)

                    Me.alterarButton.Visible = True
                    Me.principalFrame.Visible = True

                    Me.botoesToolStrip.Focus()

                    Me.alterarButton.Select()
                    arquivoProgressBar.EditValue = 0
                End If
            Else
                ' Single-worker path: builds the record from the current controls for codigo.
                trabalhadorJornada = AlimentaObjeto()


                verifica = New TrabalhadorJornadaBusiness().VerificaJornada(codigo)

                If verifica = 0 Then
                    retorno = New TrabalhadorJornadaBusiness().Insert(trabalhadorJornada)
                Else
                    retorno = New TrabalhadorJornadaBusiness().Update(trabalhadorJornada)
                End If

                If retorno = False Then
                    MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                Else
                    MsgBox("Jornada de Trabalho salvo com sucesso!", MsgBoxStyle.Information)

                    Me.alterarButton.Visible = True
                    Me.principalFrame.Visible = True

                    Me.botoesToolStrip.Focus()

                    Me.alterarButton.Select()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds a new record from the controls using the same field mapping as the list loop, but
    ''' keyed by the form's codigo.
    ''' </summary>
    Private Function AlimentaObjeto() As TrabalhadorJornada
        Dim _trabalhadorJornada As New TrabalhadorJornada

        _trabalhadorJornada.Codigo = Me.codigo
        _trabalhadorJornada.IDJORNADA = jornadaTextBox.Text

        If dispensadoCheckBox.CheckState = CheckState.Unchecked Then
            _trabalhadorJornada.CARTAOPONTO = False
        Else
            _trabalhadorJornada.CARTAOPONTO = True
        End If

        If submetidoCheckBox.CheckState = CheckState.Unchecked Then
            _trabalhadorJornada.HORARIOTRABALHO = False
        Else
            _trabalhadorJornada.HORARIOTRABALHO = True
        End If

        Return _trabalhadorJornada
    End Function

    Private Sub jornadaTextBox_TextChanged(sender As Object, e As EventArgs) Handles jornadaTextBox.TextChanged
        ' Runs on every change, whether typed, set by Carregar, or set after the search dialog, so
        ' the description always follows the id.
        descricaoJornadaTextBox.Text = (New JornadaTrabalhoBusiness).GetNome(jornadaTextBox.Text)
    End Sub


    Private Sub jornadaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles jornadaTextBox.KeyDown

        ' Enter on an empty box opens the search dialog. Its codigo is copied back whatever
        ' DialogResult it returned.
        If e.KeyCode = Keys.Enter Then
            If jornadaTextBox.Text = "" Then
                Dim cbxForm As New PesquisaJornadaTrabalhoForm
                Dim teste As DialogResult = cbxForm.ShowDialog

                jornadaTextBox.Text = cbxForm.codigo
                cbxForm.Dispose()
            End If
        End If
    End Sub

    Private Sub jornadaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles jornadaTextBox.KeyPress
        Dim key As Short

        key = Asc(e.KeyChar)

        ' SoNumeros yields 0 for a key it rejects. Marking the event handled then keeps that
        ' character out of the box.
        key = SoNumeros(key, "")

        If key = 0 Then e.Handled = True
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Editing needs a loaded or typed id. Hiding principalFrame and focusing the id box is all
        ' this method does.
        If Me.jornadaTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Me.principalFrame.Visible = False
        jornadaTextBox.Focus()
    End Sub

    Private Sub selecaoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles selecaoButton.Click

        Dim _selecaoForm As SelecaoForm
        _selecaoForm = New SelecaoForm()

        ' Passes this form's Name so SelecaoForm knows which screen called it.
        _selecaoForm.gbtela = Me.Name
        _selecaoForm.ShowDialog()

        ' Read after the modal dialog closes, and it replaces any earlier list even when the
        ' dialog was cancelled.
        funcionariosNaoSelecionadosList = _selecaoForm.funcionariosNaoSelecionadosList
        _selecaoForm.Dispose()

    End Sub


End Class

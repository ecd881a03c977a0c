' Shows a CAT report and its details on a form. The report is picked by typing its code or, with
' an empty code box, by pressing Enter to search in PesquisaCATForm. CATBusiness loads the report
' into catAtual, and its emitter, type, employer, injured worker and accident date and time are
' copied into ID text boxes. Each ID box's TextChanged handler then fills in the matching name:
' fixed labels for the emitter and type codes, a FuncionarioBusiness lookup for the worker, and
' FirmaBusiness.GetFirma for the employer. KeyPress handlers filter typed keys and add date
' slashes, and the toolbar buttons record the current action in operacao.
Imports Business
Public Class AtestadoMedicoForm

    ''' <summary>
    ''' Holds the report from the last code lookup; each change to the code box replaces it or sets
    ''' it to Nothing.
    ''' </summary>
    Private catAtual As CAT
    ''' <summary>
    ''' Set to Novo or Alteracao by the toolbar buttons below.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet

    ''' <summary>
    ''' Queries Application.OpenForms for forms of type AtestadoMedico and returns True if there is
    ''' at least one, otherwise False.
    ''' </summary>
    Function VerificaAbertura()
        If (From frm In Application.OpenForms().OfType(Of AtestadoMedico)()).Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub atestadoMedicoTabPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles atestadoMedicoTabPage.Click

    End Sub

    ''' <summary>
    ''' The key's character code goes to SoNumeros with an empty second argument. A result of 0
    ''' means the key is refused, and marking the event handled keeps the character out of the box.
    ''' The four ID KeyPress handlers below use the same filter.
    ''' </summary>
    Private Sub IDEmitenteTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IDEmitenteTextBox.KeyPress
        Dim p As Short = Asc(e.KeyChar)
        p = SoNumeros(p, "")
        If p = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub IDTipoCatTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IDTipoCatTextBox.KeyPress
        Dim p As Short = Asc(e.KeyChar)
        p = SoNumeros(p, "")
        If p = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub IDEmpregadorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IDEmpregadorTextBox.KeyPress
        Dim p As Short = Asc(e.KeyChar)
        p = SoNumeros(p, "")
        If p = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub trabalhadorAcidentadoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles trabalhadorAcidentadoTextBox.KeyPress
        Dim p As Short = Asc(e.KeyChar)
        p = SoNumeros(p, "")
        If p = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub codigoCatTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoCatTextBox.KeyPress
        Dim p As Short = Asc(e.KeyChar)
        p = SoNumeros(p, "")
        If p = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub IDEmitenteTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDEmitenteTextBox.TextChanged
        ' Only the emptiness test uses trimmed text; the comparisons below use the raw text, so "
        ' 1" matches no branch.
        If Not String.IsNullOrEmpty(Me.IDEmitenteTextBox.Text.Trim()) Then
            If Me.IDEmitenteTextBox.Text = "0" Then
                Me.nomeEmitenteTextBox.Text = "Empregador"
            End If
            If Me.IDEmitenteTextBox.Text = "1" Then
                Me.nomeEmitenteTextBox.Text = "Sindicato"
            End If
            If Me.IDEmitenteTextBox.Text = "2" Then
                Me.nomeEmitenteTextBox.Text = "Médico"
            End If
            If Me.IDEmitenteTextBox.Text = "3" Then
                Me.nomeEmitenteTextBox.Text = "Segurado ou dependente"
            End If
            ' A code outside 0 to 4, such as "7", matches no branch and leaves the previous name
            ' in place, because only blank text clears it.
            If Me.IDEmitenteTextBox.Text = "4" Then
                Me.nomeEmitenteTextBox.Text = "Autoridade pública"
            End If
        Else
            Me.nomeEmitenteTextBox.Text = ""
        End If
    End Sub
    Private Sub IDTipoCatTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDTipoCatTextBox.TextChanged
        If Not String.IsNullOrEmpty(Me.IDTipoCatTextBox.Text.Trim()) Then
            ' Codes 0, 1 and 2 have labels. Any other nonblank code keeps whatever name was shown
            ' before.
            If Me.IDTipoCatTextBox.Text = "0" Then
                Me.nomeTipoCatTextBox.Text = "Típico"
            ElseIf Me.IDTipoCatTextBox.Text = "1" Then
                Me.nomeTipoCatTextBox.Text = "Doença"
            ElseIf Me.IDTipoCatTextBox.Text = "2" Then
                Me.nomeTipoCatTextBox.Text = "Trajeto"
            End If
        Else
            Me.nomeTipoCatTextBox.Text = ""
        End If

    End Sub

    Private Sub trabalhadorAcidentadoTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trabalhadorAcidentadoTextBox.TextChanged
        If Not String.IsNullOrEmpty(Me.trabalhadorAcidentadoTextBox.Text.Trim()) Then
            Dim funcionarioNegocio As FuncionarioBusiness = New FuncionarioBusiness()
            ' The raw box text is passed as the lookup key, and no worker found clears only the
            ' name, not the typed code.
            Dim funcionarioEncontrado As Funcionario = funcionarioNegocio.GetFuncionario(Me.trabalhadorAcidentadoTextBox.Text)
            If (funcionarioEncontrado IsNot Nothing) Then
                ' Writing Codigo back into the box that raised this event can fire this handler
                ' again, this time with the stored code's text.
                Me.trabalhadorAcidentadoTextBox.Text = funcionarioEncontrado.Codigo.ToString()
                Me.nomeTrabalhadorAcidentadoTextBox.Text = funcionarioEncontrado.Nome
            Else
                Me.nomeTrabalhadorAcidentadoTextBox.Text = ""
            End If
        Else
            Me.nomeTrabalhadorAcidentadoTextBox.Text = ""
        End If
    End Sub

    Private Sub IDEmpregadorTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDEmpregadorTextBox.TextChanged
        ' No Trim here, unlike the other handlers, so text that is only spaces still triggers a
        ' lookup.
        If Not String.IsNullOrEmpty(Me.IDEmpregadorTextBox.Text) Then
            Dim firmaNegocio As FirmaBusiness = New FirmaBusiness()
            ' GetFirma takes no argument, so every nonblank ID shows the same firm's name. If it
            ' returns Nothing, the old name stays.
            Dim firmaAtual As Firma = firmaNegocio.GetFirma()
            If Not IsNothing(firmaAtual) Then
                Me.nomeEmpregadorTextBox.Text = firmaAtual.Nome.ToString()
            End If
        Else
            Me.nomeEmpregadorTextBox.Text = ""
        End If
    End Sub

    Private Sub dataDateTimePicker_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dataDateTimePicker.ValueChanged
        Dim dataSelecionada As DateTime = Me.dataDateTimePicker.Value
        ' dd/MM/yyyy pads the day and month to two digits, which matches the slash mask the typed
        ' date boxes build.
        Me.dataTextBox.Text = dataSelecionada.ToString("dd/MM/yyyy")
    End Sub

    Private Sub dataAtendimentoDateTimePicker_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dataAtendimentoDateTimePicker.ValueChanged
        Dim dataSelecionada As DateTime = Me.dataAtendimentoDateTimePicker.Value
        Me.dataAtendimentoTextBox.Text = dataSelecionada.ToString("dd/MM/yyyy")
    End Sub

    Private Sub dataAtendimentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataAtendimentoTextBox.KeyPress
        Dim p As Short = Asc(e.KeyChar)
        p = SoNumeros(p, "")
        If 0 = p Then
            e.Handled = True
        End If
        ' Runs after the filter. If the box already holds 2 or 5 characters and the key is neither
        ' refused (0) nor backspace (8), a slash is appended before the key's character is
        ' inserted. Typing 1, 2, 0 gives "12", then "12/" and finally "12/0".
        If (Len(Me.dataAtendimentoTextBox.Text) = 2 Or Len(Me.dataAtendimentoTextBox.Text) = 5) And p <> 8 And p <> 0 Then
            Me.dataAtendimentoTextBox.Text = Me.dataAtendimentoTextBox.Text & "/"
            ' A position past the end is clamped to the end, so the pending character lands after
            ' the slash.
            Me.dataAtendimentoTextBox.SelectionStart = Len(Me.dataAtendimentoTextBox.Text) + 1
        End If
    End Sub

    Private Sub dataTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataTextBox.KeyPress
        Dim p As Short = Asc(e.KeyChar)
        p = SoNumeros(p, "")
        If 0 = p Then
            e.Handled = True
        End If
        If (Len(Me.dataTextBox.Text) = 2 Or Len(Me.dataTextBox.Text) = 5) And p <> 8 And p <> 0 Then
            Me.dataTextBox.Text = Me.dataTextBox.Text & "/"
            Me.dataTextBox.SelectionStart = Len(Me.dataTextBox.Text) + 1
        End If
    End Sub

    Private Sub AtestadoMedicoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area. For a width of 1920 and a form
        ' 800 wide, X = (1920 - 800) / 2 = 560.
        Me.Location() = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), _
                                  CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Me.Activate()
        Trava(EnumHelper.Botoes.Inicio)
        Me.botoesToolStrip.Focus()
        ' Leaves the Novo button focused, so the first Enter press starts a new entry.
        Me.novoButton.Select()
    End Sub

    Private Sub codigoCatTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoCatTextBox.KeyDown
        ' The search dialog opens only when the code box is empty and Enter is pressed. Otherwise
        ' the TextChanged handler does the lookup.
        If (Me.codigoCatTextBox.Text = "") Then
            If (e.KeyCode = Keys.Enter) Then
                Using frm As New PesquisaCATForm
                    Dim resultado As DialogResult = frm.ShowDialog()
                    ' The dialog's result is ignored; only frm.codigo decides whether a report is
                    ' loaded.
                    If (frm.codigo) IsNot Nothing Then
                        Dim catNegocio As CATBusiness = New CATBusiness()
                        Me.catAtual = catNegocio.GetCAT(CInt(frm.codigo))
                        If (Me.catAtual IsNot Nothing) Then
                            ' Setting the code raises codigoCatTextBox_TextChanged, which loads
                            ' the same report again and fills these boxes. The lines after it then
                            ' assign the same values a second time.
                            Me.codigoCatTextBox.Text = frm.codigo.ToString()
                            Me.IDEmitenteTextBox.Text = Me.catAtual.Emitente.ToString()
                            Me.IDTipoCatTextBox.Text = Me.catAtual.TipoCAT.ToString()
                            Me.IDEmpregadorTextBox.Text = Me.catAtual.Empregador.ToString()
                            Me.trabalhadorAcidentadoTextBox.Text = Me.catAtual.Acidentado.ToString()
                            ' Gives text like "dd/MM/yyyy - " followed by HoraAcidente's own
                            ' ToString output.
                            Me.dataHoraAcidenteTextBox.Text = (Me.catAtual.DataAcidente.Value.ToString("dd/MM/yyyy") & " - " & Me.catAtual.HoraAcidente.ToString())
                        End If
                    End If
                End Using
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each assignment below raises that box's own TextChanged handler, which fills in the matching
    ''' name, so setting the IDs is enough. When no report matches, the fields are cleared.
    ''' </summary>
    Private Sub codigoCatTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles codigoCatTextBox.TextChanged
        If Not String.IsNullOrEmpty(Me.codigoCatTextBox.Text.Trim()) Then
            Dim catNegocio As CATBusiness = New CATBusiness()
            Dim codigo As Integer
            ' A non-numeric code such as "12a" fails TryParse and is treated the same as an
            ' unknown report, so every field is cleared.
            If Integer.TryParse(Me.codigoCatTextBox.Text.Trim(), codigo) Then
                Me.catAtual = catNegocio.GetCAT(codigo)
            Else
                Me.catAtual = Nothing
            End If
            If (Me.catAtual IsNot Nothing) Then
                Me.IDEmitenteTextBox.Text = Me.catAtual.Emitente.ToString()
                Me.IDTipoCatTextBox.Text = Me.catAtual.TipoCAT.ToString()
                Me.IDEmpregadorTextBox.Text = Me.catAtual.Empregador.ToString()
                Me.trabalhadorAcidentadoTextBox.Text = Me.catAtual.Acidentado.ToString()
                Me.dataHoraAcidenteTextBox.Text = (Me.catAtual.DataAcidente.Value.ToString("dd/MM/yyyy") & " - " & Me.catAtual.HoraAcidente.ToString())
            Else
                Me.IDEmitenteTextBox.Text = ""
                Me.IDTipoCatTextBox.Text = ""
                Me.IDEmpregadorTextBox.Text = ""
                Me.trabalhadorAcidentadoTextBox.Text = ""
                Me.dataHoraAcidenteTextBox.Text = ""
            End If
        Else
            Me.IDEmitenteTextBox.Text = ""
            Me.IDTipoCatTextBox.Text = ""
            Me.IDEmpregadorTextBox.Text = ""
            Me.trabalhadorAcidentadoTextBox.Text = ""
            Me.dataHoraAcidenteTextBox.Text = ""
        End If
    End Sub

    Private Sub Trava(ByVal tipoBotao As EnumHelper.Botoes)
        If tipoBotao = EnumHelper.Botoes.Editar Then

        Else

        End If

    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' Only records the action; unlike alterarButton_Click, Trava is not called here.
        Me.operacao = EnumHelper.OperacaoNet.Novo
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        Me.operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click

    End Sub
End Class

' Checks and steps through two groups of input boxes on this form. For the progression boxes
' numbered 28 to 40, leaving a non-empty box sends its text to
' FaixaSalarialBusiness.VerificaFaixaSalarial. When that call returns Nothing, a message is shown
' and focus is pulled back into the box. For horizontal progression rows 1 to 19, Enter moves
' focus in a fixed zig-zag: ano1, faixa1, ano2, faixa2 and so on up to faixa19 and then ano20. The
' ano boxes filter typed characters through SoNumeros, and Enter in an empty faixa box first opens
' PesquisaProgressaoHorizontalForm and copies its codigo in. The handlers share no state beyond
' the form's controls and are wired only by Handles clauses, so each named control must be
' declared WithEvents on this form.
Imports VB = Microsoft.VisualBasic
Imports Business
Imports System.Windows.Forms

Partial Public Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time faixa28ProgFaixaTextBox loses focus. It holds the user in the box until the
    ''' text is something VerificaFaixaSalarial accepts or the box is emptied. The handlers for
    ''' boxes 29 to 40 below repeat this shape and differ only in the control they read and refocus.
    ''' </summary>
    Private Sub faixa28ProgFaixaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixa28ProgFaixaTextBox.LostFocus
        ' An empty box skips the lookup, so a blank value can always leave. Text made only of
        ' spaces is not equal to "" and is looked up.
        If faixa28ProgFaixaTextBox.Text <> "" Then
            ' A fresh FaixaSalarialBusiness is created for every check. The returned string is
            ' only tested for Nothing below and is not stored, so the box keeps exactly what the
            ' user typed.
            Dim salarial As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(faixa28ProgFaixaTextBox.Text)

            ' Nothing is the only failure signal tested. Any other result counts as found and lets
            ' focus leave normally.
            If salarial Is Nothing Then
                ' vbOKOnly + vbInformation adds two MsgBox style flags, giving a single OK button
                ' with the information icon. The box is modal, so the refocus below runs only
                ' after it is dismissed.
                MsgBox("Faixa salarial não encontrada!", vbOKOnly + vbInformation)
                ' Calling Focus from inside LostFocus sends the caret back to the box just left,
                ' so the user can't move on until the value is fixed or cleared. Example: type a
                ' value the lookup rejects and press Tab; the message appears, then the caret
                ' returns to faixa28ProgFaixaTextBox.
                faixa28ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same exit check for box 29. Non-empty text is verified, and a Nothing result keeps focus
    ''' here.
    ''' </summary>
    Private Sub faixa29ProgFaixaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixa29ProgFaixaTextBox.LostFocus
        If faixa29ProgFaixaTextBox.Text <> "" Then
            Dim salarial As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(faixa29ProgFaixaTextBox.Text)

            If salarial Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", vbOKOnly + vbInformation)
                faixa29ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Box 30 is checked only on exit, so a value typed in and never left is not verified until
    ''' focus moves away.
    ''' </summary>
    Private Sub faixa30ProgFaixaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixa30ProgFaixaTextBox.LostFocus
        If faixa30ProgFaixaTextBox.Text <> "" Then
            Dim salarial As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(faixa30ProgFaixaTextBox.Text)

            If salarial Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", vbOKOnly + vbInformation)
                faixa30ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each box is validated on its own. A value accepted in box 30 has no effect on what box 31
    ''' accepts.
    ''' </summary>
    Private Sub faixa31ProgFaixaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixa31ProgFaixaTextBox.LostFocus
        If faixa31ProgFaixaTextBox.Text <> "" Then
            Dim salarial As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(faixa31ProgFaixaTextBox.Text)

            If salarial Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", vbOKOnly + vbInformation)
                faixa31ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Because the refocus is done in LostFocus, clicking another control while box 32 holds
    ''' rejected text still shows the message and then returns here.
    ''' </summary>
    Private Sub faixa32ProgFaixaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixa32ProgFaixaTextBox.LostFocus
        If faixa32ProgFaixaTextBox.Text <> "" Then
            Dim salarial As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(faixa32ProgFaixaTextBox.Text)

            If salarial Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", vbOKOnly + vbInformation)
                faixa32ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing box 33 is the way out of the refocus loop. With empty text the condition below
    ''' fails and no lookup is made.
    ''' </summary>
    Private Sub faixa33ProgFaixaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixa33ProgFaixaTextBox.LostFocus
        If faixa33ProgFaixaTextBox.Text <> "" Then
            Dim salarial As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(faixa33ProgFaixaTextBox.Text)

            If salarial Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", vbOKOnly + vbInformation)
                faixa33ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A new business object is made on every exit from box 34, so tabbing through a box that is
    ''' already valid repeats the lookup each time.
    ''' </summary>
    Private Sub faixa34ProgFaixaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixa34ProgFaixaTextBox.LostFocus
        If faixa34ProgFaixaTextBox.Text <> "" Then
            Dim salarial As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(faixa34ProgFaixaTextBox.Text)

            If salarial Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", vbOKOnly + vbInformation)
                faixa34ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Box 35 shows the same message text as the rest of the group, so the dialog doesn't say which
    ''' of boxes 28 to 40 failed. The refocus is what points the user to it.
    ''' </summary>
    Private Sub faixa35ProgFaixaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixa35ProgFaixaTextBox.LostFocus
        If faixa35ProgFaixaTextBox.Text <> "" Then
            Dim salarial As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(faixa35ProgFaixaTextBox.Text)

            If salarial Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", vbOKOnly + vbInformation)
                faixa35ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' An exception thrown by VerificaFaixaSalarial is not caught here. It leaves this handler
    ''' before either the message or the refocus happens.
    ''' </summary>
    Private Sub faixa36ProgFaixaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixa36ProgFaixaTextBox.LostFocus
        If faixa36ProgFaixaTextBox.Text <> "" Then
            Dim salarial As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(faixa36ProgFaixaTextBox.Text)

            If salarial Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", vbOKOnly + vbInformation)
                faixa36ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leading and trailing spaces in box 37 are passed to the lookup unchanged, because the text
    ''' is sent exactly as typed.
    ''' </summary>
    Private Sub faixa37ProgFaixaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixa37ProgFaixaTextBox.LostFocus
        If faixa37ProgFaixaTextBox.Text <> "" Then
            Dim salarial As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(faixa37ProgFaixaTextBox.Text)

            If salarial Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", vbOKOnly + vbInformation)
                faixa37ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' For box 38 the lookup result only drives the Nothing test, and the box keeps the user's
    ''' text, not anything returned.
    ''' </summary>
    Private Sub faixa38ProgFaixaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixa38ProgFaixaTextBox.LostFocus
        If faixa38ProgFaixaTextBox.Text <> "" Then
            Dim salarial As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(faixa38ProgFaixaTextBox.Text)

            If salarial Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", vbOKOnly + vbInformation)
                faixa38ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Box 39 follows the same rule: empty passes, and non-empty text must give a non-Nothing
    ''' result from VerificaFaixaSalarial.
    ''' </summary>
    Private Sub faixa39ProgFaixaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixa39ProgFaixaTextBox.LostFocus
        If faixa39ProgFaixaTextBox.Text <> "" Then
            Dim salarial As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(faixa39ProgFaixaTextBox.Text)

            If salarial Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", vbOKOnly + vbInformation)
                faixa39ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Box 40 ends the group. Boxes 28 to 40 make thirteen handlers of identical shape, so a change
    ''' to the rule has to be repeated in each.
    ''' </summary>
    Private Sub faixa40ProgFaixaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixa40ProgFaixaTextBox.LostFocus
        If faixa40ProgFaixaTextBox.Text <> "" Then
            Dim salarial As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(faixa40ProgFaixaTextBox.Text)

            If salarial Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", vbOKOnly + vbInformation)
                faixa40ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano1ProgHorTextBox jumps to faixa1ProgHorTextBox, which starts the Enter-driven
    ''' zig-zag through the horizontal rows. Other keys get normal handling because nothing marks
    ''' them handled.
    ''' </summary>
    Private Sub ano1ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano1ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa1ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filters each character typed into ano1ProgHorTextBox through SoNumeros. A character whose
    ''' code comes back as 0 is discarded before it reaches the box.
    ''' </summary>
    Private Sub ano1ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano1ProgHorTextBox.KeyPress
        ' Asc gives the character code of KeyChar, and CShort converts it to Short for the
        ' SoNumeros call.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' The second argument is an empty string in every ano box here, and only the returned code
        ' is used.
        KeyAscii = SoNumeros(KeyAscii, "")
        ' Zero is the rejection signal, and setting e.Handled stops WinForms from inserting the
        ' character. Any non-zero return lets the original KeyChar through as typed, because the
        ' returned code is never written back into e.KeyChar.
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in faixa1ProgHorTextBox either accepts what was typed or, for an empty box, offers a
    ''' search first. Either way it then moves on to ano2ProgHorTextBox.
    ''' </summary>
    Private Sub faixa1ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa1ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only an empty box opens the search. If a code is already typed, Enter skips straight
            ' to the focus move below without checking that code.
            If faixa1ProgHorTextBox.Text = "" Then
                ' A new search form is created for every lookup, so nothing from an earlier search
                ' carries over.
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                ' ShowDialog blocks this handler until the search form closes, so the assignment
                ' below runs only after the user is done there.
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                ' codigo is copied however the search form was closed. A Nothing or empty codigo
                ' leaves the box blank.
                faixa1ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                ' codigo is read before Dispose. The form is disposed here because a form shown
                ' with ShowDialog is hidden, not disposed, when it closes.
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        ' A separate Enter test follows the search block, so focus reaches ano2ProgHorTextBox both
        ' after a typed code and after the dialog. Example: with faixa1 empty, Enter opens the
        ' search, the chosen codigo fills faixa1, and the caret lands in ano2.
        If e.KeyCode = Keys.Enter Then
            ano2ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano2 moves to faixa2, continuing the alternating chain.
    ''' </summary>
    Private Sub ano2ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano2ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa2ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The same SoNumeros character filter as ano1 applies to ano2ProgHorTextBox.
    ''' </summary>
    Private Sub ano2ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano2ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Row 2: an empty faixa2 plus Enter opens the search first. With or without the search, Enter
    ''' ends in ano3ProgHorTextBox.
    ''' </summary>
    Private Sub faixa2ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa2ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa2ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa2ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano3ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter from ano3 goes to faixa3. Leaving with Tab or the mouse follows the form's tab order
    ''' instead, because only Enter is intercepted.
    ''' </summary>
    Private Sub ano3ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano3ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa3ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Control characters such as Backspace also raise KeyPress and pass through this filter.
    ''' Whether they reach ano3 depends on the code SoNumeros returns for them.
    ''' </summary>
    Private Sub ano3ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano3ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' In faixa3 the search appears only when the box is blank. Focus then moves to ano4.
    ''' </summary>
    Private Sub faixa3ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa3ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa3ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa3ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano4ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano4 moves focus to faixa4. Neither Handled nor SuppressKeyPress is set, so the key
    ''' carries on through normal processing.
    ''' </summary>
    Private Sub ano4ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano4ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa4ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keystroke filter for ano4. The value from SoNumeros is only ever compared with 0.
    ''' </summary>
    Private Sub ano4ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano4ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' In faixa4 the search form is modal, so the user can't type into other boxes of this form
    ''' while it is open.
    ''' </summary>
    Private Sub faixa4ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa4ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa4ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa4ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano5ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano5 moves to faixa5, so row 5's faixa is reached from its own ano box.
    ''' </summary>
    Private Sub ano5ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano5ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa5ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filter for ano5: KeyAscii starts as the typed code and is replaced by the SoNumeros result
    ''' before the zero test.
    ''' </summary>
    Private Sub ano5ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano5ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa5 example with a typed code: the user types a code and presses Enter, the blank test
    ''' fails, no dialog opens, and focus moves to ano6.
    ''' </summary>
    Private Sub faixa5ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa5ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa5ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa5ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano6ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano6 lands in faixa6.
    ''' </summary>
    Private Sub ano6ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano6ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa6ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Character filter for ano6, with the same zero-means-reject rule.
    ''' </summary>
    Private Sub ano6ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano6ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' In faixa6, whatever codigo the search leaves is put in the box directly. No
    ''' VerificaFaixaSalarial check like the one used for boxes 28 to 40 is run on it.
    ''' </summary>
    Private Sub faixa6ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa6ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa6ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa6ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano7ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano7 moves to faixa7.
    ''' </summary>
    Private Sub ano7ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano7ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa7ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' For the same key, KeyPress follows KeyDown. The ano7 filter therefore runs per character,
    ''' apart from the Enter navigation done in KeyDown.
    ''' </summary>
    Private Sub ano7ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano7ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa7: when the dialog closes, its codigo is shown here before focus moves to ano8.
    ''' </summary>
    Private Sub faixa7ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa7ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa7ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa7ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano8ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano8 moves to faixa8.
    ''' </summary>
    Private Sub ano8ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano8ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa8ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filter for ano8 typing.
    ''' </summary>
    Private Sub ano8ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano8ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' In faixa8, pressing Enter again in a filled box doesn't reopen the search. Only an emptied
    ''' box does.
    ''' </summary>
    Private Sub faixa8ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa8ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa8ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa8ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano9ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano9 moves to faixa9.
    ''' </summary>
    Private Sub ano9ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano9ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa9ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano9 character filter.
    ''' </summary>
    Private Sub ano9ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano9ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' After the search or a typed code in faixa9, Enter continues to ano10. The chain crosses into
    ''' two-digit row numbers with no change in behaviour.
    ''' </summary>
    Private Sub faixa9ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa9ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa9ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa9ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano10ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano10 moves to faixa10.
    ''' </summary>
    Private Sub ano10ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano10ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa10ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano10 filter. Rejected keys leave the box text untouched.
    ''' </summary>
    Private Sub ano10ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano10ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa10: the search result replaces the empty text, then the caret goes to ano11.
    ''' </summary>
    Private Sub faixa10ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa10ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa10ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa10ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano11ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano11 moves to faixa11.
    ''' </summary>
    Private Sub ano11ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano11ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa11ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano11 filter.
    ''' </summary>
    Private Sub ano11ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano11ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' In faixa11, a code the user typed is never validated by this handler; it only decides
    ''' whether to search and where focus goes next, which is ano12.
    ''' </summary>
    Private Sub faixa11ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa11ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa11ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa11ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano12ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano12 moves to faixa12.
    ''' </summary>
    Private Sub ano12ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano12ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa12ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filter for ano12.
    ''' </summary>
    Private Sub ano12ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano12ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa12 follows the same search-then-advance steps and moves on to ano13.
    ''' </summary>
    Private Sub faixa12ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa12ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa12ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa12ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano13ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano13 moves to faixa13.
    ''' </summary>
    Private Sub ano13ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano13ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa13ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano13 filter.
    ''' </summary>
    Private Sub ano13ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano13ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa13: the dialog form is created, shown, read and disposed inside this one Enter press,
    ''' so no search form outlives the handler.
    ''' </summary>
    Private Sub faixa13ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa13ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa13ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa13ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano14ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano14 moves to faixa14.
    ''' </summary>
    Private Sub ano14ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano14ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa14ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filter for ano14.
    ''' </summary>
    Private Sub ano14ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano14ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa14 then ano15. If the search form throws while showing, the Dispose and the focus move
    ''' below are skipped, since nothing catches it here.
    ''' </summary>
    Private Sub faixa14ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa14ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa14ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa14ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano15ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano15 moves to faixa15.
    ''' </summary>
    Private Sub ano15ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano15ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa15ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano15 filter.
    ''' </summary>
    Private Sub ano15ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano15ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa15: an empty box opens the search, and then Enter goes to ano16.
    ''' </summary>
    Private Sub faixa15ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa15ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa15ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa15ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano16ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano16 moves to faixa16.
    ''' </summary>
    Private Sub ano16ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano16ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa16ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filter for ano16.
    ''' </summary>
    Private Sub ano16ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano16ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa16 example: delete the code, press Enter, pick an entry in the search form, and faixa16
    ''' shows its codigo before the caret moves to ano17.
    ''' </summary>
    Private Sub faixa16ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa16ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa16ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa16ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano17ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano17 moves to faixa17.
    ''' </summary>
    Private Sub ano17ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano17ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa17ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano17 filter.
    ''' </summary>
    Private Sub ano17ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano17ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa17: the search runs only on blank text, then focus goes to ano18.
    ''' </summary>
    Private Sub faixa17ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa17ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa17ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa17ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano18ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano18 moves to faixa18.
    ''' </summary>
    Private Sub ano18ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano18ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa18ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filter for ano18.
    ''' </summary>
    Private Sub ano18ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano18ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa18: same lookup-or-accept step, then ano19.
    ''' </summary>
    Private Sub faixa18ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa18ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa18ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa18ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano19ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano19 moves to faixa19, the last faixa box in the chain.
    ''' </summary>
    Private Sub ano19ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano19ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa19ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano19 filter, the last of the nineteen identical KeyPress handlers.
    ''' </summary>
    Private Sub ano19ProgHorTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano19ProgHorTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa19 ends the chain: Enter here moves focus to ano20ProgHorTextBox, so a control with
    ''' that name must exist on the form for this handler to compile.
    ''' </summary>
    Private Sub faixa19ProgHorTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa19ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa19ProgHorTextBox.Text = "" Then
                Dim pesquisarProgressaoHorizontalForm = New PesquisaProgressaoHorizontalForm
                Dim dialogResultPesquisarProgressaoHorizontal As DialogResult = pesquisarProgressaoHorizontalForm.ShowDialog
                faixa19ProgHorTextBox.Text = pesquisarProgressaoHorizontalForm.codigo
                pesquisarProgressaoHorizontalForm.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ano20ProgHorTextBox.Focus()
        End If
    End Sub
End Class

' Keyboard handling for a run of paired text boxes numbered 5 to 30, where each pair is an ano box
' followed by a faixa box. Every ano box passes each typed character through Utils.SoNumeros and
' drops any character for which that call returns zero. Enter walks the pairs in a fixed order:
' ano N sends focus to faixa N, and faixa N sends it to ano N+1. When Enter is pressed in a faixa
' box that is empty, a modal PesquisaFaixaSalarialForm opens first and its codigo is written into
' the box, so the lookup always finishes before focus moves on. The handlers share no state except
' the form's own controls.
Imports Business
Imports DevExpress.XtraBars
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository

Partial Public Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters the characters typed into ano5. The key's character code goes to Utils.SoNumeros,
    ''' and a zero result means the character is refused. Every ano KeyPress handler further down
    ''' repeats these same steps for its own box, so a change to the filtering rule has to be made
    ''' in each of them.
    ''' </summary>
    Private Sub ano5ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano5ProgFaixaTextBox.KeyPress
        ' Asc turns the typed character into its integer character code, and CShort narrows it to
        ' the Short that Utils.SoNumeros takes and returns.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' The second argument is an empty string in every handler of this file. Only the returned
        ' code is examined afterwards.
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        ' Marking a KeyPress as handled stops the TextBox from inserting the character. Any
        ' nonzero return lets the original keystroke through unchanged, because e.KeyChar itself
        ' is never rewritten.
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in faixa5 opens the lookup if the box is empty, or simply advances if it is not. In
    ''' both cases focus then moves to ano6.
    ''' </summary>
    Private Sub faixa5ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa5ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The lookup runs only when the text is exactly the empty string. A box holding a
            ' space or an earlier code just advances, so Enter never overwrites an existing entry.
            If faixa5ProgFaixaTextBox.Text = "" Then
                ' A new lookup form is built for each press and disposed right after use, so no
                ' lookup state carries over from one box to another.
                Dim frm As New PesquisaFaixaSalarialForm
                ' ShowDialog is modal, so this handler waits here until the lookup closes, and
                ' that is why codigo can be read on the next line. The returned DialogResult is
                ' stored but never consulted.
                Dim result As DialogResult = frm.ShowDialog()
                ' codigo is copied however the dialog was closed. The box ends up holding whatever
                ' value the lookup form left in that member.
                faixa5ProgFaixaTextBox.Text = frm.codigo
                ' Dispose comes only after codigo has been read, so the value is taken while the
                ' form object is still live.
                frm.Dispose()
            End If
        End If
        ' This second Enter check runs after the lookup block, so focus moves only once the box
        ' has been filled. Swapping the two blocks would send focus to ano6 before the dialog even
        ' opened.
        If e.KeyCode = Keys.Enter Then
            ano6ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano6 goes straight to its paired faixa6 box. Other keys are not acted on here;
    ''' their characters are filtered by the KeyPress handler below.
    ''' </summary>
    Private Sub ano6ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano6ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa6ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same filtering as ano5: a zero from Utils.SoNumeros blocks the character typed into ano6.
    ''' </summary>
    Private Sub ano6ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano6ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Worked example of the chain: Enter in an empty faixa6 opens the lookup, writes its codigo
    ''' into faixa6, then focuses ano7. If faixa6 already holds text, Enter goes directly to ano7.
    ''' </summary>
    Private Sub faixa6ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa6ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa6ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa6ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ' Focus moves to the next pair's ano box, so the user can keep entering pairs with
            ' Enter alone.
            ano7ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano7 moves to faixa7. No character filtering happens in KeyDown; that is left to
    ''' the KeyPress handler.
    ''' </summary>
    Private Sub ano7ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano7ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa7ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Character filter for ano7. The keystroke is suppressed only when Utils.SoNumeros returns
    ''' zero.
    ''' </summary>
    Private Sub ano7ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano7ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa7: an empty box triggers the modal lookup and receives its codigo, and then Enter
    ''' advances to ano8. Non-empty text skips the lookup.
    ''' </summary>
    Private Sub faixa7ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa7ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa7ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa7ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano8ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano8 hands focus to faixa8, keeping the ano-then-faixa order within a pair.
    ''' </summary>
    Private Sub ano8ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano8ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa8ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filters ano8 input through Utils.SoNumeros. A zero return sets Handled, so the TextBox never
    ''' sees the character.
    ''' </summary>
    Private Sub ano8ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano8ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa8 follows the same two-step pattern: fill from the lookup if empty, then move focus to
    ''' ano9.
    ''' </summary>
    Private Sub faixa8ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa8ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa8ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                ' The lookup's codigo replaces the empty text, and reading it before Dispose keeps
                ' the value available.
                faixa8ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano9ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano9 advances to faixa9.
    ''' </summary>
    Private Sub ano9ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano9ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa9ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano9 keystrokes are allowed or dropped according to whether Utils.SoNumeros returns zero.
    ''' </summary>
    Private Sub ano9ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano9ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in faixa9: if the box is empty, the lookup opens modally and fills it, and focus then
    ''' moves on to ano10.
    ''' </summary>
    Private Sub faixa9ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa9ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa9ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa9ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano10ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano10 sends focus to faixa10.
    ''' </summary>
    Private Sub ano10ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano10ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa10ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Character filter for ano10, identical to the other ano boxes.
    ''' </summary>
    Private Sub ano10ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano10ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa10 runs the lookup only while empty, then always moves focus to ano11 on Enter.
    ''' </summary>
    Private Sub faixa10ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa10ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa10ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa10ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano11ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano11 moves to faixa11.
    ''' </summary>
    Private Sub ano11ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano11ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa11ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano11 input is gated by Utils.SoNumeros. A zero return discards the key.
    ''' </summary>
    Private Sub ano11ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano11ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Empty faixa11 on Enter opens the lookup and takes its codigo. Focus then moves to ano12.
    ''' </summary>
    Private Sub faixa11ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa11ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa11ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa11ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano12ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Example: Enter in ano12 lands on faixa12, and a second Enter there either opens the lookup
    ''' or goes to ano13.
    ''' </summary>
    Private Sub ano12ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano12ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa12ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filters ano12 keystrokes the same way as the other ano boxes.
    ''' </summary>
    Private Sub ano12ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano12ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa12 on Enter: lookup if empty, then focus to ano13. The dialog blocks until closed, so
    ''' the ordering holds.
    ''' </summary>
    Private Sub faixa12ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa12ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa12ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa12ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano13ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano13 advances to faixa13.
    ''' </summary>
    Private Sub ano13ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano13ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa13ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Character gate for ano13 through Utils.SoNumeros.
    ''' </summary>
    Private Sub ano13ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano13ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa13: the modal lookup fills an empty box, and then Enter moves on to ano14.
    ''' </summary>
    Private Sub faixa13ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa13ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa13ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa13ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano14ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano14 moves to faixa14.
    ''' </summary>
    Private Sub ano14ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano14ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa14ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano14 keystrokes for which Utils.SoNumeros returns zero are marked handled and dropped.
    ''' </summary>
    Private Sub ano14ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano14ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in faixa14 fills an empty box from the lookup and then focuses ano15.
    ''' </summary>
    Private Sub faixa14ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa14ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa14ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa14ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano15ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano15 hands focus to faixa15.
    ''' </summary>
    Private Sub ano15ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano15ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa15ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filter for ano15. Only a zero return blocks the character.
    ''' </summary>
    Private Sub ano15ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano15ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa15 follows the same pattern: lookup when empty, then advance to ano16.
    ''' </summary>
    Private Sub faixa15ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa15ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa15ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                ' Text is assigned from codigo regardless of the DialogResult captured on the line
                ' above.
                faixa15ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano16ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano16 moves to faixa16.
    ''' </summary>
    Private Sub ano16ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano16ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa16ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano16 keystrokes pass through Utils.SoNumeros before reaching the box.
    ''' </summary>
    Private Sub ano16ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano16ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Empty faixa16 on Enter triggers the lookup, and focus then goes to ano17.
    ''' </summary>
    Private Sub faixa16ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa16ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa16ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa16ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano17ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano17 advances to faixa17.
    ''' </summary>
    Private Sub ano17ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano17ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa17ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Character filter for ano17, the same as every other ano box here.
    ''' </summary>
    Private Sub ano17ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano17ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa17: the lookup fills the box only when it is empty, and Enter then moves to ano18.
    ''' </summary>
    Private Sub faixa17ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa17ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa17ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa17ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano18ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano18 sends focus to faixa18.
    ''' </summary>
    Private Sub ano18ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano18ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa18ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano18 input is refused whenever Utils.SoNumeros returns zero.
    ''' </summary>
    Private Sub ano18ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano18ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in faixa18 runs the lookup if the box is empty, then focuses ano19.
    ''' </summary>
    Private Sub faixa18ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa18ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa18ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa18ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano19ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano19 moves to faixa19.
    ''' </summary>
    Private Sub ano19ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano19ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa19ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filters ano19 keystrokes through Utils.SoNumeros.
    ''' </summary>
    Private Sub ano19ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano19ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa19: lookup when empty, then Enter continues to ano20.
    ''' </summary>
    Private Sub faixa19ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa19ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa19ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa19ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano20ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano20 advances to faixa20.
    ''' </summary>
    Private Sub ano20ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano20ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa20ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Character gate for ano20. A zero return suppresses the key.
    ''' </summary>
    Private Sub ano20ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano20ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Empty faixa20 gets its value from the modal lookup before focus moves to ano21.
    ''' </summary>
    Private Sub faixa20ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa20ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa20ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa20ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano21ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano21 moves to faixa21.
    ''' </summary>
    Private Sub ano21ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano21ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa21ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano21 keystrokes are filtered exactly as in the other ano boxes.
    ''' </summary>
    Private Sub ano21ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano21ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa21 on Enter: fill from the lookup if empty, then focus ano22.
    ''' </summary>
    Private Sub faixa21ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa21ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa21ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa21ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano22ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano22 hands focus to faixa22.
    ''' </summary>
    Private Sub ano22ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano22ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa22ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filter for ano22 through Utils.SoNumeros.
    ''' </summary>
    Private Sub ano22ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano22ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in faixa22 opens the lookup only for an empty box, then moves to ano23.
    ''' </summary>
    Private Sub faixa22ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa22ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa22ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa22ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano23ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano23 advances to faixa23.
    ''' </summary>
    Private Sub ano23ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano23ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa23ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano23 keystrokes with a zero result from Utils.SoNumeros are dropped.
    ''' </summary>
    Private Sub ano23ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano23ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa23: the lookup fills an empty box, and then Enter focuses ano24.
    ''' </summary>
    Private Sub faixa23ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa23ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa23ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa23ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano24ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano24 moves to faixa24.
    ''' </summary>
    Private Sub ano24ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano24ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa24ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Character filter for ano24.
    ''' </summary>
    Private Sub ano24ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano24ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Empty faixa24 on Enter is filled from the lookup, and focus then moves to ano25.
    ''' </summary>
    Private Sub faixa24ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa24ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa24ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa24ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano25ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano25 sends focus to faixa25.
    ''' </summary>
    Private Sub ano25ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano25ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa25ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano25 input goes through Utils.SoNumeros. A zero return blocks it.
    ''' </summary>
    Private Sub ano25ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano25ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa25: lookup when empty, then advance to ano26 on Enter.
    ''' </summary>
    Private Sub faixa25ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa25ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa25ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa25ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano26ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano26 moves to faixa26.
    ''' </summary>
    Private Sub ano26ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano26ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa26ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filters ano26 keystrokes the same way as the other ano boxes.
    ''' </summary>
    Private Sub ano26ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano26ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in faixa26 runs the modal lookup if the box is empty, then focuses ano27.
    ''' </summary>
    Private Sub faixa26ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa26ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa26ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa26ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano27ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano27 advances to faixa27.
    ''' </summary>
    Private Sub ano27ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano27ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa27ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Character gate for ano27 through Utils.SoNumeros.
    ''' </summary>
    Private Sub ano27ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano27ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa27: an empty box is filled from the lookup, and focus then moves to ano28.
    ''' </summary>
    Private Sub faixa27ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa27ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa27ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa27ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano28ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano28 moves to faixa28.
    ''' </summary>
    Private Sub ano28ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano28ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa28ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano28 keystrokes with a zero result are marked handled and not inserted.
    ''' </summary>
    Private Sub ano28ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano28ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in faixa28 fills an empty box from the lookup, then focuses ano29.
    ''' </summary>
    Private Sub faixa28ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa28ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa28ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa28ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ano29ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano29 hands focus to faixa29.
    ''' </summary>
    Private Sub ano29ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano29ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa29ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Filter for ano29, identical to the other ano handlers.
    ''' </summary>
    Private Sub ano29ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano29ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' faixa29: lookup when empty, then Enter moves focus to ano30.
    ''' </summary>
    Private Sub faixa29ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixa29ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa29ProgFaixaTextBox.Text = "" Then
                Dim frm As New PesquisaFaixaSalarialForm
                Dim result As DialogResult = frm.ShowDialog()
                faixa29ProgFaixaTextBox.Text = frm.codigo
                frm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ' This is the highest-numbered ano box this file sends focus to from a faixa box.
            ano30ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano30 moves to faixa30, the last pair in the numbered run handled here.
    ''' </summary>
    Private Sub ano30ProgFaixaTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ano30ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faixa30ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Character filter for ano30. As in every ano box, a zero from Utils.SoNumeros drops the key.
    ''' </summary>
    Private Sub ano30ProgFaixaTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ano30ProgFaixaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

End Class

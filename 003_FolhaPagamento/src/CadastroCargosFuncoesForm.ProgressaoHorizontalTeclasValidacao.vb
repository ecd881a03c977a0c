' Handles keyboard navigation and input checks for the horizontal-progression rows of the form,
' where each row is a year text box followed by a band text box. Pressing Enter moves focus from a
' year box to its band box, then on to the next row's year box. For bands 20 to 34, pressing Enter
' on an empty band box first opens PesquisaProgressaoHorizontalForm and copies its codigo into the
' box. Year boxes reject any keystroke that Utils.SoNumeros maps to 0. Band box 35 ends the chain
' by switching to a tab chosen from operacao, and band boxes 1 to 19 check their code through
' ProgressaoHorizontalBusiness when they lose focus, pulling focus back if it is not found.
Imports Business
Imports System.EnterpriseServices

Partial Public Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter on year box 20 moves focus to its band box. All other keys are ignored here, so typing
    ''' is governed only by the KeyPress filter below.
    ''' </summary>
    Private Sub ano20ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano20ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa20ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Filters year box 20 down to the keystrokes Utils.SoNumeros accepts. The same three steps are
    ''' repeated for each year box further down.
    ''' </summary>
    Private Sub ano20ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano20ProgHorTextBox.KeyPress
        ' Asc gives the typed character's code in the current code page. It is narrowed to Short
        ' to hold the value passed to and received from SoNumeros.
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        ' Only a zero or non-zero result matters. Zero means reject, and any other value is
        ' discarded rather than written back to e.KeyChar, so an accepted key goes in unchanged.
        charCode = Utils.SoNumeros(charCode, "")

        ' Setting Handled to True in KeyPress drops the character before the text box inserts it,
        ' which is how the filter blocks input. Text pasted into the box does not arrive as
        ' individual KeyPress characters, so it does not pass through this check.
        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Pressing Enter on an empty band box 20 opens the lookup dialog to fill it. A box that
    ''' already has text keeps it as typed, without any check in this handler, and focus simply
    ''' moves on.
    ''' </summary>
    Private Sub faixa20ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa20ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa20ProgHorTextBox.Text = "" Then
                ' A new dialog is built for each lookup, so no search state carries over between
                ' rows or between presses.
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                ' ShowDialog blocks until the dialog closes. Resposta is never inspected, so the
                ' text copied below is whatever codigo holds, however the dialog was closed.
                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                ' codigo is read before the dialog is disposed. If it comes back empty or Nothing,
                ' the box stays empty, and a later Enter here opens the dialog again.
                faixa20ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                ' Forms shown with ShowDialog are not disposed when they close, so this explicit
                ' Dispose releases the dialog's window resources after every lookup.
                pesquisaProgHorForm.Dispose()
            End If
        End If
        ' This is a separate Enter test from the one above, so focus advances to year box 21
        ' whether or not the lookup ran.
        If e.KeyCode = Keys.Enter Then ano21ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 21 moves focus to band box 21.
    ''' </summary>
    Private Sub ano21ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano21ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa21ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the same SoNumeros keystroke filter to year box 21. A zero result suppresses the
    ''' character, and any other result leaves it unchanged.
    ''' </summary>
    Private Sub ano21ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano21ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Applies the empty-box lookup to band box 21. The dialog's codigo is copied in before
    ''' disposal, and then focus moves to year box 22 regardless of whether the lookup ran.
    ''' </summary>
    Private Sub faixa21ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa21ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa21ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa21ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano22ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 22 moves focus to band box 22.
    ''' </summary>
    Private Sub ano22ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano22ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa22ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the SoNumeros filter to year box 22. Any key that maps to 0 is swallowed by setting
    ''' Handled.
    ''' </summary>
    Private Sub ano22ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano22ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Applies the lookup to band box 22 only when the box is empty. The dialog result is ignored,
    ''' and focus then goes to year box 23.
    ''' </summary>
    Private Sub faixa22ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa22ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa22ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa22ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano23ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 23 moves focus to band box 23.
    ''' </summary>
    Private Sub ano23ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano23ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa23ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the keystroke filter to year box 23. A character reaches the box only if SoNumeros
    ''' returns a non-zero code for it.
    ''' </summary>
    Private Sub ano23ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano23ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Gives band box 23 the same Enter behaviour: an empty box opens the modal lookup and takes
    ''' its codigo, and focus then moves to year box 24.
    ''' </summary>
    Private Sub faixa23ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa23ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa23ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa23ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano24ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 24 moves focus to band box 24.
    ''' </summary>
    Private Sub ano24ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano24ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa24ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the SoNumeros filter to year box 24. The original character is kept whenever the
    ''' returned code is non-zero.
    ''' </summary>
    Private Sub ano24ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano24ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Gives band box 24 the same Enter behaviour: the lookup runs only on empty text, the dialog
    ''' is disposed after its codigo is read, and focus goes to year box 25.
    ''' </summary>
    Private Sub faixa24ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa24ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa24ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa24ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano25ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 25 moves focus to band box 25.
    ''' </summary>
    Private Sub ano25ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano25ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa25ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the keystroke filter to year box 25. A zero result from SoNumeros blocks the key.
    ''' </summary>
    Private Sub ano25ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano25ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Gives band box 25 the same Enter behaviour: an empty box is filled from the lookup dialog,
    ''' and focus then advances to year box 26.
    ''' </summary>
    Private Sub faixa25ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa25ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa25ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa25ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano26ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 26 moves focus to band box 26.
    ''' </summary>
    Private Sub ano26ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano26ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa26ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the SoNumeros filter to year box 26, suppressing any character mapped to 0.
    ''' </summary>
    Private Sub ano26ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano26ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Gives band box 26 the same Enter behaviour: the lookup fills an empty box, and focus moves
    ''' to year box 27 whether or not the dialog opened.
    ''' </summary>
    Private Sub faixa26ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa26ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa26ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa26ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano27ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 27 moves focus to band box 27.
    ''' </summary>
    Private Sub ano27ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano27ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa27ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the keystroke filter to year box 27. Only the zero test on the SoNumeros result
    ''' decides whether the key is kept.
    ''' </summary>
    Private Sub ano27ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano27ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Gives band box 27 the same Enter behaviour: an empty box triggers the lookup, its codigo is
    ''' copied in, and focus moves to year box 28.
    ''' </summary>
    Private Sub faixa27ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa27ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa27ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa27ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano28ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 28 moves focus to band box 28.
    ''' </summary>
    Private Sub ano28ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano28ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa28ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the SoNumeros filter to year box 28. A zero result sets Handled and drops the key.
    ''' </summary>
    Private Sub ano28ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano28ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Gives band box 28 the same Enter behaviour: the lookup runs only when the box is empty, and
    ''' focus then goes to year box 29.
    ''' </summary>
    Private Sub faixa28ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa28ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa28ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa28ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano29ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 29 moves focus to band box 29.
    ''' </summary>
    Private Sub ano29ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano29ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa29ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the keystroke filter to year box 29, using the same reject-on-zero rule.
    ''' </summary>
    Private Sub ano29ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano29ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Gives band box 29 the same Enter behaviour: an empty box opens the modal lookup, and focus
    ''' then advances to year box 30.
    ''' </summary>
    Private Sub faixa29ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa29ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa29ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa29ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano30ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 30 moves focus to band box 30.
    ''' </summary>
    Private Sub ano30ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano30ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa30ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the SoNumeros filter to year box 30. Accepted characters pass through unchanged.
    ''' </summary>
    Private Sub ano30ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano30ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Gives band box 30 the same Enter behaviour: the lookup fills an empty box, and focus then
    ''' moves to ano31ProgHorTextBox.
    ''' </summary>
    Private Sub faixa30ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa30ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa30ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa30ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano31ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Gives band box 31 the same Enter behaviour: an empty box is filled from the lookup dialog,
    ''' and focus then moves to year box 32.
    ''' </summary>
    Private Sub faixa31ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa31ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa31ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa31ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano32ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 32 moves focus to band box 32.
    ''' </summary>
    Private Sub ano32ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano32ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa32ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the keystroke filter to year box 32. Any key that SoNumeros maps to 0 is suppressed.
    ''' </summary>
    Private Sub ano32ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano32ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Gives band box 32 the same Enter behaviour: the lookup runs only on empty text, and focus
    ''' then goes to year box 33.
    ''' </summary>
    Private Sub faixa32ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa32ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa32ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa32ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano33ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 33 moves focus to band box 33.
    ''' </summary>
    Private Sub ano33ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano33ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa33ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the SoNumeros filter to year box 33, using the same reject-on-zero rule.
    ''' </summary>
    Private Sub ano33ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano33ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Gives band box 33 the same Enter behaviour: an empty box triggers the lookup, and focus then
    ''' advances to year box 34.
    ''' </summary>
    Private Sub faixa33ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa33ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa33ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa33ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano34ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 34 moves focus to band box 34.
    ''' </summary>
    Private Sub ano34ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano34ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa34ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the keystroke filter to year box 34. The key is dropped when SoNumeros returns 0.
    ''' </summary>
    Private Sub ano34ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano34ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Gives band box 34 the same Enter behaviour: an empty box is filled from the dialog's codigo,
    ''' and focus then moves to year box 35.
    ''' </summary>
    Private Sub faixa34ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa34ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa34ProgHorTextBox.Text = "" Then
                Dim pesquisaProgHorForm As New PesquisaProgressaoHorizontalForm

                Dim Resposta As DialogResult = pesquisaProgHorForm.ShowDialog

                faixa34ProgHorTextBox.Text = pesquisaProgHorForm.codigo
                pesquisaProgHorForm.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then ano35ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Enter on year box 35 moves focus to band box 35, the last box in the chain.
    ''' </summary>
    Private Sub ano35ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano35ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then faixa35ProgHorTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Applies the SoNumeros filter to year box 35, the last filtered year box in this file.
    ''' </summary>
    Private Sub ano35ProgHorTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano35ProgHorTextBox.KeyPress
        Dim charCode As Short = Convert.ToInt16(Microsoft.VisualBasic.Asc(e.KeyChar))
        charCode = Utils.SoNumeros(charCode, "")

        If (charCode = 0) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Band box 35 ends the Enter chain. Instead of moving to another row, Enter leaves the
    ''' progression rows for a tab chosen by operacao.
    ''' </summary>
    Private Sub faixa35ProgHorTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa35ProgHorTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If faixa35ProgHorTextBox.Text = "" Then
            End If
        End If

        If e.KeyCode = Keys.Enter Then

            ' Tabs are picked by their position from the end, not by name. With five tabs, Novo
            ' selects index 3 (5 - 2), and any other operacao selects index 2 (5 - 3). Adding or
            ' removing a trailing tab changes which page each branch lands on.
            If operacao = EnumHelper.OperacaoNet.Novo Then

                ' SelectTab runs before Focus because a control on a hidden tab page cannot take
                ' focus. Reversing the order would leave focus where it was.
                TabPrincipal.SelectTab(TabPrincipal.TabCount - 2)
                geraAudespCheckBox.Focus() ' passa o foco para o pr˘ximo controle

            Else

                ' Any operation other than Novo lands one tab further back and starts at
                ' tipoAlteracaoComboBox.
                TabPrincipal.SelectTab(TabPrincipal.TabCount - 3)
                tipoAlteracaoComboBox.Focus()

            End If
            Exit Sub ' sai do mÚtodo

        End If
    End Sub

    ''' <summary>
    ''' Checks band box 1 when it loses focus. Empty text skips the check, so clearing the box is
    ''' always accepted.
    ''' </summary>
    Private Sub faixa1ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa1ProgHorTextBox.LostFocus
        If (faixa1ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            ' A new business object is created for every check. The returned description is used
            ' only to test for Nothing, which marks an unknown code, and the raw Text is passed
            ' without trimming.
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa1ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                ' Focus is set back only after the modal message is dismissed. If the user leaves
                ' the box again, LostFocus fires again and repeats the check until the code is
                ' found or the box is emptied.
                faixa1ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 2 the same way: a non-empty code that VerificaProgressaoHorizontal cannot
    ''' find shows the message and returns focus to the box.
    ''' </summary>
    Private Sub faixa2ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa2ProgHorTextBox.LostFocus
        If (faixa2ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa2ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa2ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 3 on LostFocus. An empty box is skipped, and a Nothing description sends
    ''' focus back.
    ''' </summary>
    Private Sub faixa3ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa3ProgHorTextBox.LostFocus
        If (faixa3ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa3ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa3ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 4 the same way. Only a Nothing result counts as not found, and any
    ''' returned description is accepted without being shown.
    ''' </summary>
    Private Sub faixa4ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa4ProgHorTextBox.LostFocus
        If (faixa4ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa4ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa4ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 5 on LostFocus, using a new ProgressaoHorizontalBusiness instance for
    ''' each check.
    ''' </summary>
    Private Sub faixa5ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa5ProgHorTextBox.LostFocus
        If (faixa5ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa5ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa5ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 6 the same way. An unknown code triggers the information message and then
    ''' refocuses the box.
    ''' </summary>
    Private Sub faixa6ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa6ProgHorTextBox.LostFocus
        If (faixa6ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa6ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa6ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 7 on LostFocus. Clearing the box avoids the lookup entirely.
    ''' </summary>
    Private Sub faixa7ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa7ProgHorTextBox.LostFocus
        If (faixa7ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa7ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa7ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 8 the same way. The typed text is passed to the lookup exactly as
    ''' entered.
    ''' </summary>
    Private Sub faixa8ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa8ProgHorTextBox.LostFocus
        If (faixa8ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa8ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa8ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 9 on LostFocus. A Nothing description keeps the user on this box after
    ''' the message closes.
    ''' </summary>
    Private Sub faixa9ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa9ProgHorTextBox.LostFocus
        If (faixa9ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa9ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa9ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 10 the same way: skip when empty, otherwise look up the code and refocus
    ''' if it is not found.
    ''' </summary>
    Private Sub faixa10ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa10ProgHorTextBox.LostFocus
        If (faixa10ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa10ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa10ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 11 on LostFocus. The message is modal and is shown before focus is
    ''' returned.
    ''' </summary>
    Private Sub faixa11ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa11ProgHorTextBox.LostFocus
        If (faixa11ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa11ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa11ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 12 the same way, rerunning the check each time the box loses focus.
    ''' </summary>
    Private Sub faixa12ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa12ProgHorTextBox.LostFocus
        If (faixa12ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa12ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa12ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 13 on LostFocus. Only a Nothing result triggers the message.
    ''' </summary>
    Private Sub faixa13ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa13ProgHorTextBox.LostFocus
        If (faixa13ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa13ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa13ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 14 the same way. A found code leaves focus wherever the user moved it.
    ''' </summary>
    Private Sub faixa14ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa14ProgHorTextBox.LostFocus
        If (faixa14ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa14ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa14ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 15 on LostFocus, using the same empty-skip and refocus-on-unknown rules.
    ''' </summary>
    Private Sub faixa15ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa15ProgHorTextBox.LostFocus
        If (faixa15ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa15ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa15ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 16 the same way: one business call per focus loss, with refocus when the
    ''' description is Nothing.
    ''' </summary>
    Private Sub faixa16ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa16ProgHorTextBox.LostFocus
        If (faixa16ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa16ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa16ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 17 on LostFocus. Empty text is accepted without a lookup.
    ''' </summary>
    Private Sub faixa17ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa17ProgHorTextBox.LostFocus
        If (faixa17ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa17ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa17ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 18 the same way. An unknown code shows the message and focus returns
    ''' here.
    ''' </summary>
    Private Sub faixa18ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa18ProgHorTextBox.LostFocus
        If (faixa18ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa18ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa18ProgHorTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates band box 19 on LostFocus, the last box with this check, using the same skip-empty
    ''' and refocus-on-Nothing rules.
    ''' </summary>
    Private Sub faixa19ProgHorTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa19ProgHorTextBox.LostFocus
        If (faixa19ProgHorTextBox.Text <> "") Then
            ' Verifica se existe o código da progressão horizontal
            Dim progressaoHorizontalBusiness As New Business.ProgressaoHorizontalBusiness
            Dim descricao As String = progressaoHorizontalBusiness.VerificaProgressaoHorizontal(faixa19ProgHorTextBox.Text)
            If descricao Is Nothing Then
                MsgBox("Faixa de Progressão Horizontal não encontrada!", MsgBoxStyle.Information)
                faixa19ProgHorTextBox.Focus()
            End If
        End If
    End Sub

End Class

' Steers keyboard entry through the progression fields of this form: Enter moves focus along a
' fixed chain, ano boxes and the percentage box reject characters that Utils.SoNumeros turns to
' zero, and faixa boxes are filled or checked against stored salary ranges. The chain runs
' faixa30, ano31, faixa31, ano32 and so on up to faixa40, then porcentagemProgFaixaTextBox, and
' then jumps to the last tab page and ano1ProgHorTextBox. A faixa box in the chain that is still
' empty on Enter opens PesquisaFaixaSalarialForm modally and takes its codigo before focus moves
' on. Boxes faixa1 to faixa27 are checked when they lose focus; a non-empty code that
' FaixaSalarialBusiness cannot find shows a message and pulls focus back. No handler reads state
' from another, so each box behaves the same whatever order the user visits them in.
Imports System.Data.SqlClient
Imports Business
Imports Business.Data
Imports Business.Data.DAO
Imports System.Drawing.Imaging
Imports System.Drawing.Printing



Partial Public Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Enter, an empty box is filled from the search dialog before focus advances, and a box
    ''' that already holds text skips the search. Example: Enter in an empty faixa30ProgFaixaTextBox
    ''' opens the search, writes f.codigo into the box, then focuses ano31ProgFaixaTextBox; Enter
    ''' with "12" already typed goes straight to ano31ProgFaixaTextBox.
    ''' </summary>
    Private Sub faixa30ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa30ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The test is an exact match with the empty string, so a box holding only spaces
            ' counts as filled and the search is not offered.
            If Me.faixa30ProgFaixaTextBox.Text = "" Then
                ' A new search form instance is built for every lookup and released below, so no
                ' form object is reused between searches.
                Dim f As New PesquisaFaixaSalarialForm

                ' ShowDialog blocks until the search form closes, so codigo is read only after the
                ' user has finished there.
                Dim dr As DialogResult = f.ShowDialog

                ' Keep this read ahead of Dispose so the value is taken from the form before it is
                ' released.
                Me.faixa30ProgFaixaTextBox.Text = f.codigo
                ' A form shown with ShowDialog is not disposed when it closes, so this call is
                ' what frees it; dropping it would leave one undisposed form per search.
                f.Dispose()

            End If
        End If

        ' This second Enter test sits outside the emptiness check, so focus advances whether or
        ' not a search ran; because the dialog is modal, the move happens only after it has
        ' closed.
        If e.KeyCode = Keys.Enter Then
            Me.ano31ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in an ano box has no search step; it only hands focus to the faixa box with the same
    ''' number.
    ''' </summary>
    Private Sub ano31ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano31ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.faixa31ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character's code goes through Utils.SoNumeros, and a result of 0 marks the key as
    ''' handled so the TextBox never inserts it. Any non-zero result lets the original character
    ''' through, since the returned value is only compared with zero and never written back to
    ''' e.KeyChar.
    ''' </summary>
    Private Sub ano31ProgFaixaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano31ProgFaixaTextBox.KeyPress
        Dim tecla As Short

        ' Asc yields the character code of the typed key, held in a Short for the call below,
        ' whose second argument is always the empty string in these handlers.
        tecla = Asc(e.KeyChar)

        tecla = Utils.SoNumeros(tecla, "")

        ' KeyDown for the same key has already run before KeyPress, so whatever this filter does
        ' to Enter cannot stop the focus move made in the KeyDown handler.
        If tecla = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' faixa31 repeats the search-then-advance steps of faixa30 and hands focus to
    ''' ano32ProgFaixaTextBox.
    ''' </summary>
    Private Sub faixa31ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa31ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Once a search has filled the box, coming back and pressing Enter skips the dialog
            ' and just moves on; clearing the box first brings the search back.
            If Me.faixa31ProgFaixaTextBox.Text = "" Then
                Dim f As New PesquisaFaixaSalarialForm

                Dim dr As DialogResult = f.ShowDialog

                Me.faixa31ProgFaixaTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        ' Focus moves to ano32ProgFaixaTextBox even if the search was closed without a choice,
        ' leaving this box with whatever codigo held.
        If e.KeyCode = Keys.Enter Then
            Me.ano32ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter here continues the chain into faixa32ProgFaixaTextBox.
    ''' </summary>
    Private Sub ano32ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano32ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.faixa32ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only keystrokes pass through this filter; text put in with the context-menu Paste raises no
    ''' KeyPress and reaches the box unfiltered.
    ''' </summary>
    Private Sub ano32ProgFaixaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano32ProgFaixaTextBox.KeyPress
        Dim tecla As Short

        tecla = Asc(e.KeyChar)

        tecla = Utils.SoNumeros(tecla, "")

        If tecla = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' faixa32 follows the same pattern, with ano33ProgFaixaTextBox as the next stop.
    ''' </summary>
    Private Sub faixa32ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa32ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.faixa32ProgFaixaTextBox.Text = "" Then
                Dim f As New PesquisaFaixaSalarialForm

                Dim dr As DialogResult = f.ShowDialog

                ' The box text is replaced outright by codigo; nothing is appended or merged,
                ' which is harmless here because this branch runs only for an empty box.
                Me.faixa32ProgFaixaTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        If e.KeyCode = Keys.Enter Then
            Me.ano33ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in ano33 moves to faixa33, keeping the strict alternation of ano and faixa boxes.
    ''' </summary>
    Private Sub ano33ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano33ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.faixa33ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Backspace also reaches KeyPress, as character code 8, so it stays usable in ano33 only if
    ''' Utils.SoNumeros returns non-zero for that code.
    ''' </summary>
    Private Sub ano33ProgFaixaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano33ProgFaixaTextBox.KeyPress
        Dim tecla As Short

        tecla = Asc(e.KeyChar)

        tecla = Utils.SoNumeros(tecla, "")

        If tecla = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' faixa33 searches when empty, then passes focus to ano34ProgFaixaTextBox.
    ''' </summary>
    Private Sub faixa33ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa33ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.faixa33ProgFaixaTextBox.Text = "" Then
                Dim f As New PesquisaFaixaSalarialForm

                Dim dr As DialogResult = f.ShowDialog

                Me.faixa33ProgFaixaTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        If e.KeyCode = Keys.Enter Then
            Me.ano34ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano34 forwards Enter to faixa34ProgFaixaTextBox.
    ''' </summary>
    Private Sub ano34ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano34ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.faixa34ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter as the other ano boxes; whether a key survives depends entirely on what
    ''' Utils.SoNumeros returns for its code.
    ''' </summary>
    Private Sub ano34ProgFaixaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano34ProgFaixaTextBox.KeyPress
        Dim tecla As Short

        tecla = Asc(e.KeyChar)

        tecla = Utils.SoNumeros(tecla, "")

        If tecla = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' faixa34 searches when empty, then passes focus to ano35ProgFaixaTextBox.
    ''' </summary>
    Private Sub faixa34ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa34ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.faixa34ProgFaixaTextBox.Text = "" Then
                Dim f As New PesquisaFaixaSalarialForm

                Dim dr As DialogResult = f.ShowDialog

                Me.faixa34ProgFaixaTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        If e.KeyCode = Keys.Enter Then
            Me.ano35ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano35 forwards Enter to faixa35ProgFaixaTextBox.
    ''' </summary>
    Private Sub ano35ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano35ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.faixa35ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same filter; setting e.Handled only blocks this one character and leaves the existing text
    ''' untouched.
    ''' </summary>
    Private Sub ano35ProgFaixaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano35ProgFaixaTextBox.KeyPress
        Dim tecla As Short

        tecla = Asc(e.KeyChar)

        tecla = Utils.SoNumeros(tecla, "")

        If tecla = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' faixa35 searches when empty, then passes focus to ano36ProgFaixaTextBox.
    ''' </summary>
    Private Sub faixa35ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa35ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.faixa35ProgFaixaTextBox.Text = "" Then
                Dim f As New PesquisaFaixaSalarialForm

                Dim dr As DialogResult = f.ShowDialog

                Me.faixa35ProgFaixaTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        If e.KeyCode = Keys.Enter Then
            Me.ano36ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano36 forwards Enter to faixa36ProgFaixaTextBox.
    ''' </summary>
    Private Sub ano36ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano36ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.faixa36ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the other ano boxes.
    ''' </summary>
    Private Sub ano36ProgFaixaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano36ProgFaixaTextBox.KeyPress
        Dim tecla As Short

        tecla = Asc(e.KeyChar)

        tecla = Utils.SoNumeros(tecla, "")

        If tecla = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' faixa36 searches when empty, then passes focus to ano37ProgFaixaTextBox.
    ''' </summary>
    Private Sub faixa36ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa36ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.faixa36ProgFaixaTextBox.Text = "" Then
                Dim f As New PesquisaFaixaSalarialForm

                Dim dr As DialogResult = f.ShowDialog

                Me.faixa36ProgFaixaTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        If e.KeyCode = Keys.Enter Then
            Me.ano37ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano37 forwards Enter to faixa37ProgFaixaTextBox.
    ''' </summary>
    Private Sub ano37ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano37ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.faixa37ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the other ano boxes.
    ''' </summary>
    Private Sub ano37ProgFaixaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano37ProgFaixaTextBox.KeyPress
        Dim tecla As Short

        tecla = Asc(e.KeyChar)

        tecla = Utils.SoNumeros(tecla, "")

        If tecla = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' faixa37 searches when empty, then passes focus to ano38ProgFaixaTextBox.
    ''' </summary>
    Private Sub faixa37ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa37ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.faixa37ProgFaixaTextBox.Text = "" Then
                Dim f As New PesquisaFaixaSalarialForm

                Dim dr As DialogResult = f.ShowDialog

                Me.faixa37ProgFaixaTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        If e.KeyCode = Keys.Enter Then
            Me.ano38ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano38 forwards Enter to faixa38ProgFaixaTextBox.
    ''' </summary>
    Private Sub ano38ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano38ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.faixa38ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the other ano boxes.
    ''' </summary>
    Private Sub ano38ProgFaixaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano38ProgFaixaTextBox.KeyPress
        Dim tecla As Short

        tecla = Asc(e.KeyChar)

        tecla = Utils.SoNumeros(tecla, "")

        If tecla = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' faixa38 searches when empty, then passes focus to ano39ProgFaixaTextBox.
    ''' </summary>
    Private Sub faixa38ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa38ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.faixa38ProgFaixaTextBox.Text = "" Then
                Dim f As New PesquisaFaixaSalarialForm

                Dim dr As DialogResult = f.ShowDialog

                Me.faixa38ProgFaixaTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        If e.KeyCode = Keys.Enter Then
            Me.ano39ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano39 forwards Enter to faixa39ProgFaixaTextBox.
    ''' </summary>
    Private Sub ano39ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano39ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.faixa39ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the other ano boxes.
    ''' </summary>
    Private Sub ano39ProgFaixaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano39ProgFaixaTextBox.KeyPress
        Dim tecla As Short

        tecla = Asc(e.KeyChar)

        tecla = Utils.SoNumeros(tecla, "")

        If tecla = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' faixa39 searches when empty, then passes focus to ano40ProgFaixaTextBox, the last ano box in
    ''' the chain.
    ''' </summary>
    Private Sub faixa39ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa39ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.faixa39ProgFaixaTextBox.Text = "" Then
                Dim f As New PesquisaFaixaSalarialForm

                Dim dr As DialogResult = f.ShowDialog

                Me.faixa39ProgFaixaTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        If e.KeyCode = Keys.Enter Then
            Me.ano40ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ano40 forwards Enter to faixa40ProgFaixaTextBox, the final faixa box.
    ''' </summary>
    Private Sub ano40ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ano40ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.faixa40ProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the other ano boxes.
    ''' </summary>
    Private Sub ano40ProgFaixaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ano40ProgFaixaTextBox.KeyPress
        Dim tecla As Short

        tecla = Asc(e.KeyChar)

        tecla = Utils.SoNumeros(tecla, "")

        If tecla = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' faixa40 still offers the search when empty, but its Enter leaves the ano and faixa pairs and
    ''' lands on the percentage box.
    ''' </summary>
    Private Sub faixa40ProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles faixa40ProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.faixa40ProgFaixaTextBox.Text = "" Then
                Dim f As New PesquisaFaixaSalarialForm

                Dim dr As DialogResult = f.ShowDialog

                Me.faixa40ProgFaixaTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        ' Changing this target changes where the whole faixa chain exits, since every earlier box
        ' leads here in turn.
        If e.KeyCode = Keys.Enter Then
            Me.porcentagemProgFaixaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the percentage box leaves this tab: it selects the last tab page of TabProgressao
    ''' and puts the cursor in ano1ProgHorTextBox.
    ''' </summary>
    Private Sub porcentagemProgFaixaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles porcentagemProgFaixaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' TabCount - 1 is the index of the last page; with 4 pages it selects index 3.
            ' SelectTab throws ArgumentOutOfRangeException when the index is out of range, so
            ' TabProgressao must hold at least one page here.
            Me.TabProgressao.SelectTab((Me.TabProgressao.TabCount - 1))
            ' The tab is selected first because Focus only succeeds on a control that can take
            ' focus, and a control on a page that is not shown cannot; swapping these two lines
            ' would leave the cursor where it was.
            Me.ano1ProgHorTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The percentage box uses the same Utils.SoNumeros filter as the ano boxes, so it admits
    ''' exactly the characters that call does not turn into 0.
    ''' </summary>
    Private Sub porcentagemProgFaixaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles porcentagemProgFaixaTextBox.KeyPress
        Dim tecla As Short

        tecla = Asc(e.KeyChar)

        tecla = Utils.SoNumeros(tecla, "")

        ' Only a result of exactly 0 blocks the key; any other value lets the original character
        ' into the box.
        If tecla = 0 Then

            e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' When faixa1 loses focus with text in it, the code is looked up through
    ''' FaixaSalarialBusiness, and a failed lookup shows a message and sends focus back to the box.
    ''' </summary>
    Private Sub faixa1ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa1ProgFaixaTextBox.LostFocus
        ' An empty box is never looked up, so clearing the box is the way to leave it without a
        ' valid code.
        If Me.faixa1ProgFaixaTextBox.Text <> "" Then
            ' A new FaixaSalarialBusiness is created on each focus loss; only a Nothing result
            ' counts as not found, and any returned string, empty or not, is accepted.
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa1ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                ' The message box is modal, so the user must dismiss it before focus is set back
                ' below.
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                ' Returning focus here keeps the user on this box until the code is found or
                ' removed. Example: typing an unknown code and pressing Tab shows the message and
                ' the cursor comes back to faixa1ProgFaixaTextBox.
                Me.faixa1ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa2 runs the same lookup on focus loss as faixa1, refocusing itself when the code is not
    ''' found.
    ''' </summary>
    Private Sub faixa2ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa2ProgFaixaTextBox.LostFocus
        If Me.faixa2ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa2ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa2ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa3 follows the same check; each handler builds its own business object, so the check
    ''' hits the lookup once per focus loss.
    ''' </summary>
    Private Sub faixa3ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa3ProgFaixaTextBox.LostFocus
        If Me.faixa3ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa3ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa3ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa4 repeats the faixa1 check with its own box.
    ''' </summary>
    Private Sub faixa4ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa4ProgFaixaTextBox.LostFocus
        If Me.faixa4ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa4ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa4ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa5 repeats the check; the box text goes to VerificaFaixaSalarial as typed, with no
    ''' trimming.
    ''' </summary>
    Private Sub faixa5ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa5ProgFaixaTextBox.LostFocus
        If Me.faixa5ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa5ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa5ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa6 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa6ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa6ProgFaixaTextBox.LostFocus
        If Me.faixa6ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa6ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa6ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa7 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa7ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa7ProgFaixaTextBox.LostFocus
        If Me.faixa7ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa7ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa7ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa8 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa8ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa8ProgFaixaTextBox.LostFocus
        If Me.faixa8ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa8ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa8ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa9 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa9ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa9ProgFaixaTextBox.LostFocus
        If Me.faixa9ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa9ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa9ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa10 repeats the check; faixa1 to faixa27 share no helper, so a change to the rule must
    ''' be copied into each handler.
    ''' </summary>
    Private Sub faixa10ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa10ProgFaixaTextBox.LostFocus
        If Me.faixa10ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa10ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa10ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa11 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa11ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa11ProgFaixaTextBox.LostFocus
        If Me.faixa11ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa11ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa11ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa12 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa12ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa12ProgFaixaTextBox.LostFocus
        If Me.faixa12ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa12ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa12ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa13 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa13ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa13ProgFaixaTextBox.LostFocus
        If Me.faixa13ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa13ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa13ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa14 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa14ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa14ProgFaixaTextBox.LostFocus
        If Me.faixa14ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa14ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa14ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa15 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa15ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa15ProgFaixaTextBox.LostFocus
        If Me.faixa15ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa15ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa15ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa16 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa16ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa16ProgFaixaTextBox.LostFocus
        If Me.faixa16ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa16ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa16ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa17 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa17ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa17ProgFaixaTextBox.LostFocus
        If Me.faixa17ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa17ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa17ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa18 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa18ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa18ProgFaixaTextBox.LostFocus
        If Me.faixa18ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa18ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa18ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa19 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa19ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa19ProgFaixaTextBox.LostFocus
        If Me.faixa19ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa19ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa19ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa20 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa20ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa20ProgFaixaTextBox.LostFocus
        If Me.faixa20ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa20ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa20ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa21 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa21ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa21ProgFaixaTextBox.LostFocus
        If Me.faixa21ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa21ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa21ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa22 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa22ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa22ProgFaixaTextBox.LostFocus
        If Me.faixa22ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa22ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa22ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa23 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa23ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa23ProgFaixaTextBox.LostFocus
        If Me.faixa23ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa23ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa23ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa24 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa24ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa24ProgFaixaTextBox.LostFocus
        If Me.faixa24ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa24ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa24ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa25 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa25ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa25ProgFaixaTextBox.LostFocus
        If Me.faixa25ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa25ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa25ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa26 repeats the faixa1 check.
    ''' </summary>
    Private Sub faixa26ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa26ProgFaixaTextBox.LostFocus
        If Me.faixa26ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa26ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa26ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' faixa27 ends the run of focus-loss checks that starts at faixa1, with the same not-found
    ''' message and refocus.
    ''' </summary>
    Private Sub faixa27ProgFaixaTextBox_LostFocus(sender As Object, e As EventArgs) Handles faixa27ProgFaixaTextBox.LostFocus
        If Me.faixa27ProgFaixaTextBox.Text <> "" Then
            Dim umFaixa As String = New FaixaSalarialBusiness().VerificaFaixaSalarial(Me.faixa27ProgFaixaTextBox.Text)
            If umFaixa Is Nothing Then
                MsgBox("Faixa salarial não encontrada!", MsgBoxStyle.Information)
                Me.faixa27ProgFaixaTextBox.Focus()
            End If
        End If
    End Sub


End Class

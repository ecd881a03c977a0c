' Drives the range filters of LiquidosForm: start and end code boxes for employee, section and
' agency, each copying a looked-up name into a description box and accepting only the keystrokes
' SoNumeros lets through. Pressing Enter on an empty code box opens the matching search dialog and
' writes its chosen code back, which fires that box's TextChanged lookup. Enter then moves focus
' from each start box to its end box, and from each end box to the print button. Only the employee
' search is given the shared Ano and Mes. A separate selection dialog hands two lists back into
' form fields.
Imports Business
Partial Public Class LiquidosForm
    Inherits System.Windows.Forms.Form

    Private Sub funcionarioInicialTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioInicialTextBox.TextChanged
        ' Runs on every change, so each typed digit triggers a new FuncionarioBusiness lookup; an
        ' empty box is passed to GetNome as it is.
        descricaoInicialTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioInicialTextBox.Text)
    End Sub

    Private Sub funcionarioInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then

            ' The search opens only when the box is empty. When a code is already typed, Enter
            ' just moves focus in the block below.
            If funcionarioInicialTextBox.Text = vbNullString Then
                Dim f As New PesquisaFuncionarioForm
                f.Ano = [Shared].Ano
                f.Mes = [Shared].Mes
                Dim r As DialogResult = f.ShowDialog
                ' Assigning the chosen code raises TextChanged, which refreshes
                ' descricaoInicialTextBox. Whatever codigo holds once the dialog closes is copied.
                funcionarioInicialTextBox.Text = f.codigo
                ' ShowDialog does not dispose a modal form on close, so it is disposed here, after
                ' codigo has been read.
                f.Dispose()
            End If
        End If

        ' Runs in the same keystroke after the search block, so focus reaches
        ' funcionarioFinalTextBox whether or not the dialog was shown.
        If e.KeyCode = Keys.Enter Then

            funcionarioFinalTextBox.Focus()

        End If

    End Sub

    Private Sub funcionarioInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        ' The typed character becomes its character code. A zero result from SoNumeros rejects it,
        ' and Handled = True keeps it out of the box. All six code boxes use the same filter.
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub funcionarioFinalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioFinalTextBox.TextChanged
        descricaoFinalTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioFinalTextBox.Text)
    End Sub

    Private Sub funcionarioFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' Enter on an empty end box opens the same employee search, again seeded with the
            ' shared year and month.
            If funcionarioFinalTextBox.Text = vbNullString Then
                Dim f As New PesquisaFuncionarioForm
                f.Ano = [Shared].Ano
                f.Mes = [Shared].Mes
                Dim r As DialogResult = f.ShowDialog
                funcionarioFinalTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then

            ' Last step of the Enter chain: the toolstrip takes focus and imprimirButton is
            ' selected, so Enter on the final code leaves the user on print.
            botoesToolStrip.Focus()
            imprimirButton.Select()

        End If

    End Sub

    Private Sub funcionarioFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles funcionarioFinalTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub secaoInicialTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles secaoInicialTextBox.TextChanged
        descricaoSecaoInicialTextBox.Text = New SecaoBusiness().GetSingle(secaoInicialTextBox.Text)
    End Sub

    Private Sub secaoInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles secaoInicialTextBox.KeyDown

        ' The tests run in the opposite order to the employee boxes, with the same result: the
        ' dialog opens only for Enter on an empty box. PesquisaSecaoForm gets no year or month.
        If secaoInicialTextBox.Text = vbNullString Then

            If e.KeyCode = Keys.Enter Then

                Dim f As New PesquisaSecaoForm
                Dim r As DialogResult = f.ShowDialog
                secaoInicialTextBox.Text = f.codigo
                f.Dispose()

            End If

        End If

        If e.KeyCode = Keys.Enter Then

            secaoFinalTextBox.Focus()

        End If

    End Sub

    Private Sub secaoInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles secaoInicialTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub secaoFinalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles secaoFinalTextBox.TextChanged
        ' Like the section start box, this looks up on every change, including when the text
        ' becomes empty.
        descricaoSecaoFinalTextBox.Text = New SecaoBusiness().GetSingle(secaoFinalTextBox.Text)

    End Sub

    Private Sub secaoFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles secaoFinalTextBox.KeyDown
        If secaoFinalTextBox.Text = vbNullString Then

            If e.KeyCode = Keys.Enter Then

                Dim f As New PesquisaSecaoForm
                Dim r As DialogResult = f.ShowDialog
                secaoFinalTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        If e.KeyCode = Keys.Enter Then

            botoesToolStrip.Focus()
            imprimirButton.Select()

        End If
    End Sub

    Private Sub secaoFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles secaoFinalTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")

        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub agenciaInicialTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles agenciaInicialTextBox.TextChanged
        ' Unlike the employee and section boxes, the agency boxes skip the lookup when empty and
        ' clear the description. Deleting the code therefore blanks the name without calling
        ' AgenciaBusiness.
        If agenciaInicialTextBox.Text <> vbNullString Then
            descricaoAgenciaInicialTextBox.Text = New AgenciaBusiness().GetNome(agenciaInicialTextBox.Text)
        Else
            descricaoAgenciaInicialTextBox.Clear()
        End If

    End Sub

    Private Sub agenciaInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles agenciaInicialTextBox.KeyDown
        If agenciaInicialTextBox.Text = vbNullString Then
            If e.KeyCode = Keys.Enter Then

                ' Enter on an empty agency box opens the agency search. Its code flows back
                ' through the TextChanged handler above.
                Dim f As New PesquisaAgenciaForm
                Dim r As DialogResult = f.ShowDialog
                agenciaInicialTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        If e.KeyCode = Keys.Enter Then

            agenciaFinalTextBox.Focus()

        End If
    End Sub

    Private Sub agenciaInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles agenciaInicialTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub agenciaFinalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles agenciaFinalTextBox.TextChanged
        If agenciaFinalTextBox.Text <> vbNullString Then
            ' Same empty-text guard as the start agency box.
            descricaoAgenciaFinalTextBox.Text = New AgenciaBusiness().GetNome(agenciaFinalTextBox.Text)
        Else
            descricaoAgenciaFinalTextBox.Clear()
        End If
    End Sub

    Private Sub agenciaFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles agenciaFinalTextBox.KeyDown

        If agenciaFinalTextBox.Text = vbNullString Then
            If e.KeyCode = Keys.Enter Then

                Dim f As New PesquisaAgenciaForm
                Dim r As DialogResult = f.ShowDialog
                agenciaFinalTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        If e.KeyCode = Keys.Enter Then

            ' Enter on the last agency box ends the chain on the print button, as for the other
            ' end boxes.
            botoesToolStrip.Focus()
            imprimirButton.Select()


        End If

    End Sub

    Private Sub agenciaFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles agenciaFinalTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub selecaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selecaoButton.Click
        Dim fr As New SelecaoForm
        ' SelecaoForm receives this form's Name through gbtela before it is shown modally.
        fr.gbtela = Me.Name
        fr.ShowDialog()
        ' Both lists are read after ShowDialog returns and before Dispose, whichever way the
        ' dialog was closed.
        funcionariosSelecionadosList = fr.funcionariosNaoSelecionadosList
        secoesNaoSelecionadosList = fr.secoesNaoSelecionadosList
        fr.Dispose()

    End Sub
End Class

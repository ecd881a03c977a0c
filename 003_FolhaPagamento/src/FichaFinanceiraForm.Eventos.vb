''' <summary>
''' The financial record report's options: who is listed (employees or self-employed), the leave
''' filter and the layout choices, plus the digit-only boxes of the filters.
''' </summary>
Partial Public Class FichaFinanceiraForm

    Private Sub afastadosCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles afastadosCheckBox.CheckedChanged
        ' The leave reason only filters when the absent are listed.
        motivoAfastGroupBox.Enabled = afastadosCheckBox.Checked
        If Not afastadosCheckBox.Checked Then motivoAfastamentoTextBox.Text = ""
    End Sub

    Private Sub Tipo_CheckedChanged(sender As Object, e As EventArgs) Handles funcionarioRadioButton.CheckedChanged, autonomoRadioButton.CheckedChanged
        ' Self-employed workers have neither leaves nor zero-value sheets, as modelo2Button leaves it.
        Dim permite As Boolean = funcionarioRadioButton.Checked And Modelo = 2
        afastadosCheckBox.Enabled = permite
        geraZeradoCheckBox.Enabled = permite
        If autonomoRadioButton.Checked Then
            afastadosCheckBox.Checked = False
            geraZeradoCheckBox.Checked = False
        End If
    End Sub

    Private Sub Layout_CheckedChanged(sender As Object, e As EventArgs) Handles basesCheckBox.CheckedChanged, detalharHoraCheckBox.CheckedChanged, funcionarioExercicioCheckBox.CheckedChanged, naoSaltarPaginaFuncionarioCheckBox.CheckedChanged, separarPorCodigoCheckBox.CheckedChanged, geraZeradoCheckBox.CheckedChanged, pagamentosRetroativoCheckBox.CheckedChanged
        If Not CType(sender, CheckBox).Checked Then Exit Sub
        ' Bases, hour detail and the employee/year grouping each print a layout of their own, and
        ' the grouping has no page-break variant: checking one clears the ones it excludes.
        Dim exclusivos As CheckBox() = {basesCheckBox, detalharHoraCheckBox, funcionarioExercicioCheckBox}
        If exclusivos.Contains(sender) Then
            For Each c In exclusivos
                If c IsNot sender Then c.Checked = False
            Next
        End If
        If sender Is funcionarioExercicioCheckBox Then naoSaltarPaginaFuncionarioCheckBox.Checked = False
        If sender Is naoSaltarPaginaFuncionarioCheckBox Then funcionarioExercicioCheckBox.Checked = False
    End Sub

    Private Sub motivoAfastamentoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles motivoAfastamentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub Digitos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles motivoAfastamentoTextBox.KeyPress, vinculo1TextBox.KeyPress, vinculo2TextBox.KeyPress, vinculo3TextBox.KeyPress, vinculo4TextBox.KeyPress, vinculo5TextBox.KeyPress
        If SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

End Class

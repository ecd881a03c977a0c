''' <summary>
''' The MANAD export's entry chain (period, company contact, destination folder) and its selection
''' of workers.
''' </summary>
Partial Class ManadForm

    ''' <summary>
    ''' Enter moves focus to the next control in the fixed order array. DataServicoTextBox is the
    ''' last box this handler covers, and it moves to TelEmpresaTextBox, which has its own handler,
    ''' so the index never runs past the end.
    ''' </summary>
    Private Sub Campos_KeyDown(sender As Object, e As KeyEventArgs) Handles MesIniTextBox.KeyDown, AnoIniTextBox.KeyDown, MesFimTextBox.KeyDown, AnoFimTextBox.KeyDown, NomeEmpresaTextBox.KeyDown, DataServicoTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim ordem As Control() = {MesIniTextBox, AnoIniTextBox, MesFimTextBox, AnoFimTextBox, NomeEmpresaTextBox, DataServicoTextBox, TelEmpresaTextBox}
        ordem(Array.IndexOf(ordem, sender) + 1).Focus()
    End Sub

    Private Sub TelEmpresaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles TelEmpresaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            GerarButton.Select()
        End If
    End Sub

    Private Sub Numeros_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MesIniTextBox.KeyPress, AnoIniTextBox.KeyPress, MesFimTextBox.KeyPress, AnoFimTextBox.KeyPress, TelEmpresaTextBox.KeyPress
        ' Keys for which SoNumeros returns 0 are discarded, including in the phone box.
        If SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub DataServicoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataServicoTextBox.KeyPress
        If SoData(sender, Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub DataServicoTextBox_TextChanged(sender As Object, e As EventArgs) Handles DataServicoTextBox.TextChanged
        TextBoxData(DataServicoTextBox)
    End Sub

    Private Sub BuscarDestinoButton_Click(sender As Object, e As EventArgs) Handles BuscarDestinoButton.Click
        ' The folder dialog opens at the current destination, and Cancel leaves the text
        ' unchanged.
        FolderBrowserDialog1.SelectedPath = DestinoTextBox.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then DestinoTextBox.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub selecaoButton_Click(sender As Object, e As EventArgs) Handles selecaoButton.Click
        Dim fr As New SelecaoForm
        ' SelecaoForm receives this form's Name in gbtela, runs modally and is disposed after it
        ' closes.
        fr.gbtela = Me.Name
        fr.ShowDialog()
        fr.Dispose()
    End Sub

End Class

' Opens an INSSForm for the record whose code is typed, passing it this form's name and that code;
' with no code it warns and moves focus to the New button.
Partial Public Class CadastroAutonomoForm
    Inherits System.Windows.Forms.Form

    Private Sub INSSOutrasButton_Click(sender As System.Object, e As System.EventArgs) Handles INSSOutrasButton.Click
        Dim frm_inssOutras As New INSSForm
        If codigoTextBox.Text <> "" Then
            frm_inssOutras.gbtela = Me.Name
            ' Non-numeric text in the code box makes CInt throw before the form is shown.
            frm_inssOutras.chapaAtual = CInt(codigoTextBox.Text)
            Call frm_inssOutras.Show()
        Else
            MsgBox("Favor Cadastrar um Autônomo!", vbInformation)
            Call botoesToolStrip.Focus()
            Call novoButton.Select()
        End If
    End Sub

End Class

''' <summary>
''' Support window whose link labels each pass an external address to Process.Start, plus
''' VerificaAbertura, which reports whether any instance of this form is open.
''' </summary>
Public Class SuporteForm

    Public Function VerificaAbertura()
        ' Searches every open form in the application, so the result is True whenever any
        ' SuporteForm is shown, including the instance it is called on.
        Return Application.OpenForms().OfType(Of SuporteForm).Any
    End Function

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://wa.me/5511955550100")
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("https://suporte.example/")
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Process.Start("https://anydesk.com/pt/downloads/windows")
    End Sub
End Class

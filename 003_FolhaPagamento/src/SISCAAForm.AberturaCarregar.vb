' Fills the SISCAA settings form with the most recent saved record and lets the user change its
' output folder. On load, the form is centred, the date picker is set to today's day and month in
' year Ano, and then the last record is passed to Carregar. Carregar overwrites the date and the
' text fields only when a record exists.
Imports Business

Partial Public Class SISCAAForm
    Inherits System.Windows.Forms.Form

    Private WithEvents principalPanel As Panel

    Function VerificaAbertura()
        ' The check is true when any open SISCAAForm exists, including this instance once it is
        ' shown.
        If (From f As SISCAAForm In Application.OpenForms.OfType(Of SISCAAForm)).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub SISCAAForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        WindowState = FormWindowState.Normal

        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2,
                                (Screen.PrimaryScreen.WorkingArea.Height - Height) / 2)

        Activate()

        ' The day is capped to the month's length in Ano, so 29 February with a non-leap Ano
        ' becomes 28. CType parses the built text using the current culture.
        anoTextBox.Value = (CType(Math.Min(Now.Day, Date.DaysInMonth(Ano, Now.Month)) & "/" & Now.Month & "/" & Ano, Date))

        SisCAA = New SISCAABusiness().GetLast()

        Carregar(SisCAA)
    End Sub

    Private Sub Carregar(ByVal registro As Business.SISCAA)

        ' When GetLast returns Nothing, Id and the fields keep their load-time values.
        If (registro Is Nothing) Then

        Else
            Id = registro.ID
            ' Only the year comes from the saved record; day and month are today's (the day capped at
            ' that month's length in the saved year), e.g. today 5/3 with Exercicio 2023 gives 5/3/2023.
            Dim dataSecundaria As String = Math.Min(DateTime.Now.Day, DateTime.DaysInMonth(CInt(registro.Exercicio), DateTime.Now.Month)) & "/" & DateTime.Now.Month & "/" & registro.Exercicio
            anoTextBox.Value = CType(dataSecundaria, Date)
            codigoResponsavelTextBox.Text = registro.IDResponsavelInformacoesEletronicaResponsavel
            codigoElaboradorTextBox.Text = registro.IDResponsavelInformacoesEletronicaElaborador
            caminhoTextBox.Text = registro.Caminho
        End If
    End Sub

    Private Sub ajudaLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ajudaLinkLabel.LinkClicked
        ajudaLinkLabel.LinkVisited = True
        System.Diagnostics.Process.Start("https://www4.tce.sp.gov.br/siscaaweb")
    End Sub

    Private Sub xmlEnvioButton_Click(sender As Object, e As EventArgs) Handles xmlEnvioButton.Click
        If (FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
            ' Cancelling the dialog keeps the previous path.
            caminhoTextBox.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
End Class

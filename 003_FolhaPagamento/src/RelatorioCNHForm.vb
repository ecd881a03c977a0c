' Form that, when the print button is pressed, builds an optional validity-date filter, loads a
' list of CNH records through FuncionarioBusiness, sorts it by name or code, and passes it to a
' Stimulsoft report along with the Firma record and the current user. The report is then compiled
' and shown. The date box is restricted while typing by SoData and TextBoxData, and it is checked
' when it loses focus. A wait splash covers the data load.
Imports Business
Imports System.Runtime.InteropServices
Imports EO.WebBrowser.DOM

Public Class RelatorioCNHForm

    Dim funcionarioList As New List(Of CNH)

    Function VerificaAbertura()
        ' This is True whenever any RelatorioCNHForm is in OpenForms, including this instance once
        ' it is shown.
        If (From x In Windows.Forms.Application.OpenForms.OfType(Of RelatorioCNHForm)()).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub FrmRelCNH_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area.
        Me.Location = New Point(((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), ((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Me.Activate()
    End Sub

    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click

        funcionarioList.Clear()
        Dim filtro As String = ""
        Dim IMP_RELCNH As New Stimulsoft.Report.StiReport
        Dim FirmaBusiness As New FirmaBusiness
        Dim Firma As Firma = FirmaBusiness.GetFirma()

        Try
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            wkLabel1 = "Gerando Relatório..."
            wkLabel2 = "Por favor, aguarde."
            Me.Enabled = False
            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
            Windows.Forms.Application.DoEvents()
        Catch
        End Try

        Try
            If dataTextBox.Text <> "" Then
                ' The text is converted with the current culture, then rewritten as dd/MM/yyyy so
                ' that SQL Server style 103 reads it as day/month/year.
                Dim dtCNH As DateTime = (dataTextBox.Text)
                filtro &= " AND A9.CNHValidade <= CONVERT(datetime, '" & dtCNH.ToString("dd/MM/yyyy") & "', 103)"
            End If

            funcionarioList = New FuncionarioBusiness().ListFuncionarioCNH(filtro)

            IMP_RELCNH.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_CNH.mrt")
            If nomeRadioButton.Checked Then
                IMP_RELCNH.RegData("Funcionario", funcionarioList.OrderBy(Function(x) x.Nome).ToList)
            Else
                IMP_RELCNH.RegData("Funcionario", funcionarioList.OrderBy(Function(x) x.Codigo).ToList)
            End If

            With IMP_RELCNH
                .Dictionary.Databases.Clear()
                .Dictionary.Variables("usuario").Value = [Shared].Usuario
                .RegData("Firma", Firma)
            End With

        Finally
            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            Application.DoEvents()
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
            Me.Enabled = True
        End Try

        IMP_RELCNH.Compile()
        IMP_RELCNH.Show()

    End Sub

    Private Sub dataTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataTextBox.KeyPress
        ' A zero from SoData rejects the key, and setting Handled drops the character.
        If SoData(sender, Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub dataTextBox_TextChanged(sender As Object, e As EventArgs) Handles dataTextBox.TextChanged
        TextBoxData(sender)
    End Sub

    Private Sub dataTextBox_LostFocus(sender As Object, e As EventArgs) Handles dataTextBox.LostFocus
        ' An empty box is accepted. Otherwise the text must parse as a date and be exactly 10
        ' characters, as in dd/MM/yyyy, or focus is sent back to the box.
        If (dataTextBox.Text <> "") And (Not IsDate(dataTextBox.Text) Or dataTextBox.TextLength <> 10) Then
            MsgBox("Data Inválida!", MsgBoxStyle.Critical)
            dataTextBox.Focus()
        Else
        End If
    End Sub

End Class

''' <summary>
''' Shows the Cronograma RAT/FAP chart (a picture of the program's resources); Esc closes it.
''' </summary>
Public Class CronogramaRatFapForm

    ''' <summary>
    ''' Centres the form on the primary screen's working area. For example, a width of 1366 and a
    ''' form 800 wide give X 283. KeyPreview lets the form's KeyDown see Esc before the focused
    ''' control does.
    ''' </summary>
    Private Sub CronogramaRatFapForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        KeyPreview = True
        Activate()
    End Sub

    Private Sub CronogramaRatFapForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    ''' <summary>
    ''' Returns True when at least one CronogramaRatFapForm is in Application.OpenForms, this
    ''' instance included once it is shown.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of CronogramaRatFapForm).Any Then
            Return True
        End If
        Return False
    End Function
End Class

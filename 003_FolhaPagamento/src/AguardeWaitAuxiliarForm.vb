''' <summary>
''' The wait form that the screens show with SplashScreenManager.ShowForm while a long job runs.
''' It shows the caption and description the screen left in Shared.wkLabel1/wkLabel2 just before
''' (or "Aguarde"); SplashScreenManager.SetWaitFormDescription replaces the description through
''' the WaitForm base, which finds progressPanel1.
''' </summary>
Public Class AguardeWaitAuxiliarForm

    Public Sub New()
        InitializeComponent()
        Me.progressPanel1.AutoHeight = True
        If Not String.IsNullOrEmpty(Business.Shared.wkLabel1) Then Me.progressPanel1.Caption = Business.Shared.wkLabel1
        If Not String.IsNullOrEmpty(Business.Shared.wkLabel2) Then Me.progressPanel1.Description = Business.Shared.wkLabel2
    End Sub

End Class

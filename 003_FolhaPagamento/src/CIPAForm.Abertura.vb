' Sets up the CIPA form when it opens and keeps the date text boxes in step with their pickers. On
' load the form is centred on the primary screen and the latest CIPA record is fetched and shown.
' When such a record exists, its latest member and action are loaded as well, and their grids are
' filled. The form then moves into its starting button state. Each date picker's ValueChanged
' handler writes the chosen date into its matching text box.
Option Explicit On

Imports Business

Partial Public Class CIPAForm
    Inherits System.Windows.Forms.Form

    Private WithEvents acaoObservacoesTextBox As System.Windows.Forms.TextBox
    Private WithEvents dataPrevistaTextBox As System.Windows.Forms.TextBox
    Private WithEvents conclusaoResumidaTextBox As System.Windows.Forms.TextBox
    Private WithEvents dataRealizacaoTextBox As System.Windows.Forms.TextBox
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents Label25 As System.Windows.Forms.Label

    ''' <summary>
    ''' Checks every open form of the application, including this one once shown. Having no As
    ''' clause, the function returns its Boolean result typed as Object.
    ''' </summary>
    Public Function VerificaAbertura()
        If (From form In Application.OpenForms.OfType(Of CIPAForm)()).Any Then
            Return True
        Else
            Return False
            'Si no, la forma no está abierta.
        End If
    End Function

    Private Sub CIPAForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        WindowState = FormWindowState.Normal
        ' Example: a working area 1920 wide and a form 800 wide give x = 560. The "/" operator
        ' yields a Double, which is converted implicitly when the Point is built.
        Dim x = (Screen.PrimaryScreen.WorkingArea.Width - Width) / 2
        Dim y = (Screen.PrimaryScreen.WorkingArea.Height - Height) / 2
        Location = New Point(x, y)
        Activate()

        cipa = New CIPABusiness().GetLast()

        ' CarregarCipa is called even when GetLast returns Nothing. The member and action loads
        ' need cipa.Codigo, so they sit inside the guard.
        CarregarCipa(cipa)

        If Not IsNothing(cipa) Then

            cipaIntegrante = New CIPAIntegranteBusiness().GetLast(cipa.Codigo)

            CarregarCipaIntegrante(cipaIntegrante)

            AlimentaGridCipaIntegrante()

            cipaAcao = New CIPAAcaoBusiness().GetLast(cipa.Codigo)

            CarregarCipaAcao(cipaAcao)

            AlimentaGridCipaAcao()

        End If

        Trava(EnumHelper.Botoes.Inicio)

        botoesToolStrip.Focus()

        novoButton.Select()

    End Sub

    Private Sub acoesTabPage_Click(sender As System.Object, e As System.EventArgs) Handles acoesTabPage.Click

    End Sub

    Private Sub dataEleicaoDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles dataEleicaoDateTimePicker.ValueChanged
        Dim dat As Date
        dat = dataEleicaoDateTimePicker.Value
        ' In a custom format string "/" is replaced by the current culture's date separator, so
        ' the text may not always contain slashes.
        dataEleicaoTextBox.Text = dat.ToString("dd/MM/yyyy")
    End Sub

    Private Sub dataInicialMandatoDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles dataInicialMandatoDateTimePicker.ValueChanged
        Dim dat As Date
        dat = dataInicialMandatoDateTimePicker.Value
        dataInicialMandatoTextBox.Text = dat.ToString("dd/MM/yyyy")
    End Sub

    Private Sub dataFinalMandatoDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles dataFinalMandatoDateTimePicker.ValueChanged
        Dim dat As Date
        dat = dataFinalMandatoDateTimePicker.Value
        dataFinalMandatoTextBox.Text = dat.ToString("dd/MM/yyyy")
    End Sub

    Private Sub dataInicialTreinamentoDateTimePicker_ValueChanged(sender As Object, e As EventArgs) Handles dataInicialTreinamentoDateTimePicker.ValueChanged
        Dim dat As Date
        dat = dataInicialTreinamentoDateTimePicker.Value
        dataInicialTreinamentoTextBox.Text = dat.ToString("dd/MM/yyyy")
    End Sub

End Class

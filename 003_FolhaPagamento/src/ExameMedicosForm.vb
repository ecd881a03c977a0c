Imports Business
Imports Stimulsoft.Report

Public Class ExameMedicosForm

#Region "Atributos"
    ''' <summary>
    ''' Filled by Carregar and read again by imprimirButton_Click, so the report prints the same
    ''' rows the grid shows, with the due dates already worked out.
    ''' </summary>
    Dim exameList As List(Of ExameMedicos)

#End Region

#Region "Métodos"

    Private Sub ExameMedicosForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' The "/" gives a Double that is rounded to the nearest even Integer for the Point, e.g.
        ' (1366 - 801) / 2 = 282.5 becomes 282.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Format pads the month to two digits, so month 3 shows as "03" before the slash and the
        ' year.
        competenciaTextBox.Text = Format([Shared].Mes, "00") & "/" & [Shared].Ano
        Carregar()
        ' Só consulta: o quadro fica sobre os campos.
        Utils.Trava(botoesToolStrip, EnumHelper.Botoes.Inicio, principalFrame, Nothing)
    End Sub

    Private Sub Carregar()
        exameList = (New ExameMedicosBusiness).List
        ' An empty list stands in for Nothing, so the loop, the grid binding and the report all
        ' get a list to work on.
        If exameList Is Nothing Then exameList = New List(Of ExameMedicos)
        ' A consulta traz a data do exame também como vencimento: o vencimento é a data do exame
        ' mais a validade em meses (exame em 10/01/2021 com validade 12 vence em 10/01/2022).
        For Each exame In exameList
            ' Rows that lack either value keep the vencimento exactly as the query returned it.
            If exame.DataExame.HasValue And exame.ValidadeMeses.HasValue Then
                exame.DataVencimento = exame.DataExame.Value.AddMonths(exame.ValidadeMeses.Value)
            End If
        Next
        exameGridControl.DataSource = exameList
        exameGridView.RefreshData()
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ExameMedicos.mrt")
        ' Clearing the template's own connections makes the report use only the data registered
        ' below.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        report.RegData("ExameMedicos", exameList)
        report.Compile()
        report.Show()
    End Sub

    Private Sub sairButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sairButton.Click
        Close()
    End Sub

    ''' <summary>
    ''' True when any ExameMedicosForm is in Application.OpenForms, which includes this one once it
    ''' is shown.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of ExameMedicosForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

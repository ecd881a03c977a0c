' Sets up the company form on load: it centers the window, reads the most recent Firma from the
' business layer, shows it through Carregar, and fills the closing-month combo so the stored
' thirteenth-salary closing month can be preselected. The buttons then start in the Inicio state,
' and focus goes to the edit button.
Partial Public Class FirmaForm
    Inherits System.Windows.Forms.Form

    Private WithEvents Label62 As System.Windows.Forms.Label

    Private firma As Business.Firma

    ''' <summary>
    ''' True when any FirmaForm, this instance included, is among the application's open forms.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of FirmaForm).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub FirmaForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        ' Centers the form in the primary screen's working area; for example, a width of 1280 with
        ' an 800-wide form gives x = 240.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        firma = New Business.FirmaBusiness().GetLast()

        Carregar(firma)
        AlimentaMes()

        ' Runs after AlimentaMes so the combo already has its data source; Format turns month 3
        ' into "03", which matches the id column.
        If Not firma Is Nothing AndAlso firma.MesFechamento13.HasValue Then
            Me.mesFechamentoComboBox.SelectedValue = Format(firma.MesFechamento13, "00")
        End If

        Trava(EnumHelper.Botoes.Inicio)

        botoesToolStrip.Focus()
        alterarButton.Select()
    End Sub

    Private Sub AlimentaMes()
        Try

            Dim mes As New List(Of String)
            mes.Clear()

            For i = 1 To 12
                If i < 10 Then
                    mes.Add("0" & Convert.ToString(i) & " - " & StrConv(MonthName((i), False), VbStrConv.ProperCase))
                Else
                    mes.Add(Convert.ToString(i) & " - " & StrConv(MonthName((i), False), VbStrConv.ProperCase))
                End If
            Next

            '<Gambiarra>
            Dim dtMeses As New DataTable
            dtMeses.Columns.Add("id", Type.GetType("System.String"))
            dtMeses.Columns.Add("descricao", Type.GetType("System.String"))
            For Each l In mes
                ' Mid takes the two-digit prefix, so an entry beginning "03 - " gets the id "03".
                dtMeses.Rows.Add(Mid(l, 1, 2), l)
            Next

            Dim dsMeses As New DataSet
            dsMeses.Tables.Add(dtMeses)
            '</Gambiarra>

            If Not mes Is Nothing Then
                mesFechamentoComboBox.DataSource = dsMeses.Tables(0).DefaultView
                mesFechamentoComboBox.DisplayMember = "descricao"
                mesFechamentoComboBox.ValueMember = "id"
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub CarregarBrasao(ByVal firma As Business.Firma)

    End Sub

End Class

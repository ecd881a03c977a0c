' Loads employee rows from the business layer into a grid, then writes them as a
' semicolon-separated file into a folder the user picks. The query handler fills funcionarioList
' and enables export only when rows came back, so the query must run before the export handler
' reads that list. The same progress bar is handed to the business layer during the query and
' advanced once per row during export.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Helpers
Imports Business
Imports System
Imports System.Windows.Forms
Imports DevExpress.XtraGrid
Imports System.Text
Imports System.IO


Public Class CSVForm
#Region "Declarações"
    ''' <summary>
    ''' Reused as the loop variable of the export loop, so after an export it holds the last
    ''' exported row.
    ''' </summary>
    Dim funcionario As New CSV
    Dim funcionarioList As New List(Of CSV)
#End Region

    ''' <summary>
    ''' True whenever any CSVForm instance is open, this one included.
    ''' </summary>
    Public Function VerificaAbertura()

        If (Application.OpenForms.OfType(Of CSVForm).Any) Then
            Return True
        Else
            Return False
        End If

    End Function

#Region "Eventos"

    Private Sub CSVForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centers the form in the primary working area, e.g. a 1920-wide area and an 800-wide form
        ' give a left edge of 560.
        Me.Location = New System.Drawing.Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
    End Sub

    Private Sub consultarButton_Click(sender As Object, e As EventArgs) Handles consultarButton.Click

        ''Monta mensagem de Carregando... no formulário
        progressPanel1.Visible = True

        informacaoLabel.Text = "Consultando informações dos Funcionário para exportação..."

        ' The progress bar is passed in so the business layer can report its own progress while it
        ' runs.
        funcionarioList = New CSVBusiness().GeraCSVFuncionario(atuarialProgressBar)

        ' An empty or null result clears the grid and disables the export button.
        If (funcionarioList IsNot Nothing) AndAlso (funcionarioList.Count > 0) Then
            funcionarioGridControl.DataSource = funcionarioList
        Else
            funcionarioGridControl.DataSource = Nothing
        End If

        If (funcionarioList IsNot Nothing) AndAlso (funcionarioList.Count > 0) Then
            informacaoLabel.Text = "Informações prontas para serem exportadas"
            gerarButton.Enabled = True
        Else
            ' On an empty result the label keeps the "consulting" text set above.
            gerarButton.Enabled = False
        End If

    End Sub

    Private Sub gerarButton_Click(sender As Object, e As EventArgs) Handles gerarButton.Click

        Try

            Dim gPath As String = ""
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                gPath = FolderBrowserDialog1.SelectedPath
            Else
                Return
            End If

            Application.DoEvents()
            atuarialProgressBar.EditValue = 0
            ' Maximum equals the row count, so the one-per-row increments below end exactly at
            ' full.
            atuarialProgressBar.Properties.Maximum = funcionarioList.Count

            informacaoLabel.Text = "Exportando dados dos Funcionários para planilha do excel..."
            Application.DoEvents()

            Try

                ' Tratamento para o CSV em StringBuilder
                Dim sb As New StringBuilder

                ' Header row with seven columns, matching the seven fields appended for each row.
                sb.AppendLine("Coluna 1;Coluna 2;Coluna 3;Coluna 4;Coluna 5;Coluna 6;Coluna 7")

                For Each funcionario In funcionarioList

                    Dim Sexo As String
                    Dim SecaoDescricao As String
                    Dim Dependente As String

                    If (Not funcionario.DataNascimento Is Nothing) Then
                        ' Rewrites the birth date in the list item itself, so the objects bound to
                        ' the grid change too.
                        funcionario.DataNascimento = Convert.ToDateTime(funcionario.DataNascimento).ToShortDateString
                    End If

                    ' The variable named Sexo receives the accent-stripped Nome and fills the
                    ' second column; the third column is the item's own Sexo.
                    Sexo = Utils.RemoveAcent(funcionario.Nome)
                    SecaoDescricao = Utils.RemoveAcent(funcionario.SecaoDescricao)
                    Dependente = Utils.RemoveAcent(funcionario.Dependente)

                    ' Tratamento para o CSV em StringBuilder
                    sb.AppendLine(funcionario.Numero & ";" & Sexo & ";" & funcionario.Sexo & ";" & funcionario.DataNascimento & ";" & funcionario.Celular & ";" & SecaoDescricao & ";" & Dependente)

                    atuarialProgressBar.EditValue += 1
                    ' Lets the form repaint the bar during the loop.
                    Application.DoEvents()

                Next

                Dim NomeCsv = New CSVBusiness().BuscaCidade()

                Dim gHorario = Now.ToString("ddMMyyyy")
                ' The name is the folder, then the BuscaCidade result, then the day-month-year
                ' digits, then a space before ".csv".
                Dim gFileName As String = gPath + "\" & NomeCsv & "" + "" & gHorario & " .csv"

                ' Tratamento para o CSV em StringBuilder
                If (File.Exists(gFileName)) Then
                    ' An earlier export from the same day in the same folder is removed first.
                    File.Delete(gFileName)
                End If

                Using sw As New StreamWriter(gFileName)
                    sw.Write(sb)
                End Using

            Catch ex As Exception
                ' Returning here skips the success message; the outer handler catches failures
                ' from the dialog and progress setup.
                MsgBox(ex.ToString(), MsgBoxStyle.Critical)
                Return
            End Try

            informacaoLabel.Text = "Dados exportados com sucesso!"
            MsgBox("Dados exportados com sucesso!", MsgBoxStyle.Information)

        Catch ex As Exception
            MsgBox(ex.ToString(), MsgBoxStyle.Critical)
        End Try

    End Sub
#End Region

End Class

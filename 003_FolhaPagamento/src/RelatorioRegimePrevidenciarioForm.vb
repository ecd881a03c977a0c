' Builds and shows the social security regime report, in which each employee is listed under
' federal or own regime. On load the form fills two period combos from the business layer and
' preselects the current shared month and year. The print click turns the employee range, activity
' status, regime and period choices into one SQL filter string. That string goes to
' RegimePrevidenciarioBusiness, and the rows that come back are sorted and registered in a
' Stimulsoft template loaded from a fixed path. The key handlers on the two employee boxes accept
' digits only, show the employee name and open a search dialog on Enter.
Imports Business
Imports System.IO
Imports Stimulsoft.Report

Public Class RelatorioRegimePrevidenciarioForm

    ''' <summary>
    ''' Reports whether any instance of this form type is currently among the application's open
    ''' forms.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of RelatorioRegimePrevidenciarioForm).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub RelatorioRegimePrevidenciarioForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area; the divisions give Doubles, which
        ' are converted back to Integer coordinates.
        Me.Location = New System.Drawing.Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        CarregaPeriodo([Shared].Ano, [Shared].Mes)

    End Sub

    ''' <summary>
    ''' Ano and Mes only choose the initially shown period, while the list itself holds every period
    ''' returned by VerificaPeriodo.
    ''' </summary>
    Sub CarregaPeriodo(ByVal Ano As Integer, ByVal Mes As Integer)

        Try

            Dim resultado = New RelatorioFolhaPagamentoBusiness().VerificaPeriodo

            ' Two separate lists, tables and DataSets let each combo bind to its own view, so
            ' WinForms does not share one position between them and picking an initial period
            ' leaves the final one unchanged.
            Dim ListaCompleta As New List(Of String)
            Dim ListaCompleta2 As New List(Of String)

            ListaCompleta.Clear()
            ListaCompleta2.Clear()

            For Each periodo In resultado
                ' Each period becomes "MM/yyyy", so month 3 of 2024 gives "03/2024".
                ListaCompleta.Add(Format(periodo.MES, "00") & "/" & periodo.ANO)
                ListaCompleta2.Add(Format(periodo.MES, "00") & "/" & periodo.ANO)
            Next

            Dim ds1 As New DataTable
            ds1.Columns.Add("id", Type.GetType("System.String"))
            ds1.Columns.Add("descricao", Type.GetType("System.String"))

            Dim ds2 As New DataTable
            ds2.Columns.Add("id", Type.GetType("System.String"))
            ds2.Columns.Add("descricao", Type.GetType("System.String"))


            For Each texto As String In ListaCompleta
                ' The id column keeps only the two-digit month, so ids repeat across years; the
                ' print code reads the combos' Text and never this value.
                ds1.Rows.Add(Mid(texto, 1, 2), texto)
            Next

            For Each texto2 As String In ListaCompleta2
                ds2.Rows.Add(Mid(texto2, 1, 2), texto2)
            Next

            Dim DATASETMES As New DataSet
            DATASETMES.Tables.Add(ds1)

            Dim DATASETMES2 As New DataSet
            DATASETMES2.Tables.Add(ds2)

            If resultado IsNot Nothing Then
                periodoInicialComboBox.DataSource = DATASETMES.Tables(0).DefaultView
                periodoInicialComboBox.DisplayMember = "descricao"
                periodoInicialComboBox.ValueMember = "id"
            End If

            If resultado IsNot Nothing Then
                periodoFinalComboBox.DataSource = DATASETMES2.Tables(0).DefaultView
                periodoFinalComboBox.DisplayMember = "descricao"
                periodoFinalComboBox.ValueMember = "id"
            End If

            ' Setting Text to "03/2024" selects the matching item when that period is in the list.
            periodoInicialComboBox.Text = Format(Mes, "00") & "/" & Ano.ToString
            periodoFinalComboBox.Text = Format(Mes, "00") & "/" & Ano.ToString


        Catch ex As Exception

        End Try

    End Sub

    Private ContarTodos As New List(Of RegimePrevidenciario)
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click

        Try

            ContarTodos.Clear()
            Dim myReportCR As New StiReport
            Dim _Firma As Firma = New Business.FirmaBusiness().GetFirma()

            Dim SB As String = ""
            SB = " A7.CODEMP = " & [Shared].Empresa & " AND A7.CODFIRMA = " & [Shared].Firma & ""

            ' Val of an empty box is 0, so a final code given without an initial one passes this
            ' check, matches no branch below and adds no CHAPA filter.
            If Val(funcionarioFinalTextBox.Text) < Val(funcionarioInicialTextBox.Text) And funcionarioFinalTextBox.Text <> "" Then
                MsgBox("Funcionário final deve ser maior que o funcionário inicial", vbInformation)
                funcionarioFinalTextBox.Focus()
                Exit Sub
            ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
                SB += " AND A7.CHAPA >= " & Val(funcionarioInicialTextBox.Text) & " AND A7.CHAPA <= " & Val(funcionarioFinalTextBox.Text) & ""
            ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text = "" Then
                SB += " AND A7.CHAPA >= " & Val(funcionarioInicialTextBox.Text) & ""
            End If

            ' No activity filter is added when all three boxes are ticked, and none when none is
            ' ticked either. Ticking Ativo and Afastado builds "AND (A7.ATIVID = 0 OR A7.ATIVID =
            ' 2)", and Demitido alone builds "AND (A7.ATIVID = 1 )".
            If AtivoCheckBox.CheckState <> CheckState.Checked Or DemitidoCheckBox.CheckState <> CheckState.Checked Or AfastadoCheckBox.CheckState <> CheckState.Checked Then
                If AtivoCheckBox.CheckState = CheckState.Checked Then
                    SB += " AND (A7.ATIVID = 0 "
                End If
                If DemitidoCheckBox.CheckState = CheckState.Checked Then
                    If AtivoCheckBox.CheckState = CheckState.Checked Then
                        SB += " OR A7.ATIVID = 1 "
                    Else
                        SB += " AND (A7.ATIVID = 1 "
                    End If
                End If
                If AfastadoCheckBox.CheckState = CheckState.Checked Then
                    If AtivoCheckBox.CheckState = CheckState.Checked Or DemitidoCheckBox.CheckState = CheckState.Checked Then
                        SB += " OR A7.ATIVID = 2) "
                    Else
                        SB += " AND A7.ATIVID = 2 "
                    End If
                ElseIf AtivoCheckBox.CheckState = CheckState.Checked Or DemitidoCheckBox.CheckState = CheckState.Checked Then
                    SB += ") "
                End If
            End If


            ' With neither regime ticked, or both, the report covers both, TIPOPREV 1 and 2.
            If (FederalCheckBox.CheckState = CheckState.Unchecked And PropriaCheckBox.CheckState = CheckState.Unchecked) Or (FederalCheckBox.CheckState = CheckState.Checked And PropriaCheckBox.CheckState = CheckState.Checked) Then
                SB += " AND (A7.TIPOPREV = " & 1 & " OR A7.TIPOPREV = " & 2 & ")"
            Else
                If FederalCheckBox.CheckState = CheckState.Checked Then
                    SB += " AND A7.TIPOPREV = " & 1 & ""
                End If
                If PropriaCheckBox.CheckState = CheckState.Checked Then
                    SB += " AND A7.TIPOPREV = " & 2 & ""
                End If
            End If


            If periodoInicialComboBox.Text <> "" And periodoFinalComboBox.Text <> "" Then
                ' "MM/yyyy" is split by position: characters from 4 give the year (held in MES_*),
                ' and characters 1-2 give the month (held in ANO_*).
                Dim MES_INICIAL As String = Mid(periodoInicialComboBox.Text, 4, 7)
                Dim MES_FINAL As String = Mid(periodoFinalComboBox.Text, 4, 7)
                Dim ANO_INICIAL As String = Mid(periodoInicialComboBox.Text, 1, 2)
                Dim ANO_FINAL As String = Mid(periodoFinalComboBox.Text, 1, 2)

                ' Year then month, so "03/2024" gives "202403", which matches the yyyyMM key built
                ' in SQL from A7.ANO and the zero-padded A7.MES.
                Dim DE As String = MES_INICIAL & ANO_INICIAL
                Dim ATE As String = MES_FINAL & ANO_FINAL

                ' The bounds are compared as strings; with fixed-width yyyyMM keys, string order
                ' equals date order.
                SB += " AND CAST(CAST(A7.ANO AS VARCHAR) + RIGHT('00' + CAST(A7.MES AS VARCHAR), 2) AS VARCHAR) BETWEEN '" & DE & "' AND '" & ATE & "'"

            End If

            Try
                ' The form is disabled and the wait splash shown before the query, and every exit
                ' path below re-enables the form and closes the splash.
                Me.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                [Shared].wkLabel1 = "Gerando Relatório..."
                [Shared].wkLabel2 = "Por favor, aguarde."
                Me.Enabled = False
                DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                System.Windows.Forms.Application.DoEvents()
            Catch ex As Exception

            End Try

            ' The business call receives the complete WHERE fragment built above, starting with
            ' the company and firm of the shared session.
            ContarTodos = New RegimePrevidenciarioBusiness().VerificaFuncionario(SB)

            ' With no template at the fixed path, the UI is restored before the message box so it
            ' is not hidden behind the splash.
            If Not File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_RegimePrevidenciario.mrt") Then
                Me.Enabled = True
                Me.Cursor = Cursors.Arrow
                System.Windows.Forms.Application.DoEvents()
                DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                Me.Enabled = True
                MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", vbCritical)
                Exit Sub
            Else
                myReportCR.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_RegimePrevidenciario.mrt")
            End If

            ' Both orders group rows by year, month and regime type; only the last key differs,
            ' employee code for numeric and name for alphabetical. With neither option checked, no
            ' Funcionario data is registered.
            If numericaRadioButton.Checked = True Then

                myReportCR.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.TIPOPREV).ThenBy(Function(x) x.Codigo).ToList)

            ElseIf alfabeticaRadioButton.Checked = True Then

                myReportCR.RegData("Funcionario", ContarTodos.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.TIPOPREV).ThenBy(Function(x) x.Nome).ToList)

            End If

            System.Windows.Forms.Application.DoEvents()

            ' Clearing the template's own database connections makes the report use only the data
            ' registered through RegData.
            myReportCR.Dictionary.Databases.Clear()
            ' Fills the template variable "usuario" with the shared user.
            myReportCR.Dictionary.Variables.Item("usuario").Value = [Shared].Usuario
            myReportCR.RegData("Firma", _Firma)

            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            System.Windows.Forms.Application.DoEvents()
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            Me.Enabled = True


            ' The template is compiled after all data and variables are set, and only then shown.
            myReportCR.Compile()
            myReportCR.Show()

        Catch ex As Exception
            ' Any failure above, including in the query or the template, restores the form and
            ' cursor, closes the splash and shows the exception message.
            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            System.Windows.Forms.Application.DoEvents()
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            Me.Enabled = True
            MsgBox(ex.Message, vbCritical)
        End Try

    End Sub

    Private Sub funcionarioInicialTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        ' The key's character code is passed to Utils.SoNumeros, and a returned zero suppresses
        ' the keystroke.
        Dim keychar As Int16 = Asc(e.KeyChar)
        keychar = Utils.SoNumeros(keychar, "")
        If keychar = Nothing Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcionarioInicialTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioInicialTextBox.TextChanged
        ' Runs a name lookup on every text change, including when a code is assigned from the
        ' search dialog.
        descricaoInicialTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioInicialTextBox.Text)
    End Sub

    Private Sub funcionarioInicialTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty box opens the employee search for the shared year and month; its
            ' codigo is copied back whatever the dialog result, which fires TextChanged and fills
            ' the name.
            If funcionarioInicialTextBox.Text = "" Then
                Dim pesq As New PesquisaFuncionarioForm
                pesq.Ano = [Shared].Ano
                pesq.Mes = [Shared].Mes
                Dim dr As DialogResult = pesq.ShowDialog()

                funcionarioInicialTextBox.Text = pesq.codigo
                pesq.Dispose()
            End If
        End If

        ' Enter always moves on to the final employee box, whether or not the search was opened.
        If e.KeyCode = Keys.Enter Then
            funcionarioFinalTextBox.Focus()
        End If
    End Sub

    Private Sub funcionarioFinalTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcionarioFinalTextBox.KeyPress
        ' Same digit-only filter as the initial employee box.
        Dim keychar As Int16 = Asc(e.KeyChar)
        keychar = Utils.SoNumeros(keychar, "")
        If keychar = Nothing Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcionarioFinalTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioFinalTextBox.TextChanged
        ' Same name lookup as the initial box, filling the final description.
        descricaoFinalTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioFinalTextBox.Text)
    End Sub

    Private Sub funcionarioFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcionarioFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Same search flow as the initial box, for the final employee code.
            If funcionarioFinalTextBox.Text = "" Then
                Dim pesq As New PesquisaFuncionarioForm
                pesq.Ano = [Shared].Ano
                pesq.Mes = [Shared].Mes
                Dim dr As DialogResult = pesq.ShowDialog()

                funcionarioFinalTextBox.Text = pesq.codigo
                pesq.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ' Enter in the last field moves focus to the toolbar and selects the print button,
            ' ready for the next activation.
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

End Class

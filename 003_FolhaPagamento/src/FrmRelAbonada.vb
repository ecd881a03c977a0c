' Windows Forms screen that builds and shows a Stimulsoft report of excused absences. On print, it
' can filter by a numeric employee code and fetches the absence records. For each record it looks
' up employee details and merges both into new FaltasAfast rows in abonadaList. Those rows are
' sorted by name or code, bound to the report with the company data and the current user, and the
' report is compiled and shown. The other handlers keep code boxes to accepted keys, refresh
' description boxes as codes change, and open search dialogs when Enter is pressed on an empty
' box.
Imports Business

Public Class FrmRelAbonada

    ''' <summary>
    ''' Scratch row filled per employee match; it is replaced after each Add so every list entry is
    ''' a distinct object.
    ''' </summary>
    Dim funcionario As New FaltasAfast
    Dim abonada As New List(Of FaltasAfast)
    Dim abonadaList As New List(Of FaltasAfast)

    ''' <summary>
    ''' Returns True when any FrmRelAbonada instance is in Application.OpenForms, which includes
    ''' this one once it is open.
    ''' </summary>
    Public Function VerificaAbertura()

        If (From frm As FrmRelAbonada In Application.OpenForms.OfType(Of FrmRelAbonada)()).Any() Then
            Return True
        End If
        Return False
    End Function

    Private Sub FrmRelAbonada_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area, e.g. width 1920 and form width
        ' 800 give X = 560.
        Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Height) / 2))
        Activate()
    End Sub

    Private Sub imprimirButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imprimirButton.Click
        ' Both lists are cleared so repeated prints do not accumulate rows from earlier runs.
        abonada.Clear()
        abonadaList.Clear()
        Dim codFunc As String = ""
        Dim report As New Stimulsoft.Report.StiReport
        Dim firma As Business.Firma
        Dim firmaBusiness As New FirmaBusiness

        firma = firmaBusiness.GetFirma()

        ' Errors while disabling the form or showing the splash screen are swallowed, so report
        ' generation goes on regardless.
        Try
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            [Shared].wkLabel1 = "Gerando Relatório..."
            [Shared].wkLabel2 = "Por favor, aguarde."
            Me.Enabled = False
            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
            Application.DoEvents()
        Catch
        End Try

        ' Only an all-digit code adds the filter, e.g. "123" gives "  AND F.CHAPA = 123 ". Empty
        ' or non-numeric text leaves codFunc empty, so all employees are listed.
        If funcionarioTextBox.Text <> "" AndAlso System.Text.RegularExpressions.Regex.IsMatch(funcionarioTextBox.Text, "\A[0-9]+\z") Then
            codFunc = codFunc & "  AND F.CHAPA = " & funcionarioTextBox.Text & " "
        End If

        abonada = New FaltasAfastBusiness().ListFuncAbonada(codFunc)

        If abonada.Count > 0 Then

            For Each aux In abonada
                Dim listFunc As List(Of FaltasAfast)
                ' One lookup per absence record; each returned employee row produces one report
                ' row.
                listFunc = New FaltasAfastBusiness().VerificaFuncionario(aux.Codigo)

                If listFunc.Count > 0 Then

                    For Each aux2 In listFunc
                        ' Builds the label from the abono number, e.g. 2 becomes "2º Abono:".
                        funcionario.Abono = aux.Abono & "º Abono:"
                        funcionario.Codigo = aux2.Codigo
                        funcionario.Nome = aux2.Nome
                        funcionario.Ano = Year(aux.Inicio)
                        funcionario.Mes = Month(aux.Inicio)
                        funcionario.Funcao = aux2.Funcao
                        ' The description is copied only when the employee has a Funcao; otherwise
                        ' it is set to an empty string.
                        If Not IsNothing(aux2.Funcao) Then
                            funcionario.FuncaoDescricao = aux2.FuncaoDescricao
                        Else
                            funcionario.FuncaoDescricao = ""
                        End If

                        funcionario.DataAdmissao = aux2.DataAdmissao
                        funcionario.DataDemissao = aux2.DataDemissao
                        funcionario.Inicio = aux.Inicio
                        funcionario.Retorno = aux.Retorno
                        ' Whole days from start to return, e.g. start on the 3rd and return on the
                        ' 5th give 2.
                        funcionario.DIAS = DateDiff(DateInterval.Day, CDate(aux.Inicio), CDate(aux.Retorno))
                        funcionario.MotFaltaAfas = aux.CODMOT
                        funcionario.DescricaoMotivo = aux.Motivo
                        funcionario.DescricaoTipoFalta = aux.CODMOT & " - " & aux.Motivo
                        abonadaList.Add(funcionario)
                        ' Without this new instance, every Add would store the same object and all
                        ' rows would show the last values.
                        funcionario = New FaltasAfast

                    Next

                End If
            Next
        End If

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FaltaAbonada.mrt")

        ' The alphabetical option sorts by Nome; any other choice sorts by Codigo.
        If alfabeticaRadioButton.Checked = True Then
            report.RegData("Funcionario", (From x In abonadaList Order By x.Nome Select x).ToList)
        Else
            report.RegData("Funcionario", (From x In abonadaList Order By x.Codigo Select x).ToList)
        End If

        ' A custom message replaces the title text, and an empty box falls back to the default
        ' title.
        Dim TituloText As Stimulsoft.Report.Components.StiText = report.GetComponentByName("TituloText")
        If mensagemTextBox.Text <> "" Then
            TituloText.Text.Value = mensagemTextBox.Text
        Else
            TituloText.Text.Value = "Relatório de Faltas Abonada"
        End If

        ' Clears the template's database connections so the report uses the data given through
        ' RegData.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
        report.RegData("Firma", firma)

        ' The form is re-enabled and the splash screen closed before the report window opens.
        Me.Enabled = True

        Me.Cursor = Cursors.Arrow
        Application.DoEvents()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
        Me.Enabled = True

        ' The report is compiled before Show so the registered data and the title change are used.
        report.Compile()
        report.Show()
    End Sub

    Private Sub TxtDtIni_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles dataInicialTextBox.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter (code 13) moves focus to the final date box. The character is passed through
        ' unchanged, and only a code of 0 is suppressed.
        If KeyAscii = 13 Then
            DataFinalTextBox.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub localTrabalhoTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles localTrabalhoTextBox.TextChanged
        ' Runs on every change, including codes set by the search dialog, so the description stays
        ' in step with the code.
        descricaoLocalTrabalhoTextBox.Text = New LocalTrabalhoBusiness().GetDescricao(localTrabalhoTextBox.Text)
    End Sub

    Private Sub localTrabalhoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles localTrabalhoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty box opens the search dialog. Its code is written back, which fires
            ' TextChanged.
            If localTrabalhoTextBox.Text = "" Then
                Dim f As New PesquisaLocalTrabalhoForm

                Dim dr As DialogResult = f.ShowDialog()
                localTrabalhoTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
        End If
    End Sub

    Private Sub localTrabalhoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles localTrabalhoTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' A result of 0 from Utils.SoNumeros marks the key as handled, so the character is not
        ' typed.
        KeyAscii = CShort(Utils.SoNumeros(KeyAscii, ""))
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub rhControleTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rhControleTextBox.TextChanged
        descricaoRhControleTextBox.Text = New RHControleBusiness().GetDescricao(rhControleTextBox.Text)
    End Sub

    Private Sub rhControleTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rhControleTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If rhControleTextBox.Text = "" Then
                Dim f As New PesquisaRhControleForm
                Dim dr As DialogResult = f.ShowDialog()
                rhControleTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ' After Enter, focus moves to the toolbar and the print button is selected.
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub rhControleTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rhControleTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = CShort(Utils.SoNumeros(KeyAscii, ""))
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcionarioInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioTextBox.TextChanged
        ' Fills the name box from the typed employee code on every change.
        descricaoTextBox.Text = New FaltasAfastBusiness().GetNome(funcionarioTextBox.Text)
    End Sub

    Private Sub funcionarioTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If funcionarioTextBox.Text = "" Then
                Dim f As New PesquisaFuncionarioForm
                ' Passes this form's name to the search dialog through gbtela before it opens.
                f.gbtela = "FrmRelAbonada"
                Dim dr As DialogResult = f.ShowDialog()
                funcionarioTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub funcionarioTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' The same key check as the other code boxes; a 0 result suppresses the keystroke.
        KeyAscii = CShort(Utils.SoNumeros(KeyAscii, ""))
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
End Class

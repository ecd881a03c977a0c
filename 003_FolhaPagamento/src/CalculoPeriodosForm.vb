Imports Business

''' <summary>
''' Recalculates one employee's payroll for every period of a range, month by month, through the
''' same calculation as the CALCULO screen (CalculoForm.BtCalculoClick). Closed periods and
''' periods without the employee are skipped and logged.
''' </summary>
Public Class CalculoPeriodosForm

    ''' <summary>
    ''' Centers the form on the primary screen's working area and fills both period boxes with the
    ''' session's month and year, the month padded to two digits (month 3 shows as "03"), so one
    ''' period is preselected.
    ''' </summary>
    Private Sub CalculoPeriodosForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()
        periodoInicialTextBox.Text = Mes.ToString.PadLeft(2, "0"c) & "/" & Ano
        periodoFinalTextBox.Text = periodoInicialTextBox.Text
    End Sub

    ''' <summary>
    ''' Turns "MM/yyyy" text into the first day of that month. It returns Nothing when the text does
    ''' not split into exactly two numeric parts, when the month is outside 1 to 12, or when the
    ''' year is below 1900. For example, a month part of 13 gives Nothing.
    ''' </summary>
    Private Function Periodo(ByVal texto As String) As Date?
        Dim partes = Split(texto, "/")
        If partes.Length <> 2 OrElse Not IsNumeric(partes(0)) OrElse Not IsNumeric(partes(1)) Then Return Nothing
        If CInt(partes(0)) < 1 Or CInt(partes(0)) > 12 Or CInt(partes(1)) < 1900 Then Return Nothing
        Return New Date(CInt(partes(1)), CInt(partes(0)), 1)
    End Function

    ''' <summary>
    ''' The periods from inicio to fim that can be calculated for the employee; the others are
    ''' logged with the reason.
    ''' </summary>
    Public Function Periodos(ByVal funcionario As String, ByVal inicio As Date, ByVal fim As Date) As List(Of Date)
        ' The log is cleared first, so it shows only the current run, and calcularButton_Click
        ' appends each month's result after these lines.
        Dim lista As New List(Of Date)
        logListBox.Items.Clear()
        Dim p As Date = inicio
        ' Both ends are included and the loop steps one month at a time. A range of three months
        ' yields up to three entries.
        While p <= fim
            Dim competencia As String = Format(p, "MM/yyyy")
            ' The closed-period check comes before the registration check, so a closed month is
            ' logged as closed even if the employee is missing.
            If (New MovimentoBusiness).VerificaEncerrado(p.Year, p.Month) = "S" Then
                logListBox.Items.Add(competencia & ": competência encerrada, não calculada")
            ElseIf (New FuncionarioBusiness).GetNomePeriodo(funcionario, p.Year, p.Month) = "" Then
                logListBox.Items.Add(competencia & ": funcionário sem cadastro na competência")
            Else
                lista.Add(p)
            End If
            p = p.AddMonths(1)
        End While
        Return lista
    End Function

    Private Sub calcularButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calcularButton.Click
        ' Both periods are parsed before validation. The checks then run in order (employee,
        ' start, end), and focus goes to the first failing field.
        Dim inicio = Periodo(periodoInicialTextBox.Text), fim = Periodo(periodoFinalTextBox.Text)
        If funcionarioTextBox.Text = "" Then
            MsgBox("Campo Funcionário obrigatorio em branco!", MsgBoxStyle.Information)
            funcionarioTextBox.Focus()
        ElseIf inicio Is Nothing Then
            MsgBox("Campo Período inicial obrigatorio inválido!", MsgBoxStyle.Information)
            periodoInicialTextBox.Focus()
        ElseIf fim Is Nothing OrElse fim < inicio Then
            MsgBox("Campo Período final obrigatorio inválido!", MsgBoxStyle.Information)
            periodoFinalTextBox.Focus()
        Else
            Dim lista = Periodos(funcionarioTextBox.Text, inicio.Value, fim.Value)
            ' Maximum is kept at 1 or more even when no month qualifies.
            calculoProgressBar.Maximum = Math.Max(lista.Count, 1)
            calculoProgressBar.Value = 0
            ' Each month is the session's period while the CALCULO screen calculates it (monthly
            ' payroll, type 10, into that month's AFPAI12); the session's period comes back after.
            Dim anoSessao As Integer = [Shared].Ano, mesSessao As Integer = [Shared].Mes
            For Each p In lista
                Try
                    ' The session month is switched before the CalculoForm is created. Each form
                    ' is disposed at End Using. An exception in one month is logged and the loop
                    ' goes on to the next month.
                    [Shared].Ano = p.Year : [Shared].Mes = p.Month
                    Using calculo As New CalculoForm
                        calculo.Show()
                        calculo.funcionarioTextBox.Text = funcionarioTextBox.Text
                        calculo.tipoCalculoTextBox.Text = "10"
                        calculo.BtCalculoClick()
                    End Using
                    logListBox.Items.Add(Format(p, "MM/yyyy") & ": calculado")
                Catch ex As Exception
                    logListBox.Items.Add(Format(p, "MM/yyyy") & ": erro no cálculo - " & ex.Message)
                End Try
                calculoProgressBar.Value += 1
                ' DoEvents lets the log and progress bar repaint between months.
                Application.DoEvents()
            Next
            [Shared].Ano = anoSessao : [Shared].Mes = mesSessao
            MsgBox("Cálculo dos períodos concluído!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub funcionarioTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioTextBox.TextChanged
        ' The name is looked up only for numeric text. Otherwise it is cleared.
        nomeTextBox.Text = If(IsNumeric(funcionarioTextBox.Text), (New FuncionarioBusiness).GetNome(funcionarioTextBox.Text), "")
    End Sub

    Private Sub funcionarioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioTextBox.KeyPress
        ' The keystroke is discarded when Utils.SoNumeros returns 0. The period boxes pass "/"
        ' where the employee box passes an empty string.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Periodo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles periodoInicialTextBox.KeyPress, periodoFinalTextBox.KeyPress
        If Utils.SoNumeros(Asc(e.KeyChar), "/") = 0 Then e.Handled = True
    End Sub

    Private Sub Campo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioTextBox.KeyDown, periodoInicialTextBox.KeyDown, periodoFinalTextBox.KeyDown
        ' Enter moves focus to the next tab stop, wrapping around at the end.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub sairButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sairButton.Click
        Close()
    End Sub

    Public Function VerificaAbertura()
        ' This returns True when any CalculoPeriodosForm is open, including one that is already
        ' showing.
        If Application.OpenForms.OfType(Of CalculoPeriodosForm).Any Then
            Return True
        End If
        Return False
    End Function
End Class

''' <summary>
''' Prints a vacation receipt for one employee, whose code the caller puts in codigo before the form
''' loads. On load the form shows that code and the employee's name. The print button checks the
''' typed month and year, then fetches the employee's calculation for that period and its items. It
''' registers these, the vacation entries, the company data and the current user with a Stimulsoft
''' report loaded from a fixed file path. An invalid period, a missing calculation or an absent
''' template file shows a message and stops before any report is built.
''' </summary>
Public Class ReciboFeriasForm

    Public codigo As String

    Private Sub ReciboFeriasForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        Me.mesTextBox.Focus()
        Me.funcionarioTextBox.Text = codigo
        Me.descricaoTextBox.Text = New Business.FuncionarioBusiness().GetNome(Me.funcionarioTextBox.Text)
    End Sub

    ''' <summary>
    ''' The employee's calculation of the payment month and his vacation entries paid in it; with
    ''' "Somente verbas de férias" only the vacation items (tables 29, 30 and 31) are listed.
    ''' </summary>
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        ' Both fields must be numeric because later steps convert them with CInt and pass them to
        ' the queries.
        If Not IsNumeric(Me.mesTextBox.Text) Or Not IsNumeric(Me.anoTextBox.Text) Then
            MsgBox("Campo Mês/Ano de pagamento inválido!", MsgBoxStyle.Information)
            Me.mesTextBox.Focus()
            Exit Sub
        End If
        Dim reciboBusiness As New Business.ReciboPagamentoBusiness
        Dim funcionarioList As List(Of Business.ReciboPagamento) = reciboBusiness.VerificaFuncionario(Me.funcionarioTextBox.Text, Me.anoTextBox.Text, Me.mesTextBox.Text)
        If funcionarioList Is Nothing OrElse funcionarioList.Count = 0 Then
            MsgBox("Não existe cálculo do funcionário no mês de pagamento!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim itemList As List(Of Business.ConsultaCalculo) = reciboBusiness.VerificaItemCalculo(Me.funcionarioTextBox.Text, Me.anoTextBox.Text, Me.mesTextBox.Text)
        ' The filter compares CodTabela as text, so a code must equal "29", "30" or "31" exactly.
        If Me.somenteVerbaCheckBox.Checked Then itemList = itemList.Where(Function(x) {"29", "30", "31"}.Contains(x.CodTabela)).ToList()
        If Not IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_ReciboFerias.mrt") Then
            MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim report As New Stimulsoft.Report.StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ReciboFerias.mrt")
        report.RegData("Funcionario", funcionarioList)
        ' Numérica orders the items by their code, Alfabética by their description.
        If Me.RadioButton2.Checked Then
            report.RegData("Item", itemList.OrderBy(Function(x) x.Descricao).ToList())
        Else
            ' CInt makes the order numeric: items "2" and "10" come out as 2 then 10, where a text
            ' sort would put "10" first.
            report.RegData("Item", itemList.OrderBy(Function(x) CInt(x.Item)).ToList())
        End If
        ' Only vacation entries whose payment date falls in the typed month and year are sent to
        ' the report.
        report.RegData("Ferias", New Business.FeriasLancamentoBusiness().List(CInt(Me.funcionarioTextBox.Text)).Where(Function(x) x.datapagamento.Year = CInt(Me.anoTextBox.Text) And x.datapagamento.Month = CInt(Me.mesTextBox.Text)).ToList())
        report.RegData("Firma", New Business.FirmaBusiness().GetFirma())
        report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
        report.Compile()
        report.Show()
    End Sub
End Class

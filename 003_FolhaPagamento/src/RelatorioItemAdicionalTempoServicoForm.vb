Imports Business
Imports Stimulsoft.Report

''' <summary>
''' Lists and prints the employees paid the chosen time-of-service bonus item in a period, with
''' their admission date and function.
''' </summary>
Public Class RelatorioItemAdicionalTempoServicoForm

    ''' <summary>
    ''' Result of the last query. The grid shows a projection of it, and the print button passes
    ''' this same list to the report.
    ''' </summary>
    Dim funcionarioList As New List(Of ItemAdicionalTempoServico)

    Private Sub RelatorioItemAdicionalTempoServicoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centers the form in the primary screen's working area; a 1920x1040 working area and an
        ' 800x600 form put the corner at (560, 220).
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()
        ' Year and month start from the Ano and Mes values kept outside this form. Printing stays
        ' off until a query returns at least one row.
        anoTextBox.Text = Ano
        mesTextBox.Text = Mes
        imprimirButton.Enabled = False
    End Sub

    Private Sub itemTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles itemTextBox.TextChanged
        ' The description is looked up on every change. A non-numeric code gives a blank
        ' description, and Consultar copies whatever this box holds into every row it returns.
        Dim item As Item = If(IsNumeric(itemTextBox.Text), (New ItemBusiness).GetDescricaoItem(itemTextBox.Text), Nothing)
        descricaoItemTextBox.Text = If(item Is Nothing, "", item.Descricao)
    End Sub

    ''' <summary>
    ''' Precondition: the year, month and item boxes must hold integers, because each one goes
    ''' through CInt. consultarButton_Click checks this before calling.
    ''' </summary>
    Public Function Consultar() As List(Of ItemAdicionalTempoServico)
        ' Only whole numbers reach the filter.
        Dim filtro As String = "A12.CODEMP = " & [Shared].Empresa & " AND A12.CODFIRMA = " & [Shared].Firma & " AND A12.ANO = " & CInt(anoTextBox.Text) &
                               " AND A12.MES = " & CInt(mesTextBox.Text) & " AND A12.CODVENDES = " & CInt(itemTextBox.Text) & " ORDER BY A9.NOME"
        ' Last day of the chosen month, found as the first day plus one month minus one day. Month
        ' 12 gives 31/12, and month 2 of a leap year gives 29/02.
        Dim periodoFim As String = New Date(CInt(anoTextBox.Text), CInt(mesTextBox.Text), 1).AddMonths(1).AddDays(-1).ToString("dd/MM/yyyy")
        Dim lista = (New ItemAdicionalTempoServicoBusiness).VerificaFuncionarioItemAdicional(filtro, periodoFim)
        ' A Nothing result becomes an empty list, so the caller can count and project it without a
        ' null check.
        If lista Is Nothing Then Return New List(Of ItemAdicionalTempoServico)
        ' The query does not return the item code or its description, so both are stamped on each
        ' row for the report.
        For Each f In lista
            f.Item = CInt(itemTextBox.Text)
            f.DescricaoItem = descricaoItemTextBox.Text
        Next
        Return lista
    End Function

    Private Sub consultarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles consultarButton.Click
        ' Checks run in order: item, then month (1 to 12), then year (1900 or later). The first
        ' failure shows a message, focuses that box and skips the query.
        If Not IsNumeric(itemTextBox.Text) Then
            MsgBox("Campo Item obrigatorio em branco!", MsgBoxStyle.Information)
            itemTextBox.Focus()
        ElseIf Not IsNumeric(mesTextBox.Text) OrElse CInt(mesTextBox.Text) < 1 OrElse CInt(mesTextBox.Text) > 12 Then
            MsgBox("Campo Mês obrigatorio inválido!", MsgBoxStyle.Information)
            mesTextBox.Focus()
        ElseIf Not IsNumeric(anoTextBox.Text) OrElse CInt(anoTextBox.Text) < 1900 Then
            MsgBox("Campo Ano obrigatorio inválido!", MsgBoxStyle.Information)
            anoTextBox.Focus()
        Else
            funcionarioList = Consultar()
            ' The grid gets a separate list of anonymous rows with the admission date as short
            ' text. funcionarioList keeps the full objects for printing.
            funcionariosDataGridView.DataSource = funcionarioList.Select(Function(f) New With {f.Codigo, f.Nome, .Admissao = f.DataAdmissao.ToShortDateString, .Funcao = f.CGFUNCAO}).ToList
            situacaoLabel.Text = funcionarioList.Count & " funcionário(s) com o item " & itemTextBox.Text & " em " & mesTextBox.Text & "/" & anoTextBox.Text
            ' The print button is on only when the last query found rows.
            imprimirButton.Enabled = funcionarioList.Count > 0
        End If
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ItemAdicionalTempoServico.mrt")
        ' Clearing the databases stored in the template leaves the lists registered below as the
        ' report's only data.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.Dictionary.Variables("competencia").Value = mesTextBox.Text & "/" & anoTextBox.Text
        ' The names given to RegData are the ones the template uses to find its data sources.
        report.RegData("Firma", (New FirmaBusiness).GetFirma)
        report.RegData("ItemAdicionalTempoServico", funcionarioList)
        report.Compile()
        report.Show()
    End Sub

    Private Sub Numero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles itemTextBox.KeyPress, mesTextBox.KeyPress, anoTextBox.KeyPress
        ' A zero result from Utils.SoNumeros discards the key, so only keys it accepts reach the
        ' three boxes.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Campo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles itemTextBox.KeyDown, mesTextBox.KeyDown, anoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the year box runs the query. In the item and month boxes it moves to the
            ' next control in tab order.
            If sender Is anoTextBox Then consultarButton.PerformClick() Else SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Public Function VerificaAbertura()
        ' Declared without a return type, so the Boolean comes back as Object. It is true while
        ' any instance of this form is open.
        If Application.OpenForms.OfType(Of RelatorioItemAdicionalTempoServicoForm).Any Then
            Return True
        End If
        Return False
    End Function
End Class

Imports Business
Imports Stimulsoft.Report

''' <summary>
''' Prints the payslip items of the period beside the two periods before it, with the difference
''' from the previous one. ComparaMesesForm sets the calculation type and the period.
''' </summary>
Public Class ImprimirComparaForm

    Public TipoCalc As String
    Public IdTipoCalculo As String
    Public Ano As Integer
    Public Mes As Integer

    Private Sub ImprimirComparaForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Zero means the caller left the field unset, so the year or month falls back to the
        ' shared period.
        If Ano = 0 Then Ano = [Shared].Ano
        If Mes = 0 Then Mes = [Shared].Mes
        codigoRadioButton.Checked = True
        ' This label text is also passed to the report as its competencia variable, so it is built
        ' once here. For Mes = 1, the two compared months are month 12 and month 11 of the year
        ' before.
        competenciaLabel.Text = "Competência " & Mes.ToString.PadLeft(2, "0"c) & "/" & Ano & " comparada com " & Format(Anterior(1), "MM/yyyy") & " e " & Format(Anterior(2), "MM/yyyy")
    End Sub

    Private Function Anterior(ByVal meses As Integer) As Date
        ' Starting from day 1 of the period lets AddMonths cross year boundaries. Mes = 2 and
        ' meses = 2 gives month 12 of Ano - 1.
        Return New Date(Ano, Mes, 1).AddMonths(-meses)
    End Function

    ''' <summary>
    ''' The filter and order added to the Business query; only whole numbers reach it.
    ''' </summary>
    Private Function Filtro() As String
        Dim sql As String = ""
        ' CLng turns the text back into a number, so only digits are spliced into the SQL. An
        ' empty or non-numeric box adds no bound and leaves that side of the range open.
        If IsNumeric(funcionarioInicialTextBox.Text) Then sql &= " AND F.CHAPA >= " & CLng(funcionarioInicialTextBox.Text)
        If IsNumeric(funcionarioFinalTextBox.Text) Then sql &= " AND F.CHAPA <= " & CLng(funcionarioFinalTextBox.Text)
        If IsNumeric(itemInicialTextBox.Text) Then sql &= " AND F.CODVENDES >= " & CLng(itemInicialTextBox.Text)
        If IsNumeric(itemFinalTextBox.Text) Then sql &= " AND F.CODVENDES <= " & CLng(itemFinalTextBox.Text)
        ' Both orders sort the items within each employee by CODVENDES.
        Return sql & If(nomeRadioButton.Checked, " ORDER BY A9.NOME, F.CODVENDES", " ORDER BY F.CHAPA, F.CODVENDES")
    End Function

    Public Function Lista() As List(Of ImprimirCompara)
        Dim p = Anterior(1), r = Anterior(2)
        ' The current period and the two before it are passed as year/month pairs, together with
        ' the filter fragment.
        Dim registros = (New ComparaMesesBusiness).RelatorioList(Ano, Mes, p.Year, p.Month, r.Year, r.Month, Filtro())
        If registros Is Nothing Then Return New List(Of ImprimirCompara)
        For Each item In registros
            item.DiferencaValor = item.ValorAtual - item.ValorAnterior
            ' Hours arrive as text with a decimal comma, and Val stops at a comma. The comma is
            ' swapped for a dot first, so "8,5" minus "2,0" gives 6.5 rather than 8 minus 2.
            item.DiferencaHoras = (Val(Replace(item.HorasAtual, ",", ".")) - Val(Replace(item.HorasAnterior, ",", "."))).ToString
        Next
        ' Only the value difference is tested, so an item whose hours changed but whose value did
        ' not is dropped.
        If diferencaCheckBox.Checked Then registros = registros.Where(Function(i) i.DiferencaValor <> 0).ToList
        Return registros
    End Function

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        ' The range is checked only when both bounds are numbers. An empty bound never blocks
        ' printing.
        If IsNumeric(funcionarioInicialTextBox.Text) And IsNumeric(funcionarioFinalTextBox.Text) AndAlso CLng(funcionarioInicialTextBox.Text) > CLng(funcionarioFinalTextBox.Text) Then
            MsgBox("Funcionário inicial maior que o final!", MsgBoxStyle.Information)
            funcionarioInicialTextBox.Focus()
            Exit Sub
        End If
        Dim registros = Lista()
        ' Lista returns an empty list instead of Nothing, so Count can be read directly.
        If registros.Count = 0 Then
            MsgBox("Nenhum registro encontrado!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim report As New StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ComparaMeses.mrt")
        ' With the template's own databases cleared, the report reads only the two lists
        ' registered below, under the names Firma and ImprimirCompara.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.Dictionary.Variables("competencia").Value = competenciaLabel.Text
        report.Dictionary.Variables("tipoCalculo").Value = TipoCalc & " " & IdTipoCalculo
        report.RegData("Firma", (New FirmaBusiness).GetFirma)
        report.RegData("ImprimirCompara", registros)
        report.Compile()
        report.Show()
    End Sub

    Private Sub sairButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sairButton.Click
        Close()
    End Sub

    Private Sub Numero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress, funcionarioFinalTextBox.KeyPress, itemInicialTextBox.KeyPress, itemFinalTextBox.KeyPress
        ' The keystroke is discarded whenever Utils.SoNumeros returns 0.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Campo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown, funcionarioFinalTextBox.KeyDown, itemInicialTextBox.KeyDown, itemFinalTextBox.KeyDown
        ' Enter moves focus to the next tab stop and wraps around after the last control.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub
End Class

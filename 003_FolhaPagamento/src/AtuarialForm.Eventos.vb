Imports Business
Imports System.Text.RegularExpressions

''' <summary>
''' Export of the consulted actuarial data to an Excel workbook: one sheet for each grid (active
''' members, retirees, pensioners), headed by the grid's column captions.
''' </summary>
Partial Public Class AtuarialForm

    Private Sub exportarButton_Click(sender As Object, e As EventArgs) Handles exportarButton.Click
        If Not InitialPath = "" Then SaveFileDialog1.InitialDirectory = InitialPath
        SaveFileDialog1.Title = "Salvar arquivo excel"
        SaveFileDialog1.Filter = "Arquivos Excel 2007 - 2016 (*.xlsx)|*.xlsx"
        SaveFileDialog1.FileName = "Atuarial" & [Shared].Ano & ".xlsx"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK OrElse SaveFileDialog1.FileName = "" Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor
            Dim Excel As New Microsoft.Office.Interop.Excel.Application
            Excel.DisplayAlerts = False
            Dim wb As Microsoft.Office.Interop.Excel.Workbook = Excel.Workbooks.Add()
            Dim grades = {pensionistasGridView, aposentadosGridView, ativosGridView}
            For g = 0 To grades.Length - 1
                ' Each new sheet goes before the current one, so the active members end up first.
                Dim planilha = If(g = 0, wb.Worksheets(1), wb.Worksheets.Add())
                Dim colunas = grades(g).VisibleColumns
                informacaoLabel.Text = "Exportando dados para planilha do excel..."
                For c = 0 To colunas.Count - 1
                    ' Captions carry display markup ("<b>...</b>") and line breaks.
                    planilha.Cells(1, c + 1) = Trim(Regex.Replace(Regex.Replace(colunas(c).Caption, "<[^>]*>", ""), "\s+", " "))
                    For r = 0 To grades(g).DataRowCount - 1
                        Dim valor = grades(g).GetRowCellValue(r, colunas(c))
                        planilha.Cells(r + 2, c + 1) = If(valor Is Nothing, "", valor)
                    Next
                Next
                planilha.Columns.AutoFit()
                Application.DoEvents()
            Next
            wb.SaveAs(SaveFileDialog1.FileName, Microsoft.Office.Interop.Excel.XlFileFormat.xlOpenXMLWorkbook)
            wb.Close()
            Excel.Workbooks.Close()
            Excel.Quit()
            informacaoLabel.Text = "Arquivo exportado: " & SaveFileDialog1.FileName
        Catch ex As Exception
            MsgBox("Erro ao exportar dados: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

End Class

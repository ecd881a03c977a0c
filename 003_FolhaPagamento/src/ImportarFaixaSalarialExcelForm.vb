' Imports a salary grade table from an Excel workbook the user picks. The browse button puts the
' chosen path in the text box, and the generate button checks it and asks for confirmation.
' GetExcelSheetNames and ReadExcelFile each start, use and quit their own Excel instance: the
' first lists the sheets, the second copies the first sheet into a DataTable of text columns. The
' handler then walks the rows and sends each grade cell to FaixaSalarialBusiness.UpdateFaixa,
' keyed by the row's first cell plus a grade letter. One progress bar is shared, and DoEvents
' keeps the window repainting between steps.
Imports System.Data.SqlClient
Imports System.IO
Imports System.EnterpriseServices
Imports Business
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices


Public Class ImportarFaixaSalarialExcelForm

    Dim faixaSalarial As New FaixaSalarial

    Dim faixaSalarialList As New List(Of FaixaSalarial)

#Region "   Verifica se formulário está aberto  "
    ''' <summary>
    ''' Looks through Application.OpenForms for any instance of this form type. Once this instance
    ''' is shown it counts too, so True means at least one window of this form exists, not
    ''' necessarily another one.
    ''' </summary>
    Public Overloads Function VerificaAbertura()
        Dim VerifOF = From forms As ImportarFaixaSalarialExcelForm In Application.OpenForms.OfType(Of ImportarFaixaSalarialExcelForm)()
        If VerifOF.Any Then
            VerificaAbertura = True
            Exit Function
        Else
            VerificaAbertura = False
            Exit Function
        End If
    End Function
#End Region

    'Carrega formulário e centraliza
    Private Sub ImportarFaixaSalarialExcelForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        ' Centers on the primary screen's working area. The "/" gives a Double that is turned into
        ' an Integer for Point. For example, a 1920-wide area and a 600-wide form give (1920 -
        ' 600) / 2 = 660. An odd gap such as 1366 - 601 = 765 gives 382.5, which rounds to even,
        ' 382.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Runs the whole import on the UI thread. It checks the path, confirms, reads the sheet, then
    ''' calls UpdateFaixa once per grade cell. It has no Try block, so an exception from conversion
    ''' or from UpdateFaixa leaves the wait cursor set, and the calls already made for earlier cells
    ''' are not undone here.
    ''' </summary>
    Private Sub gerarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gerarButton.Click

        ' An empty path is refused before any Excel work starts, and focus moves to the browse
        ' button.
        If caminhoTextBox.Text = "" Then
            MsgBox("Favor informar o Caminho do Arquivo!", MsgBoxStyle.Information)
            buscarCaminhoButton.Select()
        Else
            ' Answering No leaves the form untouched. Nothing is read and nothing is written.
            If MsgBox("Tem certeza que deseja continuar com a manutenção?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                Me.Cursor = Cursors.WaitCursor

                Dim filePath As String = caminhoTextBox.Text

                Dim excelSheetNames() As String = GetExcelSheetNames(filePath)
                ' A workbook that cannot be opened has been reported and gives Nothing, which ends
                ' the import. Only the first sheet is read. A sheet that cannot be read is reported
                ' by ReadExcelFile the same way and ends the import too.
                If excelSheetNames Is Nothing Then
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
                Dim tabelaDados As DataTable = ReadExcelFile(excelSheetNames(0), filePath, progressBar)
                If tabelaDados Is Nothing Then
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
                Dim faixaSalarialDetailsBusiness As New FaixaSalarialBusiness

                Dim returnId

                ' ReadExcelFile left the bar at its own row count. It is reset here so the bar now
                ' counts the table rows being imported.
                progressBar.Value = 0
                progressBar.Maximum = tabelaDados.Rows.Count


                ' Every used row of the sheet is visited, including any title row from row 1. The
                ' checks below decide which rows actually write grades.
                For Each filas As DataRow In tabelaDados.Rows

                    progressBar.Value += 1
                    Windows.Forms.Application.DoEvents()

                    ' An empty cell comes back as an empty string, so rows with no key in the
                    ' first column are skipped without any UpdateFaixa call.
                    If filas.ItemArray(0).ToString.Trim = "" Then Continue For

                    Select Case filas.ItemArray(0).ToString.Trim

                        ' A first cell that reads exactly "N / L" after trimming marks a row that
                        ' is skipped entirely.
                        Case "N / L"
                            Continue For

                        Case Else
                            'inicio
                            Dim sequencialSI As String = filas.ItemArray(0).ToString.Trim

                            Dim valor1 As String = filas.ItemArray(1).ToString.Trim
                            ' A blank first grade cell skips the whole row. A blank later grade
                            ' cell ends the row there: the grades before it stay saved.
                            If valor1 = "" Then Continue For
                            ' Turning the text into a Decimal follows the current culture. A cell
                            ' that is not a number raises an exception here. "N2" then rounds to
                            ' two places and adds group separators.
                            valor1 = CType(valor1, Decimal).ToString("N2")
                            ' The key for column 1 is prefix plus "A", giving for example "03A".
                            ' With a culture that groups with "." and uses "," for decimals,
                            ' 1234.567 becomes "1.234,57". Removing the dots gives "1234,57", and
                            ' the comma then turns into a dot, giving "1234.57" for UpdateFaixa.
                            ' The returned value overwrites returnId on every call.
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "A", valor1.Replace(".", "").Replace(",", "."))

                            ' Columns 2 to 20 repeat the same steps with letters B to T. Column n
                            ' maps to the nth letter, so column 2 gives key suffix "B" and column
                            ' 20 gives "T".
                            Dim valor2 As String = filas.ItemArray(2).ToString.Trim
                            If valor2 = "" Then Continue For
                            valor2 = CType(valor2, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "B", valor2.Replace(".", "").Replace(",", "."))

                            Dim valor3 As String = filas.ItemArray(3).ToString.Trim
                            If valor3 = "" Then Continue For
                            valor3 = CType(valor3, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "C", valor3.Replace(".", "").Replace(",", "."))

                            Dim valor4 As String = filas.ItemArray(4).ToString.Trim
                            If valor4 = "" Then Continue For
                            valor4 = CType(valor4, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "D", valor4.Replace(".", "").Replace(",", "."))

                            Dim valor5 As String = filas.ItemArray(5).ToString.Trim
                            If valor5 = "" Then Continue For
                            valor5 = CType(valor5, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "E", valor5.Replace(".", "").Replace(",", "."))

                            Dim valor6 As String = filas.ItemArray(6).ToString.Trim
                            If valor6 = "" Then Continue For
                            valor6 = CType(valor6, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "F", valor6.Replace(".", "").Replace(",", "."))

                            Dim valor7 As String = filas.ItemArray(7).ToString.Trim
                            If valor7 = "" Then Continue For
                            valor7 = CType(valor7, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "G", valor7.Replace(".", "").Replace(",", "."))

                            Dim valor8 As String = filas.ItemArray(8).ToString.Trim
                            If valor8 = "" Then Continue For
                            valor8 = CType(valor8, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "H", valor8.Replace(".", "").Replace(",", "."))

                            Dim valor9 As String = filas.ItemArray(9).ToString.Trim
                            If valor9 = "" Then Continue For
                            valor9 = CType(valor9, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "I", valor9.Replace(".", "").Replace(",", "."))

                            Dim valor10 As String = filas.ItemArray(10).ToString.Trim
                            If valor10 = "" Then Continue For
                            valor10 = CType(valor10, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "J", valor10.Replace(".", "").Replace(",", "."))

                            Dim valor11 As String = filas.ItemArray(11).ToString.Trim
                            If valor11 = "" Then Continue For
                            valor11 = CType(valor11, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "K", valor11.Replace(".", "").Replace(",", "."))

                            Dim valor12 As String = filas.ItemArray(12).ToString.Trim
                            If valor12 = "" Then Continue For
                            valor12 = CType(valor12, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "L", valor12.Replace(".", "").Replace(",", "."))

                            Dim valor13 As String = filas.ItemArray(13).ToString.Trim
                            If valor13 = "" Then Continue For
                            valor13 = CType(valor13, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "M", valor13.Replace(".", "").Replace(",", "."))

                            Dim valor14 As String = filas.ItemArray(14).ToString.Trim
                            If valor14 = "" Then Continue For
                            valor14 = CType(valor14, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "N", valor14.Replace(".", "").Replace(",", "."))

                            Dim valor15 As String = filas.ItemArray(15).ToString.Trim
                            If valor15 = "" Then Continue For
                            valor15 = CType(valor15, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "O", valor15.Replace(".", "").Replace(",", "."))

                            Dim valor16 As String = filas.ItemArray(16).ToString.Trim
                            If valor16 = "" Then Continue For
                            valor16 = CType(valor16, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "P", valor16.Replace(".", "").Replace(",", "."))

                            Dim valor17 As String = filas.ItemArray(17).ToString.Trim
                            If valor17 = "" Then Continue For
                            valor17 = CType(valor17, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "Q", valor17.Replace(".", "").Replace(",", "."))

                            Dim valor18 As String = filas.ItemArray(18).ToString.Trim
                            If valor18 = "" Then Continue For
                            valor18 = CType(valor18, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "R", valor18.Replace(".", "").Replace(",", "."))

                            Dim valor19 As String = filas.ItemArray(19).ToString.Trim
                            If valor19 = "" Then Continue For
                            valor19 = CType(valor19, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "S", valor19.Replace(".", "").Replace(",", "."))

                            ' Reading index 20 needs the used range to span at least 21 columns.
                            ' On a narrower sheet, a row whose earlier cells are all filled raises
                            ' an exception at the first missing column.
                            Dim valor20 As String = filas.ItemArray(20).ToString.Trim
                            If valor20 = "" Then Continue For
                            valor20 = CType(valor20, Decimal).ToString("N2")
                            returnId = faixaSalarialDetailsBusiness.UpdateFaixa(sequencialSI.PadLeft(2, "0"c) & "T", valor20.Replace(".", "").Replace(",", "."))
                            'fim

                    End Select
                Next

                ' This point is reached only when every row went through without an exception. The
                ' cursor is restored and the bar cleared for the next run.
                Me.Cursor = Cursors.Arrow
                MsgBox("Manutenção concluída com sucesso!", MsgBoxStyle.Information)
                progressBar.Value = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only fills the path text box. Nothing is read from the file until the generate button is
    ''' pressed.
    ''' </summary>
    Private Sub buscarCaminhoButton_Click(sender As System.Object, e As System.EventArgs) Handles buscarCaminhoButton.Click

        Try
            Dim openFileDialog1 As New OpenFileDialog()

            openFileDialog1.Multiselect = False
            openFileDialog1.Title = "Selecionar Planilha"
            openFileDialog1.InitialDirectory = "C:\"
            ' There is a single filter entry covering both .xls and .xlsx, so the picker lists
            ' only Excel workbooks.
            openFileDialog1.Filter = "(*.xls, *.xlsx)|*.xls;*.xlsx"
            openFileDialog1.CheckFileExists = True
            openFileDialog1.CheckPathExists = True
            openFileDialog1.FilterIndex = 2
            openFileDialog1.RestoreDirectory = True
            openFileDialog1.ReadOnlyChecked = True
            openFileDialog1.ShowReadOnly = True

            ' Cancelling the dialog leaves any earlier path in the text box unchanged.
            Dim dlgResult As DialogResult = openFileDialog1.ShowDialog()
            If (dlgResult = Windows.Forms.DialogResult.OK) Then
                Dim mySelectedFile As New IO.FileInfo(openFileDialog1.FileName)
                caminhoTextBox.Text = openFileDialog1.FileName
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts its own Excel instance to list sheet names in workbook order. If opening or listing
    ''' fails, it shows the error and returns Nothing.
    ''' </summary>
    Private Function GetExcelSheetNames(ByVal excelFile As String) As String()
        Dim objExcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim objBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim objSheets As Microsoft.Office.Interop.Excel.Sheets = Nothing
        Dim sheets As New List(Of String)()

        Try
            objExcel = New Microsoft.Office.Interop.Excel.Application
            ' Opens with default arguments in a new, separate Excel instance, so each call pays
            ' the cost of starting Excel.
            objBook = CType(objExcel.Workbooks.Open(excelFile), Microsoft.Office.Interop.Excel.Workbook)
            objSheets = objBook.Sheets
            ' Each entry is cast to Worksheet. A chart sheet in the workbook makes the cast throw,
            ' which goes to the Catch and returns Nothing.
            For Each sheet As Microsoft.Office.Interop.Excel.Worksheet In objSheets
                sheets.Add(sheet.Name)
            Next
            Return sheets.ToArray()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        Finally
            If objBook IsNot Nothing Then
                objBook.Close(False)
                If Marshal.IsComObject(objBook) Then Marshal.ReleaseComObject(objBook)
            End If
            If objExcel IsNot Nothing Then
                objExcel.Quit()
                If Marshal.IsComObject(objExcel) Then Marshal.ReleaseComObject(objExcel)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Copies the sheet into a DataTable with columns Col1..ColN, holding raw cell values. It
    ''' reports progress first per column, then per row, on the bar passed in. If reading fails, it
    ''' shows the error and returns Nothing.
    ''' </summary>
    Private Function ReadExcelFile(ByVal sheetName As String, ByVal excelFile As String, ByVal barraProgresso As Windows.Forms.ProgressBar) As DataTable
        Dim objExcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim objBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim objWorksheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim dt As New DataTable()

        Try
            ' Excel is started again here instead of reusing the instance from GetExcelSheetNames,
            ' which has already quit by this point.
            objExcel = New Microsoft.Office.Interop.Excel.Application
            objBook = objExcel.Workbooks.Open(excelFile)
            ' The sheet is looked up by the name GetExcelSheetNames returned. A name that no
            ' longer matches raises an exception, which is reported and returns Nothing.
            objWorksheet = CType(objBook.Sheets(sheetName), Excel.Worksheet)

            barraProgresso.Value = 0
            ' Cells are addressed from A1 using the used range's counts. The table lines up with
            ' the sheet when the used range starts at A1. For example, a used range of C3:E10
            ' gives 3 columns and 8 rows, read from A1:C8.
            barraProgresso.Maximum = objWorksheet.UsedRange.Columns.Count
            For intColumn As Integer = 1 To objWorksheet.UsedRange.Columns.Count
                barraProgresso.Value += 1
                Windows.Forms.Application.DoEvents()
                ' Columns added by name alone are string columns, so every cell value is stored as
                ' text. The import handler then re-parses that text as a Decimal.
                dt.Columns.Add("Col" & intColumn)
            Next

            ' The same bar now restarts for the row phase, so it fills twice during one read.
            barraProgresso.Value = 0
            barraProgresso.Maximum = objWorksheet.UsedRange.Rows.Count
            For intRows As Integer = 1 To objWorksheet.UsedRange.Rows.Count
                barraProgresso.Value += 1
                Windows.Forms.Application.DoEvents()
                Dim dr As DataRow = dt.NewRow()
                For intColumn As Integer = 1 To objWorksheet.UsedRange.Columns.Count
                    ' Each Cells access is a separate call into Excel. An empty cell's value comes
                    ' back as Nothing and later reads as an empty string.
                    dr("Col" & intColumn) = objWorksheet.Cells(intRows, intColumn).Value
                Next
                dt.Rows.Add(dr)
            Next

            Return dt
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        Finally
            ' Same cleanup as GetExcelSheetNames. It runs on both success and failure, closing
            ' without saving, quitting, and then releasing the COM objects.
            If objBook IsNot Nothing Then
                objBook.Close(False)
                If Marshal.IsComObject(objBook) Then Marshal.ReleaseComObject(objBook)
            End If
            If objExcel IsNot Nothing Then
                objExcel.Quit()
                If Marshal.IsComObject(objExcel) Then Marshal.ReleaseComObject(objExcel)
            End If
        End Try
    End Function

End Class

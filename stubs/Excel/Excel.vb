' Stands in for Microsoft.Office.Interop.Excel (Microsoft Excel's COM interop, early bound). There
' is no Excel here: the same objects read and write real .xlsx files through ClosedXML.
Imports System.Globalization
Imports System.IO
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Public Enum Constants
        xlLeft = -4131
        xlRight = -4152
    End Enum

    Public Enum XlFileFormat
        xlOpenXMLWorkbook = 51
        xlExcel8 = 56
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
    End Enum

    Public Enum XlSaveConflictResolution
        xlUserResolution = 1
    End Enum

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks()
        ''' <summary>
        ''' DisplayAlerts and Visible are only stored and nothing here reads them, whereas Excel
        ''' uses them for its prompts and its window.
        ''' </summary>
        Public Property DisplayAlerts As Boolean = True
        Public Property Visible As Boolean

        Public Sub Quit()
            ' Closing discards unsaved changes with no prompt, unlike Excel's Quit, which asks
            ' when DisplayAlerts is True.
            Workbooks.Close()
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly _open As New List(Of Workbook)

        Public Function Open(Filename As String) As Workbook
            Return Keep(New Workbook(New XLWorkbook(Filename)))
        End Function

        ''' <summary>A new workbook with one empty sheet.</summary>
        Public Function Add() As Workbook
            Dim wb As New XLWorkbook()
            wb.Worksheets.Add("Planilha1")
            Return Keep(New Workbook(wb))
        End Function

        Private Function Keep(wb As Workbook) As Workbook
            _open.Add(wb)
            Return wb
        End Function

        Public Sub Close()
            For Each wb In _open
                wb.Close()
            Next
            _open.Clear()
        End Sub
    End Class

    Public Class Workbook
        Friend ReadOnly Book As XLWorkbook
        Friend Active As IXLWorksheet

        Friend Sub New(book As XLWorkbook)
            Me.Book = book
            Active = book.Worksheets.First()
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return New Sheets(Me)
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return New Sheets(Me)
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return New Worksheet(Active)
            End Get
        End Property

        ''' <summary>Writes the workbook as .xlsx (also when another format is asked for).</summary>
        Public Sub SaveAs(Filename As Object, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing,
                          Optional WriteResPassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing,
                          Optional CreateBackup As Object = Nothing, Optional AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange,
                          Optional ConflictResolution As Object = Nothing, Optional AddToMru As Object = Nothing,
                          Optional TextCodepage As Object = Nothing, Optional TextVisualLayout As Object = Nothing, Optional Local As Object = Nothing)
            ' Mono (MONO_IOMAP=drive) creates C:\x\y.xlsx only where the folder also stands as C:/x,
            ' which the program's own CreateDirectory("C:\x") does not make.
            Dim pasta = Path.GetDirectoryName(CStr(Filename).Replace("\"c, "/"c))
            ' The folder is created when it is missing, whereas Excel's SaveAs fails on a folder
            ' that does not exist.
            If pasta <> "" Then Directory.CreateDirectory(pasta)
            ' FileMode.Create overwrites an existing file with no prompt, whatever DisplayAlerts
            ' holds.
            Using fs As New FileStream(CStr(Filename), FileMode.Create)
                Book.SaveAs(fs)
            End Using
        End Sub

        Public Sub Close(Optional SaveChanges As Object = Nothing)
            ' SaveChanges is ignored and nothing is saved, unlike Excel, which saves when it is
            ' True.
            Book.Dispose()
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable
        Private ReadOnly _wb As Workbook

        Friend Sub New(wb As Workbook)
            _wb = wb
        End Sub

        ''' <summary>The sheet of that name or 1-based position.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                If TypeOf Index Is String Then Return New Worksheet(_wb.Book.Worksheet(CStr(Index)))
                Return New Worksheet(_wb.Book.Worksheet(CInt(Index)))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _wb.Book.Worksheets.Count
            End Get
        End Property

        ''' <summary>A new sheet before the active one, which it becomes.</summary>
        Public Function Add() As Object
            Dim n = _wb.Book.Worksheets.Count + 1
            While _wb.Book.Worksheets.Contains("Planilha" & n)
                n += 1
            End While
            _wb.Active = _wb.Book.Worksheets.Add("Planilha" & n, _wb.Active.Position)
            Return New Worksheet(_wb.Active)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _wb.Book.Worksheets.Select(Function(s) New Worksheet(s)).GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Sheet As IXLWorksheet

        Public Sub New()
        End Sub

        Friend Sub New(sheet As IXLWorksheet)
            Me.Sheet = sheet
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Sheet.Name
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Sheet, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Sheet, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, Range.Part.Columns)
            End Get
        End Property

        ''' <summary>From the first to the last used cell (A1 on an empty sheet).</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                Dim u = Sheet.RangeUsed()
                If u Is Nothing Then Return New Range(Sheet, 1, 1, 1, 1)
                Return New Range(Sheet, u.FirstRow().RowNumber(), u.FirstColumn().ColumnNumber(), u.LastRow().RowNumber(), u.LastColumn().ColumnNumber())
            End Get
        End Property
    End Class

    Public Class Range
        Friend Enum Part
            Cells
            Rows
            Columns
        End Enum

        Private ReadOnly _ws As IXLWorksheet
        Private ReadOnly _r1, _c1, _r2, _c2 As Integer
        Private ReadOnly _part As Part

        Friend Sub New(ws As IXLWorksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer, Optional part As Part = Part.Cells)
            _ws = ws
            _r1 = r1 : _c1 = c1 : _r2 = r2 : _c2 = c2
            _part = part
        End Sub

        Private ReadOnly Property First As IXLCell
            Get
                Return _ws.Cell(_r1, _c1)
            End Get
        End Property

        ''' <summary>The cell at row and column (1-based) inside this range; setting it sets its value.</summary>
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Dim r = _r1 + CInt(RowIndex) - 1, c = _c1 + CInt(If(ColumnIndex, 1)) - 1
                Return New Range(_ws, r, c, r, c)
            End Get
            Set(value As Object)
                CType(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(_ws, _r1, _c1, _r2, _c2, Part.Rows)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(_ws, _r1, _c1, _r2, _c2, Part.Columns)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                If _part = Part.Rows Then Return _r2 - _r1 + 1
                If _part = Part.Columns Then Return _c2 - _c1 + 1
                Return (_r2 - _r1 + 1) * (_c2 - _c1 + 1)
            End Get
        End Property

        ''' <summary>The first cell's value as Excel gives it: Double, String, Date, Boolean or Nothing.</summary>
        Public Property Value As Object
            Get
                ' Only the first cell is read, even for a multi-cell range, where Excel returns a
                ' two-dimensional array of values.
                Dim v = First.Value
                Select Case v.Type
                    Case XLDataType.Blank : Return Nothing
                    Case XLDataType.Boolean : Return v.GetBoolean()
                    Case XLDataType.Number : Return v.GetNumber()
                    Case XLDataType.DateTime : Return v.GetDateTime()
                    Case Else : Return v.ToString()
                End Select
            End Get
            Set(value As Object)
                ' Like typing into Excel, a string that reads as a plain number is stored as one.
                Dim d As Double
                If TypeOf value Is String AndAlso Double.TryParse(CStr(value), NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, d) Then value = d
                If TypeOf value Is Decimal Then value = CDbl(value)
                _ws.Range(_r1, _c1, _r2, _c2).Value = XLCellValue.FromObject(value, CultureInfo.InvariantCulture)
            End Set
        End Property

        Public WriteOnly Property HorizontalAlignment As Object
            Set(value As Object)
                ' Any value other than xlRight gives left alignment, whereas Excel also accepts
                ' centre and other alignments.
                _ws.Range(_r1, _c1, _r2, _c2).Style.Alignment.Horizontal = If(CInt(value) = Constants.xlRight, XLAlignmentHorizontalValues.Right, XLAlignmentHorizontalValues.Left)
            End Set
        End Property

        ''' <summary>Fits the used columns' widths to their contents.</summary>
        Public Sub AutoFit()
            ' Every used column of the sheet is fitted, whatever this range covers, whereas Excel
            ' fits only this range's columns or rows.
            _ws.ColumnsUsed().AdjustToContents()
        End Sub
    End Class

End Namespace

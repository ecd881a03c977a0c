' Stands in for Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6 (Visual Basic Power
' Packs, VB6 Printer compatibility). There is no printer here: the Printer keeps each text it is
' given at its position, and EndDoc appends the document as plain text, one line per printed line
' with each text at its column (120-twip characters), a form feed after each page, to the file
' named by the environment variable FOLHA_PRINTER_FILE (default: FolhaPrinter.txt in the temp
' folder). Printers holds one such printer, named by FOLHA_PRINTER_NAME (default: empty).
Imports System.IO
Imports System.Text

Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

    Public Enum PrinterObjectConstants
        vbCharacters = 4
    End Enum

    Public Module PrinterModule
        ''' <summary>The printers that can be chosen: one file printer.</summary>
        Public ReadOnly Property Printers As Printer()
            Get
                Return {New Printer()}
            End Get
        End Property
    End Module

    Public Class Printer
        ' Page number, line (240 twips), column (120 twips) and text of everything printed.
        Private ReadOnly _items As New List(Of Tuple(Of Integer, Double, Double, String))
        Private _page As Integer
        Public Property DeviceName As String = If(Environment.GetEnvironmentVariable("FOLHA_PRINTER_NAME"), "")
        Public Property CurrentX As Single
        Public Property CurrentY As Single
        Public Property ScaleMode As Short = 1
        Public Property Font As Font
        Public Property FontBold As Boolean
        Public Property PaperSize As Short = 1

        ' Twips per unit across and down: vbCharacters or twips.
        Private ReadOnly Property UnitX As Double
            Get
                Return If(ScaleMode = PrinterObjectConstants.vbCharacters, 120, 1)
            End Get
        End Property

        Private ReadOnly Property UnitY As Double
            Get
                Return If(ScaleMode = PrinterObjectConstants.vbCharacters, 240, 1)
            End Get
        End Property

        ''' <summary>Printable width of a Letter sheet (8 inches) in the current scale.</summary>
        Public ReadOnly Property ScaleWidth As Single
            Get
                Return CSng(11520 / UnitX)
            End Get
        End Property

        ''' <summary>Prints the text at CurrentX/CurrentY, then moves to the start of the next line.</summary>
        Public Sub Print(text As Object)
            _items.Add(Tuple.Create(_page, CurrentY * UnitY / 240, CurrentX * UnitX / 120, CStr(text)))
            CurrentX = 0
            CurrentY = CSng(CurrentY + 240 / UnitY)
        End Sub

        Public Sub NewPage()
            _page += 1
            CurrentX = 0
            CurrentY = 0
        End Sub

        ''' <summary>Ends the document: appends its text to the printer file and starts afresh.</summary>
        Public Sub EndDoc()
            If _items.Count = 0 Then Return
            Dim sb As New StringBuilder()
            For Each page In _items.GroupBy(Function(i) i.Item1).OrderBy(Function(g) g.Key)
                Dim lineNo = -1
                For Each row In page.GroupBy(Function(i) i.Item2).OrderBy(Function(g) g.Key)
                    ' Distinct positions never share a line; a gap keeps its blank lines.
                    lineNo += 1
                    While lineNo < Math.Floor(row.Key)
                        sb.AppendLine()
                        lineNo += 1
                    End While
                    Dim line As New StringBuilder()
                    For Each it In row.OrderBy(Function(i) i.Item3)
                        Dim col = CInt(Math.Max(0, Math.Round(it.Item3)))
                        If line.Length > col Then line.Append(" "c) Else line.Append(" "c, col - line.Length)
                        line.Append(it.Item4)
                    Next
                    sb.AppendLine(line.ToString())
                Next
                sb.Append(ChrW(12)).AppendLine()
            Next
            Dim file = Environment.GetEnvironmentVariable("FOLHA_PRINTER_FILE")
            If String.IsNullOrEmpty(file) Then file = Path.Combine(Path.GetTempPath(), "FolhaPrinter.txt")
            IO.File.AppendAllText(file, sb.ToString(), New UTF8Encoding(False))
            _items.Clear()
            _page = 0
            CurrentX = 0
            CurrentY = 0
        End Sub
    End Class

End Namespace

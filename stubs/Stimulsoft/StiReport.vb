' Stands in for Stimulsoft Reports (Stimulsoft.Report.StiReport and Stimulsoft.Base). There is no
' report engine or layout (.mrt) here: the report keeps what the program gives it (registered data,
' variables, components found by name) and Show lists it as plain text in a window. When the
' environment variable FOLHA_REPORT_DIR is set, Show writes that text to
' <FOLHA_REPORT_DIR>/<layout file name>.txt instead and returns at once.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Dictionary

Namespace Stimulsoft.Report

    Public Class StiReport
        Private ReadOnly _components As New System.Collections.Generic.Dictionary(Of String, StiComponent)
        Public ReadOnly Property Dictionary As New StiDictionary()
        ''' <summary>The data registered with RegData, by name, in order.</summary>
        Public ReadOnly Property DataStore As New System.Collections.Generic.Dictionary(Of String, Object)
        Public ReadOnly Property RenderedPages As New StiPagesCollection()
        Public Property ReportFile As String = ""
        Public Property NeedsCompiling As Boolean = True
        Public Property IsRendered As Boolean

        ''' <summary>The layout file's name without folder and extension.</summary>
        Public ReadOnly Property ReportName As String
            Get
                Return Path.GetFileNameWithoutExtension(ReportFile.Split("\"c, "/"c).Last())
            End Get
        End Property

        Public ReadOnly Property CompiledReport As StiReport
            Get
                Return Me
            End Get
        End Property

        ''' <summary>Keeps the layout path; the file itself is not read (and need not exist).</summary>
        Public Sub Load(path As String)
            ReportFile = path
        End Sub

        Public Sub RegData(name As String, data As Object)
            DataStore(name) = data
        End Sub

        ''' <summary>
        ''' The component of that name, made on first ask. Without the layout its kind is taken from
        ''' the name as Stimulsoft names them: "GroupHeaderBand…", "GroupFooterBand…", other
        ''' "…Band…" names are bands, anything else is a text.
        ''' </summary>
        Public Function GetComponentByName(name As String) As StiComponent
            Dim c As StiComponent = Nothing
            If Not _components.TryGetValue(name, c) Then
                If name.Contains("GroupHeaderBand") Then
                    c = New StiGroupHeaderBand()
                ElseIf name.Contains("GroupFooterBand") Then
                    c = New StiGroupFooterBand()
                ElseIf name.Contains("Band") Then
                    c = New StiComponent()
                Else
                    c = New StiText()
                End If
                c.Name = name
                _components(name) = c
            End If
            Return c
        End Function

        Public Sub Compile()
            NeedsCompiling = False
        End Sub

        ''' <summary>Renders one page holding the listing of this report.</summary>
        Public Sub Render(Optional showProgress As Boolean = True)
            RenderedPages.Clear()
            RenderedPages.Add(New StiPage With {.Report = Me, .Source = Me, .Text = Listing()})
            IsRendered = True
        End Sub

        Public Sub Design()
            Show(True)
        End Sub

        Public Sub Show()
            Show(False)
        End Sub

        Public Sub Show(dialogWindow As Boolean)
            Dim text = Listing()
            Dim dir = Environment.GetEnvironmentVariable("FOLHA_REPORT_DIR")
            If Not String.IsNullOrEmpty(dir) Then
                Directory.CreateDirectory(dir)
                File.WriteAllText(Path.Combine(dir, If(ReportName = "", "StiReport", ReportName) & ".txt"), text, New UTF8Encoding(False))
                Return
            End If
            Dim f As New Form With {.Text = "Relatório " & ReportName, .Size = New Size(900, 600), .StartPosition = FormStartPosition.CenterScreen}
            f.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False, .ScrollBars = ScrollBars.Both,
                           .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9), .Text = text.Replace(vbLf, vbCrLf)})
            If dialogWindow Then
                f.ShowDialog()
                f.Dispose()
            Else
                f.Show()
            End If
        End Sub

        ''' <summary>What the report would print: name, variables, texts set, each data source's rows.</summary>
        Public Function Listing() As String
            Dim sb As New StringBuilder()
            sb.Append("Relatório: ").Append(ReportName).Append(" (").Append(ReportFile).Append(")").Append(vbLf)
            For Each v In Dictionary.Variables
                sb.Append("Variável ").Append(v.Name).Append(" = ").Append(Convert.ToString(v.Value)).Append(vbLf)
            Next
            For Each c In _components.Values.OfType(Of StiSimpleText)()
                sb.Append("Texto ").Append(c.Name).Append(" = ").Append(c.Text.Value).Append(vbLf)
            Next
            For Each d In DataStore
                Dim rows = If(TypeOf d.Value Is IListSource, CType(d.Value, IListSource).GetList(), d.Value)
                Dim items = If(TypeOf rows Is IEnumerable AndAlso Not TypeOf rows Is String, CType(rows, IEnumerable).Cast(Of Object)().ToList(), New List(Of Object) From {rows})
                items.RemoveAll(Function(i) i Is Nothing)
                sb.Append("Dados ").Append(d.Key).Append(" (").Append(items.Count).Append(" linhas)").Append(vbLf)
                Dim props As PropertyDescriptorCollection = Nothing
                For Each item In items
                    If props Is Nothing Then
                        props = TypeDescriptor.GetProperties(item)
                        sb.Append(String.Join(" | ", props.Cast(Of PropertyDescriptor).Select(Function(p) p.Name))).Append(vbLf)
                    End If
                    sb.Append(String.Join(" | ", props.Cast(Of PropertyDescriptor).Select(Function(p) Convert.ToString(p.GetValue(item))))).Append(vbLf)
                Next
            Next
            For Each p In RenderedPages.Where(Function(x) x.Source IsNot Me)
                sb.Append("Página").Append(vbLf).Append(p.Text)
            Next
            Return sb.ToString()
        End Function
    End Class

End Namespace

Namespace Stimulsoft.Base

    Public Class StiExceptionProvider
        Public Shared Sub Show(e As Exception, rethrow As Boolean)
            MessageBox.Show(e.ToString(), "Stimulsoft")
        End Sub
    End Class

End Namespace

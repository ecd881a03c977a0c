' Stands in for Stimulsoft Reports (Stimulsoft.Report.Components): the report components the
' program finds by name and changes before showing a report (texts, group bands, pages).
Namespace Stimulsoft.Report.Components

    Public Class StiComponent
        Public Property Name As String
        Public Property Enabled As Boolean = True
    End Class

    Public Class StiExpression
        Public Property Value As String
    End Class

    Public Class StiGroupConditionExpression
        Inherits StiExpression
    End Class

    Public Class StiSimpleText
        Inherits StiComponent
        Public Property Text As New StiExpression()
    End Class

    Public Class StiText
        Inherits StiSimpleText
    End Class

    Public Class StiGroupHeaderBand
        Inherits StiComponent
        Public Property NewPageBefore As Boolean
        Public Property Condition As New StiGroupConditionExpression()
    End Class

    Public Class StiGroupFooterBand
        Inherits StiComponent
    End Class

    ''' <summary>A rendered page: it keeps the listing of the report that rendered it.</summary>
    Public Class StiPage
        Inherits StiComponent
        Public Property Report As StiReport
        Public Property Guid As String
        Friend Source As StiReport
        Friend Text As String

        Public Sub NewGuid()
            Guid = System.Guid.NewGuid().ToString("N")
        End Sub
    End Class

    Public Class StiPagesCollection
        Inherits List(Of StiPage)
    End Class

End Namespace

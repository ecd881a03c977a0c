' Stands in for Stimulsoft Reports (Stimulsoft.Report.Dictionary): a report's variables and
' databases. A variable is created the first time it is asked for, since the layout files that
' declare them are not here.
Namespace Stimulsoft.Report.Dictionary

    Public Class StiVariable
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class StiVariablesCollection
        Inherits List(Of StiVariable)

        Default Public Overloads ReadOnly Property Item(name As String) As StiVariable
            Get
                Dim v = Find(Function(x) x.Name = name)
                If v Is Nothing Then
                    v = New StiVariable With {.Name = name}
                    Add(v)
                End If
                Return v
            End Get
        End Property
    End Class

    ''' <summary>The layout's own connections; the registered data (RegData) is kept apart.</summary>
    Public Class StiDatabaseCollection
        Inherits List(Of Object)
    End Class

    Public Class StiDictionary
        Public ReadOnly Property Variables As New StiVariablesCollection()
        Public ReadOnly Property Databases As New StiDatabaseCollection()
    End Class

End Namespace

''' <summary>
''' Wraps a single String property and has no behaviour.
''' </summary>
Public Class Homologacao
    Public Property Homologacao As String

End Class

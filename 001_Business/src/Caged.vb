''' <summary>
''' Carries only one settable string, PorteEstabelecimento; nothing else is stored.
''' </summary>
Public Class Caged
    Public Property PorteEstabelecimento As String
End Class

''' <summary>
''' String Codigo with Cidade and Estado text, and no lookup logic.
''' </summary>
Public Class CidadesIBGE

    Public Property Codigo As String
    Public Property Cidade As String
    Public Property Estado As String

End Class

''' <summary>
''' Plain data holder whose month and year values are strings, unchecked for range.
''' </summary>
Public Class FourPrev
    Public Property ID As Integer
    Public Property MesInicial As String
    Public Property AnoInicial As String
    Public Property MesFinal As String
    Public Property AnoFinal As String
    Public Property Destino As String
End Class

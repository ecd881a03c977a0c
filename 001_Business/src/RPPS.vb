''' <summary>
''' Stores an ID, start and end month and year as strings, and a destination.
''' </summary>
Public Class RPPS

    Public Property ID As Integer
    Public Property MesInicial As String
    Public Property AnoInicial As String
    Public Property MesFinal As String
    Public Property AnoFinal As String
    Public Property Destino As String

End Class

''' <summary>
''' Per Chapa record whose optional DataIni and DataFim are not checked for order, plus Lei191 and
''' Lei.
''' </summary>
Public Class TempoCovid
    Public Property Chapa As Integer
    Public Property Lei191 As Integer
    Public Property DataIni As Date?
    Public Property DataFim As Date?
    Public Property Lei As String
End Class

''' <summary>
''' Time is split into Horas and Minutos integers; a Nothing DataLancamento means no date is set.
''' </summary>
Public Class BancoHoras
    Public Property ID As Integer
    Public Property Chapa As Integer
    Public Property Horas As Integer
    Public Property Minutos As Integer
    Public Property DataLancamento As Date?
    Public Property Nome As String

End Class

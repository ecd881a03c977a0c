''' <summary>
''' Data holder with no logic; Emitente, TipoCat, Empregador, Acidentado and DataAcidente are
''' nullable, and HoraAcidente keeps the hour as text, apart from the date.
''' </summary>
Public Class AtestadoMedico
    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property Emitente As Integer?
    Public Property TipoCat As Integer?
    Public Property Empregador As Integer?
    Public Property Acidentado As Integer?
    Public Property DataAcidente As DateTime?
    Public Property HoraAcidente As String
End Class

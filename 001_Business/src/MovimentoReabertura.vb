''' <summary>
''' Records one reopening of a movement, with its reason, user and machine. Data is text, while
''' DataHora is a non-nullable DateTime.
''' </summary>
Public Class MovimentoReabertura
    Public Property Id As String
    Public Property IDMovimento As String
    Public Property Data As String
    Public Property Motivo As String
    Public Property Usuario As String
    Public Property Maquina As String
    Public Property DataHora As DateTime

End Class

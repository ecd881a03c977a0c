''' <summary>
''' Holds three path strings plus the data_hora, maquina and usuario values, with no logic.
''' </summary>
Public Class Backup
    Public Property CaminhoServidor As String

    Public Property CaminhoCompartilhado As String
    Public Property CaminhoLocal As String
    Public Property data_hora As DateTime
    Public Property maquina As String
    Public Property usuario As String

End Class

''' <summary>
''' Holds two non-nullable dates and an integer Saldo, with no logic.
''' </summary>
Public Class TbLicencaPremio
    Public Property AquisitivoInicial() As Date
    Public Property AquisitivoFinal() As Date
    Public Property Saldo() As Integer
End Class

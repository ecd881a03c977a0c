''' <summary>
''' Carries one Ano/Mes/Item entry with Valor and Horas; DataInicialAfastamento is nullable, so
''' Nothing means no date.
''' </summary>
Public Class AuxilioDoenca
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property Item As Integer
    Public Property Valor As Decimal
    Public Property Horas As Decimal
    Public Property Movimento As Integer
    Public Property DataInicialAfastamento As Date?
End Class

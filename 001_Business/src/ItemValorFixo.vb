''' <summary>
''' Pairs an Int32 Item with a Decimal Valor, which avoids binary floating-point rounding.
''' </summary>
Public Class ItemValorFixo
    Public Property Item As Int32
    Public Property Valor As Decimal
End Class

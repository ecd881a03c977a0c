''' <summary>
''' Three nullable decimals, each Nothing until set rather than zero.
''' </summary>
Public Class SefipParametros
    Public Property Reajuste As Decimal?
    Public Property ReajusteFGTS As Decimal?
    Public Property ReajusteRPPS As Decimal?
End Class

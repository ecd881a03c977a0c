''' <summary>
''' A data holder that pairs each String Horas property with a Decimal Valor property.
''' DiferencaHoras and DiferencaValor are not computed here, so whoever fills the object must set
''' them.
''' </summary>
Public Class ImprimirCompara

    Public Property Codigo As Integer

    Public Property Nome As String

    Public Property Item As Integer

    Public Property Descricao As String

    Public Property HorasAtual As String

    Public Property ValorAtual As Decimal

    Public Property HorasAnterior As String

    Public Property ValorAnterior As Decimal

    Public Property HorasAntePenultimo As String

    Public Property ValorAntePenultimo As Decimal

    Public Property DiferencaHoras As String

    Public Property DiferencaValor As Decimal

End Class

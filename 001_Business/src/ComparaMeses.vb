''' <summary>
''' Holds one row comparing hours and values across three periods (current, previous and the one
''' before), plus their differences. Every figure is a String rather than a number, so no arithmetic
''' happens here.
''' </summary>
Public Class ComparaMeses

    Public Property Codigo As Integer
    Public Property Nome As String
    Public Property Item As Integer
    Public Property Descricao As String
    Public Property HorasAtual As String
    Public Property ValorAtual As String
    Public Property HorasAnterior As String
    Public Property ValorAnterior As String
    Public Property HorasAntePenultimo As String
    Public Property ValorAntePenultimo As String
    ''' <summary>
    ''' The differences are stored as given and are not computed from the other properties.
    ''' </summary>
    Public Property DiferencaHoras As String
    Public Property DiferencaValor As String

End Class

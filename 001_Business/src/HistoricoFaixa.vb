''' <summary>
''' Holds one salary band history entry; the start date is a Date, but the end date is text.
''' </summary>
Public Class HistoricoFaixa
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property Historico As String
    Public Property FaixaSalarial As String
    Public Property Valor As Decimal
    Public Property DataIni As Date
    Public Property DataFim As String

End Class

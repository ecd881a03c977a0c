''' <summary>
''' Pairs a non-nullable Date with its text description, nothing more.
''' </summary>
Public Class Feriado
    Public Property DataFeriado As Date
    Public Property Descricao As String
End Class

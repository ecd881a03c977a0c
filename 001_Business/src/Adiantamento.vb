''' <summary>
''' Holds one row of fields, and every value is a String, amounts included.
''' </summary>
Public Class Adiantamento
    Property Codigo As String
    Property Nome As String
    Property Adianta As String
    Property Digito As String
    Property Liquido As String
    Property ValorAdiantado As String
End Class

''' <summary>
''' Carries a Boolean flag and a String date with no logic, so the date is never parsed.
''' </summary>
Public Class ControleFeriasVerificacao
    Public Property Verificado As Boolean
    Public Property DataVerificacao As String

End Class

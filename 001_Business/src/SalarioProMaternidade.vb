''' <summary>
''' Extends AuxilioDoenca with one optional DataRetorno, Nothing when not set.
''' </summary>
Public Class SalarioProMaternidade
    Inherits AuxilioDoenca
    Public Property DataRetorno As Date?
End Class

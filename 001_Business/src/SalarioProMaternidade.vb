Public Class SalarioProMaternidade
    Inherits AuxilioDoenca
End Class

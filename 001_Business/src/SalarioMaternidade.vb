''' <summary>
''' Extends AuxilioDoenca with CodigoTabela and MesAno, both plain strings.
''' </summary>
Public Class SalarioMaternidade
    Inherits AuxilioDoenca
    Public Property CodigoTabela As String
    Public Property MesAno As String
End Class

Public Class Calculo
    Inherits AuxilioDoenca
    Public Property CodigoTabela As String
    Public Property Funcionario As Integer
    Public Property mantemcalculo As String
    Public Property FaixaIRRF As String
    Public Property MesAno As String
    Public Property Nome As String
    Public Property Codigo As Integer
End Class

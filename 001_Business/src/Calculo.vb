''' <summary>
''' Extends AuxilioDoenca with calculation fields. CalculoBusiness fills it through Dapper by
''' matching column aliases to property names.
''' </summary>
Public Class Calculo
    Inherits AuxilioDoenca
    Public Property CodigoTabela As String
    Public Property Funcionario As String
    Public Property mantemcalculo As String
    Public Property FaixaIRRF As String
    Public Property MesAno As String
    Public Property Nome As String
    Public Property Codigo As Integer
    Public Property CodigoItem As Integer
    Public Property [Date] As Date?
End Class

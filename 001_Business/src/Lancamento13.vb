''' <summary>
''' Holds data only; Horas and Valor are Decimal, avoiding floating-point rounding.
''' </summary>
Public Class Lancamento13
    Public Property Funcionario As Integer
    Public Property Item As Integer
    Public Property Horas As Decimal
    Public Property Valor As Decimal
    Public Property CodigoTabela As String
End Class

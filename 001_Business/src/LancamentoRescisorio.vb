''' <summary>
''' Plain holder pairing an employee and an item with hours, amount and table code.
''' </summary>
Public Class LancamentoRescisorio

    Public Property Funcionario As Integer
    Public Property Item As Integer
    Public Property Horas As Decimal
    Public Property Valor As Decimal
    Public Property CodigoTabela As String
End Class

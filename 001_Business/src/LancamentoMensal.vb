Public Class LancamentoMensal
    Public Property Funcionario As Integer

    Public Property Item As Integer

    Public Property Horas As Decimal

    Public Property Valor As Decimal

    Public Property CodigoTabela As String

    ''' <summary>
    ''' Nullable, so Movimento may be Nothing; Horas and Valor default to zero.
    ''' </summary>
    Public Property Movimento As Integer?
End Class

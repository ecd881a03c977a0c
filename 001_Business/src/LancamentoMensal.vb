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

    ''' <summary>Rows of AFTAI10 are the variable entries ("V"); the calculation matches them by this.</summary>
    Public Property TipoLancamento As String = "V"
    ''' <summary>1 (Lancamento.MONETARIO.SIM) when the entry carries an amount, 0 when it only carries hours.</summary>
    Public ReadOnly Property Monetario As Integer
        Get
            Return If(Valor <> 0, 1, 0)
        End Get
    End Property
End Class

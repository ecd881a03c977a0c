''' <summary>
''' QuantidadeAdicionais is derived, not stored: it sums the three QuantidadeLei counts, so counts
''' of 2, 1 and 0 give 3. The current period's bounds are nullable.
''' </summary>
Public Class ResultadoAdicionalTorrorix

    Public Property QuantidadeLei1 As Integer
    Public Property QuantidadeLei2 As Integer
    Public Property QuantidadeLei3 As Integer

    Public ReadOnly Property QuantidadeAdicionais As Integer
        Get
            Return QuantidadeLei1 + QuantidadeLei2 + QuantidadeLei3
        End Get
    End Property


    Public Property InicioPeriodoAtual As Date?
    Public Property FimPeriodoAtual As Date?
    Public Property ParcelaAtual As Integer
End Class

Imports Business
Imports Xunit

''' <summary>
''' xUnit does not run tests in the same collection in parallel, which matters because these tests
''' change [Shared].Empresa.
''' </summary>
<Collection("Banco")>
Public Class FeriadoTests
    <Fact>
    Public Sub NavegacaoDosFeriadosSegueAData()
        [Shared].Empresa = 95 : [Shared].Firma = 1
        Dim negocio As New FeriadoBusiness
        ' The dates are inserted out of calendar order, so first, last, previous and next must
        ' follow the date, not the insertion order.
        For Each d In {#12/25/2018#, #01/01/2018#, #11/15/2018#}
            Assert.True(negocio.Insert(New Feriado With {.DataFeriado = d, .Descricao = "F" & d.Month}))
        Next
        Assert.Equal(#12/25/2018#, negocio.GetLast().DataFeriado)
        Assert.Equal(#01/01/2018#, negocio.GetFirst().DataFeriado)
        ' Descricao is "F" plus the month, so the holiday before 25/12 is 15/11, which reads
        ' "F11".
        Assert.Equal("F11", negocio.GetPrevious(#12/25/2018#).Descricao)
        Assert.Equal(#11/15/2018#, negocio.GetNext(#01/01/2018#).DataFeriado)
    End Sub

    ''' <summary>Deleting a holiday removes it for the current company only: another company's holiday on that date stays.</summary>
    <Fact>
    Public Sub FeriadoExcluidoSoNaEmpresa()
        ' The same date is inserted for companies 330 and 331.
        For Each empresa In {330, 331}
            [Shared].Empresa = empresa : [Shared].Firma = 1
            Assert.True((New FeriadoBusiness).Insert(New Feriado With {.DataFeriado = #09/07/2019#, .Descricao = "Independência"}))
        Next
        [Shared].Empresa = 330
        Assert.True((New FeriadoBusiness).Delete(New Feriado With {.DataFeriado = #09/07/2019#}))
        ' The delete ran under company 330, which no longer finds the holiday, while company 331's
        ' holiday is still there.
        Assert.Null((New FeriadoBusiness).GetFeriado(#09/07/2019#))
        [Shared].Empresa = 331
        Assert.Equal("Independência", (New FeriadoBusiness).GetFeriado(#09/07/2019#).Descricao)
    End Sub
End Class

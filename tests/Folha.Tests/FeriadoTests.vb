Imports Business
Imports Xunit

<Collection("Banco")>
Public Class FeriadoTests
    <Fact>
    Public Sub NavegacaoDosFeriadosSegueAData()
        [Shared].Empresa = 95 : [Shared].Firma = 1
        Dim negocio As New FeriadoBusiness
        For Each d In {#12/25/2018#, #01/01/2018#, #11/15/2018#}
            Assert.True(negocio.Insert(New Feriado With {.DataFeriado = d, .Descricao = "F" & d.Month}))
        Next
        Assert.Equal(#12/25/2018#, negocio.GetLast().DataFeriado)
        Assert.Equal(#01/01/2018#, negocio.GetFirst().DataFeriado)
        Assert.Equal("F11", negocio.GetPrevious(#12/25/2018#).Descricao)
        Assert.Equal(#11/15/2018#, negocio.GetNext(#01/01/2018#).DataFeriado)
    End Sub
End Class

Imports Business
Imports FolhaPagamento
Imports Xunit

' Kept beside TelasB2Tests.vb (the same test class) by helper e of issue 47, as that file was claimed.
Partial Public Class TelasB2Tests

    ''' <summary>
    ''' SISCAA lines keep their fixed width: a pension or retirement with no date gets a blank date
    ''' and the records after it stay in the file; a description over 40 characters is cut.
    ''' </summary>
    <Fact>
    Public Sub SISCAALinhasMantemRegistrosELargura()
        Using f As New SISCAAForm
            Dim pensoes = f.PensaoSegundaLinha(New List(Of PensaoSISCAA) From {
                New PensaoSISCAA With {.Nome = "Ana Pensionista", .PIS = "1", .NumeroProcesso = "10"},
                New PensaoSISCAA With {.Nome = "Bia Pensionista", .PIS = "2", .DataPensao = #3/1/2024#, .NumeroProcesso = "11"}})
            Assert.Equal(2, pensoes.Count)
            Assert.Equal(113, CStr(pensoes(0)).Length)
            Dim aposentados = f.AposentadoriaSegundaLinha(New List(Of AposentadoriaSISCAA) From {
                New AposentadoriaSISCAA With {.Nome = "Caio Aposentado", .PIS = "3", .RegraAposentadoriaSisCAA = 1, .NumeroProcesso = "12", .NumeroRegistro = "5"},
                New AposentadoriaSISCAA With {.Nome = "Davi Aposentado", .PIS = "4", .DataDemissao = #2/1/2024#, .RegraAposentadoriaSisCAA = 1, .NumeroProcesso = "13", .NumeroRegistro = "6"}})
            Assert.Equal(2, aposentados.Count)
            Dim concurso = f.ConcursoPrimeiraLinha(New List(Of ConcursoPublicoSISCAA) From {
                New ConcursoPublicoSISCAA With {.Exercicio = 2024, .Numero = "1", .Homologado = "01/09/2023", .Descricao = New String("P"c, 50),
                                                .Vagas = 3, .DataInicial = #9/1/2023#, .Elaborador = "Elio", .Responsavel = "Rita"}})
            Assert.Equal(181, CStr(concurso(0)).Length)
        End Using
    End Sub
End Class

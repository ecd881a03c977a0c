Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' Atuarial2021Form, opened with its two launcher buttons' contexts (company 38, 12/2024 and
''' 11/2025): the census query and its seven export files, then the rules the query rests on.
''' </summary>
<Collection("Banco")>
Public Class AtuarialTests
    Implements IDisposable

    ''' <summary>Company 38 at 12/2024 is also where TelasA1Tests expects no census rows.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Removes from each person, contract, dependent, pay, leave and spouse table every company
        ' 38 row with a chapa from 701 to 901, which covers all the people the facts below insert
        ' (701–708, 801, 901). xUnit makes a new instance for each fact and disposes it
        ' afterwards, so each fact finds none of the others' people.
        BancoTeste.Executar({"AFPAI07", "AFPAI08", "AFPAI09", "AFPAI12", "AFPAI99", "TbAtuario"}.Select(Function(t) $"DELETE FROM {t} WHERE CODEMP = 38 AND CHAPA BETWEEN 701 AND 901").ToArray())
        ' Company 310 is wiped whole, but only in the four tables its one fact fills.
        BancoTeste.Executar({"AFPAI01", "AFPAI07", "AFPAI08", "AFPAI09"}.Select(Function(t) $"DELETE FROM {t} WHERE CODEMP = 310").ToArray())
    End Sub

    ''' <summary>Company, firm, function and ceiling rows every census query joins.</summary>
    Private Shared Sub Entidade(ano As Integer, mes As Integer)
        Call New Utils().AlimentaShared(38, 1, ano, mes, "BW", False, 99)
        ' The ceiling of 30000 comes out as "30000,00" at the end of the servant and pensioner
        ' lines. The CGC is exported masked as 12.345.678/0001-95, and IBGE code 3550308 is
        ' exported as "3550308;São Paulo;SP". Function 5 is the "PROFESSOR" the lines show.
        ' TbAudesp is cleared before the insert so that only one row exists for company 38.
        BancoTeste.Executar(
            $"INSERT INTO AFPAI01 (CODEMP, ANO, MES, TetoConstitucional) VALUES (38, {ano}, {mes}, 30000)",
            $"INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CGC, CodigoCidadeIBGE) VALUES (38, 1, {ano}, {mes}, 'PREFEITURA ATUARIAL', '12345678000195', '3550308')",
            $"INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, TipoCargo) VALUES (38, 1, {ano}, {mes}, 5, 'PROFESSOR', 1)",
            "DELETE FROM TbAudesp WHERE CODEMP = 38",
            "INSERT INTO TbAudesp (CODEMP, CODFIRMA, TipoEntidade) VALUES (38, 1, '1')")
    End Sub

    ''' <summary>One person of the period: register, contract (TIPOPREV 2, VINCRAIS 30) and one pay item.</summary>
    Private Shared Sub Pessoa(ano As Integer, mes As Integer, chapa As Integer, nome As String, cpf As String, nasc As String, ativid As Integer, tipmovto As Integer, admissao As String, valor As String, codtab As Integer, Optional extra As String = "", Optional extraValores As String = "")
        ' extra and extraValores are pasted into the AFPAI07 column list and VALUES list, so both
        ' must start with ", " and have the same number of items, e.g. ", DTDEMISSAO, DEMRAIS"
        ' with ", '2020-06-14', 60". valor goes in as SQL text with a dot decimal.
        BancoTeste.Executar(
            $"INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, SEXO, DTNASC, Qualificacao) VALUES (38, 1, {chapa}, 1, '{nome}', '{cpf}', 'F', '{nasc}', 1)",
            $"INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, TIPMOVTO, TIPOPREV, VINCRAIS, CGFUNCAO, DTAADMISSAO{extra}) VALUES (38, 1, {ano}, {mes}, {chapa}, 1, {ativid}, {tipmovto}, 2, 30, 5, '{admissao}'{extraValores})",
            $"INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, CODVENDES, VALVENDES, CodTab) VALUES (38, 1, {ano}, {mes}, 99, {chapa}, 1, {valor}, {codtab})")
    End Sub

    <Fact>
    Public Sub ConsultaEExportaOsSeteArquivosDoCensoComDatas()
        ' One person is inserted for each of the seven census groups, so every grid and file below
        ' holds exactly one row.
        Entidade(2024, 12)
        ' Ana (ATIVID 0, TIPMOVTO 0) is the active servant. Her pay of 4500.75 is exported as
        ' "4500,75".
        Pessoa(2024, 12, 701, "Ana Ativa", "12345678909", "1975-04-20", 0, 0, "2003-08-25", "4500.75", 0)
        ' TIPMOVTO 9 marks Bia as retired. Her 3200.1 is exported with two decimals as "3200,10".
        Pessoa(2024, 12, 702, "Bia Aposentada", "11122233396", "1950-01-22", 0, 9, "1990-03-05", "3200.1", 1)
        ' Cida was dismissed on 2020-06-14 with reason 60. The Single checks show she is in no
        ' grid as her own row: she appears only as Dora's instituidor (703) in the pensioner line.
        Pessoa(2024, 12, 703, "Cida Instituidora", "22233344405", "1948-07-30", 1, 0, "1980-02-01", "0", 0, ", DTDEMISSAO, DEMRAIS", ", '2020-06-14', 60")
        ' Dora's pension, paid under TIPMOVTO 6, points to Cida (703). It starts the day after
        ' Cida's dismissal and ends on 2030-06-14, the end the 2020 census counts years to.
        Pessoa(2024, 12, 704, "Dora Pensionista", "33344455501", "1955-09-14", 0, 6, "2020-06-15", "2100", 70, ", ProvedorPensao, EncerraPensao", ", 703, '2030-06-14'")
        ' Eva is an active servant who died in the period (10/12/2024). The deceased-servant file
        ' gives her status 13.
        Pessoa(2024, 12, 705, "Eva Falecida", "44455566602", "1960-05-25", 1, 0, "1995-10-16", "1800", 0, ", DTDEMISSAO, DEMRAIS", ", '2024-12-10', 60")
        Pessoa(2024, 12, 706, "Fia Aposentada Falecida", "55566677703", "1940-02-11", 1, 9, "1985-04-18", "2500", 1, ", DTDEMISSAO, DEMRAIS", ", '2024-11-03', 60")
        Pessoa(2024, 12, 707, "Gina Pensionista Falecida", "66677788804", "1945-08-19", 1, 6, "2021-01-13", "1500", 70, ", DTDEMISSAO, DEMRAIS, ProvedorPensao, EncerraPensao", ", '2024-09-21', 60, 703, '2024-09-21'")
        ' Ana's only dependent, with CPF exported masked as 987.654.321-00.
        BancoTeste.Executar("INSERT INTO AFPAI08 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODIGO, NOMDEP, DTNASC, TipoDependente, SEXO, DEPDEFFIS, CPF) VALUES (38, 1, 2024, 12, 701, 1, 1, 'Filho Dependente', '2010-11-30', 3, 'M', 'N', '98765432100')")
        ' Ana is on a leave whose reason (15) the census status list does not name: she stays active (1).
        BancoTeste.Executar("INSERT INTO AFPAI99 (CODEMP, CODFIRMA, CHAPA, DIGITO, Codigo, CODMOT, INICIO, retorno, Tipo, FERIAS) VALUES (38, 1, 701, 1, 1, '15', '2024-12-20', '2025-01-10', 2, 0)")
        ' The export folder sits under the per-process data folder, so runs do not read each
        ' other's files.
        Dim pasta = Path.Combine(Ambiente.Dados, "atuarial38")
        Directory.CreateDirectory(pasta)
        ' Opening in the 12/2024 context raises no dialog. The October fact below, opened in
        ' another context, expects exactly one.
        Using f As New Atuarial2021Form
            Assert.Empty(Dialogos.Capturar(Sub() f.Show()))
            Assert.Empty(Clicar(f, "consultarButton"))
            Assert.Equal("Informações prontas para serem exportadas", X(f, "informacaoLabel").Text)
            ' Each of the seven grids is bound to a list with exactly one row.
            For Each grade In {"ativos", "aposentados", "pensionistas", "dependentes", "ativoFalecidos", "aposentadoFalecidos", "pensionistaFalecidos"}
                Assert.Single(CType(X(f, grade & "GridControl").DataSource, IEnumerable).Cast(Of Object)())
            Next
            ' The exporter writes into this folder, and the seven CSVs are read back from it
            ' below.
            f.FolderBrowserDialog1.SelectedPath = pasta
            ' The only message answered during export is the success text.
            Assert.Equal({"Dados exportados com sucesso!"}, Aceitando(f, Sub() X(f, "exportarButton").PerformClick()))
        End Using
        ' Reads the second line of a file, which is the row of the one person each file holds.
        Dim linha = Function(arquivo As String) File.ReadAllLines(Path.Combine(pasta, arquivo))(1)
        ' Dates are exported as dd/MM/yyyy, amounts with a comma decimal, and CPF and CNPJ masked.
        Assert.StartsWith("2024;12;3550308;São Paulo;SP;1;;12.345.678/0001-95;PREFEITURA ATUARIAL;1;1;1;7;5;701;123.456.789-09;", linha("1.SERVIDORES.csv"))
        Assert.Contains(";20/04/1975;1;;25/08/2003;25/08/2003;25/08/2003;PROFESSOR;;PROFESSOR;0,00;4500,75;0,00;0;;;;1;2;;2;30000,00;", linha("1.SERVIDORES.csv"))
        Assert.Contains(";702;111.222.333-96;;1;;22/01/1950;05/03/1990;05/03/1990;05/03/1990;3200,10;0,00;0,00;;2;0;", linha("2.APOSENTADOS.csv"))
        Assert.Contains(";703;222.333.444-05;;1;30/07/1948;14/06/2020;704;333.444.555-01;1;14/09/1955;1;15/06/2020;2100,00;2100,00;;0,00;0,00;;2;2;10;2;30000,00", linha("3.PENSIONISTAS.csv"))
        Assert.EndsWith(";701;123.456.789-09;;1;1;987.654.321-00;30/11/2010;2;1;6", linha("4.DEPENDENTES.csv"))
        Assert.Contains(";705;444.555.666-02;;1;;25/05/1960;13;10/12/2024;;16/10/1995;16/10/1995;;PROFESSOR;", linha("5.SERV_FALEC_EXON.csv"))
        Assert.Contains(";706;555.666.777-03;;1;;11/02/1940;13;03/11/2024;18/04/1985;18/04/1985;18/04/1985;2500,00;", linha("6.APOS_FALEC.csv"))
        Assert.Contains(";707;666.777.888-04;1;19/08/1945;13;21/09/2024;1;13/01/2021;1500,00;", linha("7.PENS_FALEC.csv"))
        ' The 2019 census reads the same dates, which Dapper hands over as invariant text.
        Dim ativos As List(Of AtuarialAtivos) = Nothing, aposentados As List(Of AtuarialAposentados) = Nothing, pensionistas As List(Of AtuarialPensionista) = Nothing
        ' Each 2019 query gets its own throwaway progress bar, and none may raise a dialog.
        Assert.Empty(Dialogos.Capturar(Sub()
                                           ativos = New AtuarialBusiness().GetSeguradosAtivos(New DevExpress.XtraEditors.ProgressBarControl)
                                           aposentados = New AtuarialBusiness().GetAposentados(New DevExpress.XtraEditors.ProgressBarControl)
                                           pensionistas = New AtuarialBusiness().GetPensionistas(New DevExpress.XtraEditors.ProgressBarControl)
                                       End Sub))
        ' Dapper hands these dates over as text, and they must still read dd/MM/yyyy.
        Assert.Equal({"20/04/1975", "25/08/2003"}, {ativos.Single().DataNascimento, ativos.Single().DataIngressoEnte})
        Assert.Equal({"22/01/1950", "05/03/1990"}, {aposentados.Single().DataNascimento, aposentados.Single().DataAposentadoria})
        Assert.Equal({"14/09/1955", "15/06/2020"}, {pensionistas.Single().PensionistaNascimento, pensionistas.Single().InicioPensao})
        ' So does the 2020 census, and the pension ends it counts years to. Its servant takes her
        ' three earlier RPPS periods in order.
        BancoTeste.Executar("INSERT INTO TempoAnterior (CODEMP, CODFIRMA, CHAPA, ANO, MES, DIA, DTINI, DTFIM, Previdencia, CNPJ) VALUES (38, 1, 701, 1, 0, 0, '1990-01-01', '1991-01-01', 3, '11111111000111'), (38, 1, 701, 2, 0, 0, '1992-01-01', '1994-01-01', 3, '22222222000122'), (38, 1, 701, 0, 6, 0, '1995-01-01', '1995-07-01', 3, '33333333000133')")
        ' The 2020 queries run while Ana's three earlier periods exist. The periods are deleted
        ' before any assert, so a failing assert does not leave them behind.
        Dim ativos20 As List(Of AtuarialAtivos) = Nothing, aposentados20 As List(Of AtuarialAposentados) = Nothing, pensionistas20 As List(Of AtuarialPensionista) = Nothing
        Dim ativosFalecidos As List(Of AtuarialAtivosFalecidosExonerados) = Nothing, aposentadosFalecidos As List(Of AtuarialAposentadosFalecidos) = Nothing, pensionistasFalecidos As List(Of AtuarialPensionistaFalecidos) = Nothing
        Assert.Empty(Dialogos.Capturar(Sub()
                                           ativos20 = New AtuarialBusiness().GetSeguradosAtivos20(New DevExpress.XtraEditors.ProgressBarControl)
                                           aposentados20 = New AtuarialBusiness().GetAposentados20(New DevExpress.XtraEditors.ProgressBarControl)
                                           pensionistas20 = New AtuarialBusiness().GetPensionistas20(New DevExpress.XtraEditors.ProgressBarControl)
                                           ativosFalecidos = New AtuarialBusiness().GetAtivosFalecidos(New DevExpress.XtraEditors.ProgressBarControl)
                                           aposentadosFalecidos = New AtuarialBusiness().GetAposentadosFalecidos(New DevExpress.XtraEditors.ProgressBarControl)
                                           pensionistasFalecidos = New AtuarialBusiness().GetPensionistasFalecidos(New DevExpress.XtraEditors.ProgressBarControl)
                                       End Sub))
        BancoTeste.Executar("DELETE FROM TempoAnterior WHERE CODEMP = 38 AND CHAPA = 701")
        Dim ana = ativos20.Single()
        Assert.Equal({"20/04/1975", "25/08/2003"}, {ana.DataNascimento, ana.DataIngressoEnte})
        ' The days come from each period's dates: 1990-01-01 to 1991-01-01 is 365, 1992-01-01 to
        ' 1994-01-01 is 731 (1992 is leap), and 1995-01-01 to 1995-07-01 is 181
        ' (31+28+31+30+31+30). The three periods fill slots 1 to 3 in date order.
        Assert.Equal({"365", "11111111000111", "731", "22222222000122", "181", "33333333000133"}, {ana.TempoContribuicaoAntRPPS1, ana.CNPJEnteFederativoRPPS1, ana.TempoContribuicaoAntRPPS2, ana.CNPJEnteFederativoRPPS2, ana.TempoContribuicaoAntRPPS3, ana.CNPJEnteFederativoRPPS3})
        Assert.Equal({"22/01/1950", "05/03/1990", "05/03/1990"}, {aposentados20.Single().DataNascimento, aposentados20.Single().DataAposentadoria, aposentados20.Single().DataIngressoEnte})
        ' "10" and Gina's "3" match subtracting years (2030 − 2020 and 2024 − 2021), even though
        ' Dora's span is a day short of ten full years.
        Assert.Equal({"14/09/1955", "15/06/2020", "10"}, {pensionistas20.Single().PensionistaNascimento, pensionistas20.Single().InicioPensao, pensionistas20.Single().TempoDeducaoBeneficio})
        Assert.Equal({"25/05/1960", "10/12/2024", "16/10/1995"}, {ativosFalecidos.Single().DataNascimento, ativosFalecidos.Single().DataSituacaoAtual, ativosFalecidos.Single().DataIngressoEnte})
        Assert.Equal({"11/02/1940", "03/11/2024", "18/04/1985"}, {aposentadosFalecidos.Single().DataNascimento, aposentadosFalecidos.Single().DataSituacao, aposentadosFalecidos.Single().DataAposentadoria})
        Assert.Equal({"19/08/1945", "13/01/2021", "3"}, {pensionistasFalecidos.Single().PensionistaNascimento, pensionistasFalecidos.Single().InicioPensao, pensionistasFalecidos.Single().TempoDeducaoBeneficio})
        ' A retiree whose movement code the 2019 census does not map gets no population code.
        Pessoa(2024, 12, 708, "Hilda Aposentada", "88899900011", "1952-03-14", 0, 7, "1988-05-02", "2800", 1)
        ' Hilda's TIPMOVTO 7 is added next to Bia's 9, and the 2019 retiree query is run again.
        Assert.Empty(Dialogos.Capturar(Sub() aposentados = New AtuarialBusiness().GetAposentados(New DevExpress.XtraEditors.ProgressBarControl)))
        ' Ordering by Matricula puts Bia (702) first with "5" and Hilda (708) second with no code.
        Assert.Equal({"5", Nothing}, aposentados.OrderBy(Function(a) a.Matricula).Select(Function(a) a.PopulacaoCobertaC))
        ' A servant's current lotação is the one with her own latest history, whatever another
        ' employee's history on the same dates holds.
        BancoTeste.Executar("INSERT INTO LOTACAOAGP (CODEMP, CODFIRMA, CHAPA, FUNCAO, TPREGISTRO, DTEXERCICIO, DTLOTACAO, DTHISTORICO, SITUACAO) VALUES (38, 1, 701, 5, 1, '2003-08-25', '2003-08-25', NULL, NULL), (38, 1, 701, 5, 2, '2003-08-25', '2003-08-25', '2003-08-25', 1), (38, 1, 701, 5, 1, '2015-03-02', '2015-03-02', NULL, NULL), (38, 1, 701, 5, 2, '2015-03-02', '2015-03-02', '2015-03-02', 1), (38, 1, 702, 5, 2, '2003-08-25', '2003-08-25', '2024-06-03', 7)")
        ' Ana has a 2003 history and a 2015 history, and the 2015 one is expected. Chapa 702's
        ' history of 2024-06-03, with situação 7, is later but belongs to someone else and must
        ' not be picked. The rows are deleted before the assert so they never outlive the fact.
        Dim atual = New LotacaoHistoricoBusiness().GetLotacaoHistoricoAtual("701", "5")
        BancoTeste.Executar("DELETE FROM LOTACAOAGP WHERE CODEMP = 38 AND CHAPA IN (701, 702)")
        ' Compared as a tuple, so the date and the situação must both match.
        Assert.Equal((#3/2/2015#, "1"), (atual.DataLotacao.Value, atual.Situacao))
    End Sub

    <Fact>
    Public Sub ForaDeDezembroSoOMesLogadoEDescartaQuemNaoRecebeu()
        ' The other launcher button's context; the servant is only on October's payroll.
        Entidade(2025, 10)
        ' Hugo exists only on October 2025's payroll.
        Pessoa(2025, 10, 801, "Hugo Outubro", "77788899905", "1981-12-24", 0, 0, "2010-09-13", "3000", 0)
        ' The form opens in November's context, a month after Hugo's data.
        Call New Utils().AlimentaShared(38, 1, 2025, 11, "BW", False, 99)
        Using f As New Atuarial2021Form
            ' Opening in this context raises exactly one message.
            Assert.Single(Dialogos.Capturar(Sub() f.Show()))
            Assert.Empty(Clicar(f, "consultarButton"))
            ' With only the logged month selected, November has nobody to export.
            Assert.Equal("Não foram encontrados registros para exportação", X(f, "informacaoLabel").Text)
            CType(X(f, "gerarApenasMesAtualCheckBox"), CheckBox).Checked = False
            Assert.Empty(Clicar(f, "consultarButton"))
            ' Leaving the logged month alone finds a result, but export stays disabled.
            Assert.False(X(f, "exportarButton").Enabled)
            CType(X(f, "naoGerarTrabalhadoresCheckBox"), CheckBox).Checked = True
            Assert.Empty(Clicar(f, "consultarButton"))
            ' Checking the second box is what enables export.
            Assert.True(X(f, "exportarButton").Enabled)
            Dim ativo = CType(X(f, "ativosGridControl").DataSource, List(Of AtuarialAtivos)).Single()
            ' The row is Hugo's October record, with its dates in dd/MM/yyyy and the remuneration
            ' shown as "0,00".
            Assert.Equal({"801", "24/12/1981", "13/09/2010", "0,00"}, {ativo.Matricula, ativo.DataNascimento, ativo.DataIngressoEnte, ativo.RemuneracaoMensal})
        End Using
    End Sub

    <Fact>
    Public Sub ConsultaOfereceLimparConjugesNascidosEm1900()
        Entidade(2023, 12)
        ' A spouse birth date of 1900-01-01 is the case the query offers to clear. Chapa 901 falls
        ' in the range Dispose removes.
        BancoTeste.Executar("INSERT INTO TbAtuario (CODEMP, CODFIRMA, ANO, MES, CHAPA, DtNasConj, nomeConj) VALUES (38, 1, 2023, 12, 901, '1900-01-01', 'Conjuge Convertido')")
        Using f As New Atuarial2021Form
            f.Show()
            ' f.Show above is not captured, so the two messages checked here both come from the
            ' query click.
            Dim msgs = Clicar(f, "consultarButton")
            ' The first message is the offer, with the count of 1 found. The second confirms the
            ' change.
            Assert.Equal(2, msgs.Count)
            Assert.StartsWith("Foram encontrados 1 registros de cônjuges com data de nascimento '01/01/1900'.", msgs(0))
            Assert.StartsWith("Registros alterados com sucesso.", msgs(1))
        End Using
        ' After the change, no spouse with that date is left.
        Assert.Equal(0, (New FuncionarioBusiness).VerificaDtNasConj())
    End Sub

    ''' <summary>
    ''' Company 310: a retiree of 2024 (TIPMOVTO 9) whose only dependent has no birth date. The
    ''' retiree's own dates stay empty.
    ''' </summary>
    <Fact>
    Public Sub Aposentados2020ComDependenteSemNascimento()
        ' Clears company 310 first, so rows from an earlier failed run do not add to the single
        ' retiree expected.
        Dispose()
        Call New Utils().AlimentaShared(310, 1, 2024, 12, "BW", False, 99)
        ' The person and dependent rows have no birth date, and the contract has no admission
        ' date.
        BancoTeste.Executar(
            "INSERT INTO AFPAI01 (CODEMP, ANO, MES, TetoConstitucional) VALUES (310, 2024, 12, 30000)",
            "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, SEXO) VALUES (310, 1, 31001, 1, 'Bia Aposentada', '11122233396', 'F')",
            "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, TIPMOVTO, TIPOPREV, VINCRAIS, CGFUNCAO) VALUES (310, 1, 2024, 12, 31001, 1, 0, 9, 2, 30, 5)",
            "INSERT INTO AFPAI08 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODIGO, NOMDEP, TipoDependente, SEXO, DEPDEFFIS) VALUES (310, 1, 2024, 12, 31001, 1, 1, 'Filho Sem Data', 3, 'M', 'N')")
        Dim lista As List(Of AtuarialAposentados) = Nothing
        Assert.Empty(Dialogos.Capturar(Sub() lista = New AtuarialBusiness().GetAposentados20(New DevExpress.XtraEditors.ProgressBarControl)))
        Dim aposentado = Assert.Single(lista)
        ' TIPMOVTO 9 gives benefit type "6". The dependent without a birth date still counts as
        ' one, and her date field is an empty string, not Nothing.
        Assert.Equal({"31001", "6", "1", ""}, {aposentado.Matricula, aposentado.TipoBeneficio, aposentado.NumeroDependentes, aposentado.DataNascimentoDependenteD1})
    End Sub
End Class

Imports System.IO
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The program's fixed Windows paths (C:\...), as tests/run.sh lays them out the way start.sh
''' does: the report layouts the program ships, the files it writes to its own folders and the
''' outside generator it shells, all found where the program looks, in the folder it runs in.
''' </summary>
<Collection("Banco")>
Public Class CaminhosTests

    ''' <summary>
    ''' Prints the contribution-time report for one employee and expects the click to return an
    ''' empty collection and the report text under Ambiente.Dados to name her. The name can only be
    ''' there if the report layout was found and filled.
    ''' </summary>
    <Fact>
    Public Sub TempoContribuicaoImprimeComOLayoutQueOProgramaTraz()
        ' Company 47, May 2024, the same company and period that every row inserted below carries.
        Contexto(47, 2024, 5)
        ' One firm, one active employee (chapa 4701, digit 1) in that month and her personal
        ' record, whose name is what the report must show.
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (47, 1, 2024, 5, 'PREF CAMINHOS')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID) VALUES (47, 1, 2024, 5, 4701, 1, 1, 1, '2010-03-01', 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC, SEXO) VALUES (47, 1, 4701, 1, 'Rita Contribuinte', '52998224725', '1970-01-02', 'F')")
        Using f As New TempoContribuicaoForm
            f.Show()
            C(Of TextBox)(f, "funcionarioInicialTextBox").Text = "4701"
            Assert.Empty(Clicar(f, "imprimirButton"))
        End Using
        ' The printed report is read back as plain text from relatorio_TempoContribuicao.txt in
        ' Ambiente.Dados.
        Assert.Contains("Rita Contribuinte", File.ReadAllText(Path.Combine(Ambiente.Dados, "relatorio_TempoContribuicao.txt")))
    End Sub

    ''' <summary>
    ''' Generates the SIAMC register data for April 2025, exports it, then checks the header and
    ''' employee lines of the file written under C:\SIAMC.
    ''' </summary>
    <Fact>
    Public Sub IntegracaoSIAMCExportaOCadastroComSuasLinhas()
        Contexto(48, 2025, 4)
        ' Company name, firm and CNPJ, closed movement 99 of calculation type 10, the entity type,
        ' function 3 and employee 4801 with an earning of 3000 in that movement. Together these
        ' give the export one employee to write.
        Executar("INSERT INTO AFPAI01 (CODEMP, ANO, MES, NOMEMP) VALUES (48, 2025, 4, 'PREFEITURA SIAMC')",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CGC) VALUES (48, 1, 2025, 4, 'PREF SIAMC', '11222333000181')",
                 "INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, ENCERRADO, MOVTO, IDTipoCalculo) VALUES (48, 1, 2025, 4, 'S', 99, 10)",
                 "INSERT INTO TbAudesp (CODEMP, CODFIRMA, TipoEntidade) VALUES (48, 1, '2')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO) VALUES (48, 1, 2025, 4, 3, 'Motorista', 2)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CGFUNCAO, DTAADMISSAO, ATIVID) VALUES (48, 1, 2025, 4, 4801, 1, 1, 3, '2019-08-01', 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC) VALUES (48, 1, 4801, 1, 'Vera Exportada', '52998224725', '1985-02-03')",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (48, 1, 2025, 4, 99, 4801, 1, 1, 0, 3000)")
        ' The firm's data is read joined to the coat of arms, one row of its own table for all
        ' companies; it is there only while this export runs.
        Dim semBrasao = Valor(Of Integer)("SELECT COUNT(*) FROM Brazao") = 0
        ' The NULL row goes in only when the table is empty, and only then is it removed in the
        ' Finally below, so a coat of arms already stored is left as it was.
        If semBrasao Then Executar("INSERT INTO Brazao (Brazao) VALUES (NULL)")
        Using f As New IntegracaoSIAMCForm
            f.Show()
            Assert.Empty(Dialogos.Capturar(Sub() f.GerarDadosCadastraisButton.PerformClick()))
            ' Convention 123 and digit 4 show up in the lines checked below as 001234, right after
            ' their first character.
            X(f, "ConvenioTextBox").Text = "123"
            X(f, "DigitoConvenioTextBox").Text = "4"
            X(f, "VersaoTextBox").Text = "3"
            ' Once the file is written the screen opens its folder in Windows Explorer, which this
            ' machine has not.
            Dialogos.Capturar(Sub()
                                  ' The Explorer launch surfaces as FileNotFoundException and is
                                  ' swallowed. Finally removes the coat of arms row even if the
                                  ' export throws anything else.
                                  Try
                                      X(f, "exportarButton").PerformClick()
                                  Catch ex As FileNotFoundException
                                  Finally
                                      If semBrasao Then Executar("DELETE FROM Brazao")
                                  End Try
                              End Sub)
        End Using
        ' The file name carries year 2025 and month 04 from the context set above.
        Dim linhas = File.ReadAllLines("C:\SIAMC\ARQUIVO_2025I04.txt")
        ' The first line begins with 0, the convention digits and the company name from AFPAI01.
        ' Some later line begins with 2 and the same digits and holds the employee's name.
        Assert.StartsWith("0001234PREFEITURA SIAMC", linhas(0))
        Assert.Contains(linhas, Function(l) l.StartsWith("2001234") AndAlso l.Contains("Vera Exportada"))
    End Sub

    ''' <summary>
    ''' Clicks the XML button of the lotação screen, then waits for the generator it shells to write
    ''' its record to GeraXML.txt in the working folder, and checks the period passed to it.
    ''' </summary>
    <Fact>
    Public Sub LotacaoGerarXmlChamaOGeradorComOPeriodo()
        Contexto(49, 2023, 8)
        Dim pedido = "GeraXML.txt"
        ' Removing an earlier record makes the wait below see only what this run writes.
        If File.Exists(pedido) Then File.Delete(pedido)
        Using f As New FrmLotacao
            Dialogos.Capturar(Sub() f.Show())
            Assert.Empty(Clicar(f, "gerarXMLButton"))
        End Using
        ' Shell does not wait: the generator writes its record when it has run.
        Dim limite = Now.AddSeconds(30)
        ' Polls every 200 ms for at most 30 seconds. If the file never appears, ReadAllLines below
        ' throws and the test fails.
        While Not File.Exists(pedido) AndAlso Now < limite
            Threading.Thread.Sleep(200)
        End While
        ' Only the last line is compared: year 2023 and month 8 from the context, followed by 99
        ' and 1.
        Assert.EndsWith("GeraXML 2023 8 99 1", File.ReadAllLines(pedido).Last())
    End Sub

    ''' <summary>A progression applied to an earlier month writes its check spreadsheet in the folder it names for the run.</summary>
    <Fact>
    Public Sub EstagioProbatorioRetroativoGravaAPlanilhaNaPastaDaGeracao()
        ' Company 50, July 2023. The month the progression is applied to (June) comes before it,
        ' which makes the progression retroactive.
        Contexto(50, 2023, 7)
        ' Clears company 50 from every table this test fills, so rows left by an earlier run
        ' neither break the inserts nor add employees to the search.
        For Each t In {"AFPAI03", "AFPAI06", "AFPAI07", "AFPAI09", "AFPAI19", "Avaliacao", "PROGRESSAO", "HistoricoFaixa"}
            Executa("DELETE FROM " & t & " WHERE CODEMP = 50")
        Next
        ' Events 64 and 65 for the retroactive amounts and function 42 with ranges 21 (1000) and
        ' 22 (1200) in June. Employee 60 is in range 21 that month and has an evaluation ending
        ' 2023-05-31 marked promoted.
        Executar("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab) VALUES (50, 1, 2023, 7, 64, 'RETROATIVO PROGRESSAO', '64'), (50, 1, 2023, 7, 65, 'RETROATIVO PROGRESSAO PREV', '65')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO, Faixa1, Faixa2) VALUES (50, 1, 2023, 6, 42, 'AGENTE', 3, '21', '22')",
                 "INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, Valor) VALUES (50, 1, 2023, 6, 21, 1000), (50, 1, 2023, 6, 22, 1200)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (50, 1, 60, 1, 'DIEGO RETROATIVO')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, CGFUNCAO, FXSAL) VALUES (50, 1, 2023, 6, 60, 1, 0, '2020-06-01', 42, '21')",
                 "INSERT INTO Avaliacao (CODEMP, CODFIRMA, CHAPA, DIGITO, Seq, Tipo, dtini, DTFIM, Promovido) VALUES (50, 1, 60, 1, 1, 1, '2022-06-01', '2023-05-31', 'S')")
        ' The folder name joins the run month 2023-07 and the retroactive month 2023-06, and the
        ' file is named by chapa and employee name.
        Dim planilha = "C:\syvelio\Avaliação\geração 2023-07 retroativo 2023-06\60-DIEGO RETROATIVO.xlsx"
        ' Deleted first, so the final File.Exists proves this run wrote it.
        If File.Exists(planilha) Then File.Delete(planilha)
        Using f As New EstagioProbatorioForm
            Dialogos.Capturar(Sub() f.Show())
            C(Of TabControl)(f, "tabEstagioProbatorio").SelectedTab = CType(X(f, "TabProgressao"), TabPage)
            ' The date and month 6 of 2023 place the progression in June, before the context
            ' month.
            C(Of TextBox)(f, "dataTextBox").Text = "01/06/2023"
            C(Of TextBox)(f, "mesProgressaoTextBox").Text = "6"
            C(Of TextBox)(f, "anoProgressaoTextBox").Text = "2023"
            Assert.Empty(Clicar(f, "buscaFuncionariosButton"))
            ClicarLinha(C(Of DevExpress.XtraGrid.GridControl)(f, "funcionarioGridControl"), CType(X(f, "funcionarioGridView"), DevExpress.XtraGrid.Views.Grid.GridView), 0)
            ' Among the returned messages, one must end with the spreadsheet's full path followed
            ' by a period.
            Assert.Contains(Clicar(f, "aplicaProgressaoButton"), Function(m) m.EndsWith(planilha & "."))
        End Using
        Assert.True(File.Exists(planilha))
    End Sub

End Class

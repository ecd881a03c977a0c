Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The buttons whose handlers the first commit left empty, each clicked on its screen as the
''' launcher opens it (companies 74 to 78), and a layout of Relatório Geral's first tab.
''' </summary>
<Collection("Banco")>
Public Class BotoesTests

    ''' <summary>
    ''' Reads the text written for a layout under Ambiente.Dados. For example,
    ''' "relatorio_ReciboFerias" reads relatorio_ReciboFerias.txt, and the tests search this text
    ''' for names and row counts.
    ''' </summary>
    Private Shared Function Relatorio(layout As String) As String
        Return File.ReadAllText(Path.Combine(Ambiente.Dados, layout & ".txt"))
    End Function

    ''' <summary>Company 75, March 2023: employee 1 (function 3) with the period 01/02/2022 to 31/01/2023.</summary>
    Private Shared Sub PreparaFerias()
        ' One DELETE is built for each table the vacation tests write for company 75, so rows left
        ' by another test can't change the counts asserted later.
        Executar({"AFPAI02", "AFPAI03", "AFPAI06", "AFPAI07", "AFPAI09", "ControleFerias", "TbControleFeriasLancamento", "AFTAI10"}.Select(Function(t) "DELETE FROM " & t & " WHERE CODEMP = 75").ToArray())
        ' Employee 1 gets function 3 (CGFUNCAO), and the mass-change tests later filter by that
        ' function. The vacation control row holds the 01/02/2022–31/01/2023 period with 30 days
        ' of Gozo.
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, feriasaut) VALUES (75, 1, 2023, 3, 'PREFEITURA', 1)",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, Periodicidade) VALUES (75, 1, 2023, 3, 3, 'AUXILIAR', 12)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, DTAADMISSAO, ATIVID, TipMovto, CGFUNCAO) VALUES (75, 1, 2023, 3, 1, 1, '2022-02-01', 0, 1, 3)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (75, 1, 1, 1, 'ANA AVISO')",
                 "INSERT INTO ControleFerias (CODEMP, CODFIRMA, CHAPA, DIGITO, AquisitivoInicial, Aquisitivofinal, LimitePagamento, FaltasInjustificadas, Afastado, Gozo, Pecunia, Saldo) VALUES (75, 1, 1, 1, '2022-02-01', '2023-01-31', '2023-12-31', 0, 0, 30, 0, 0)")
    End Sub

    ''' <summary>
    ''' Each entry is item 1 for company 75, 2023/3, with the same periods, 30 days, communication
    ''' on 30/01/2023 and 'PORT 12'. Only the employee and the payment date vary, and the date is
    ''' concatenated as 'yyyy-MM-dd'.
    ''' </summary>
    Private Shared Sub Lancamento(chapa As Integer, pagamento As String)
        Executar("INSERT INTO TbControleFeriasLancamento (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Item, AquisitivoInicial, Aquisitivofinal, GozoInicial, GozoFinal, Gozo, Pecunia, DataPagamento, DataComunicacao, TipoConcessao, Portaria) " &
                 "VALUES (75, 1, 2023, 3, " & chapa & ", 1, 1, '2022-02-01', '2023-01-31', '2023-03-01', '2023-03-30', 30, 0, '" & pagamento & "', '2023-01-30', '1', 'PORT 12')")
    End Sub

    ''' <summary>
    ''' The context is set before the form is built, so the form opens on company 75, March 2023.
    ''' The steps run while it is shown, and the form is disposed afterwards.
    ''' </summary>
    Private Shared Sub AbreFerias(passos As Action(Of ControleFeriasForm))
        Contexto(75, 2023, 3)
        Using f As New ControleFeriasForm
            f.Show()
            passos(f)
        End Using
    End Sub

    <Fact>
    Public Sub ReciboFeriasImprimeSoAsVerbasDeFerias()
        ' Employee 1 gets two items: salary (CodTab 01, value 1500) and 1/3 férias (CodTab 29,
        ' value 500). With the "only vacation items" box checked, the receipt must show the second
        ' and not the first.
        Contexto(74, 2023, 3)
        Executar({"AFPAI02", "AFPAI03", "AFPAI07", "AFPAI09", "AFPAI12", "TbControleFeriasLancamento"}.Select(Function(t) "DELETE FROM " & t & " WHERE CODEMP = 74").ToArray())
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (74, 1, 2023, 3, 'PREFEITURA')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, DTAADMISSAO, ATIVID) VALUES (74, 1, 2023, 3, 1, 1, '2022-02-01', 0)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (74, 1, 1, 1, 'RITA RECIBO')",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, DESDET, CodTab) VALUES (74, 1, 2023, 3, 1, 'SALARIO', 'SALARIO', '01')",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, DESDET, CodTab) VALUES (74, 1, 2023, 3, 7, '1/3 FERIAS', '1/3 FERIAS', '29')",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, CodTab) VALUES (74, 1, 2023, 3, 99, 1, 1, 1, 30, 1500, 1)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, CodTab) VALUES (74, 1, 2023, 3, 99, 1, 1, 7, 30, 500, 29)",
                 "INSERT INTO TbControleFeriasLancamento (CODEMP, CODFIRMA, CHAPA, Item, AquisitivoInicial, GozoInicial, GozoFinal, Gozo, DataPagamento) VALUES (74, 1, 1, 1, '2022-02-01', '2023-03-01', '2023-03-30', 30, '2023-03-01')")
        ' With codigo "1" the form loads employee 1, as the name assertion below confirms.
        Using f As New ReciboFeriasForm With {.codigo = "1"}
            f.Show()
            Assert.Equal("RITA RECIBO", C(Of TextBox)(f, "descricaoTextBox").Text)
            C(Of TextBox)(f, "mesTextBox").Text = "3"
            C(Of TextBox)(f, "anoTextBox").Text = "2023"
            C(Of CheckBox)(f, "somenteVerbaCheckBox").Checked = True
            ' An empty result means the print raised no dialog message.
            Assert.Empty(Clicar(f, "imprimirButton", "ToolStrip4"))
        End Using
        Dim texto = Relatorio("relatorio_ReciboFerias")
        Assert.Contains("RITA RECIBO", texto)
        Assert.Contains("1/3 FERIAS", texto)
        Assert.DoesNotContain("SALARIO", texto)
        ' The single TbControleFeriasLancamento row for company 74 becomes the one vacation data
        ' line.
        Assert.Contains("Dados Ferias (1 linhas)", texto)
    End Sub

    <Fact>
    Public Sub ReciboCTPSImprimeOsFuncionariosDaFaixa()
        Contexto(74, 2023, 3)
        Executar({"AFPAI02", "AFPAI07", "AFPAI09"}.Select(Function(t) "DELETE FROM " & t & " WHERE CODEMP = 74").ToArray())
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (74, 1, 2023, 3, 'PREFEITURA')")
        ' Three employees with chapas 1–3. NROPROF is built as 1234 & chapa, giving 12341, 12342
        ' and 12343, so 12342 is ALICE's number.
        For Each p In {(1, "ZECA"), (2, "ALICE"), (3, "FORA")}
            Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID) VALUES (74, 1, 2023, 3, " & p.Item1 & ", 1, 0)",
                     "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, NROPROF, SERIEPROF, UFPROF) VALUES (74, 1, " & p.Item1 & ", 1, '" & p.Item2 & " CTPS', 1234" & p.Item1 & ", 55, 'SP')")
        Next
        Using f As New RelCTPSForm With {.codigo = "1"}
            f.Show()
            ' The final employee is 2, so chapa 3 ("FORA") must be left out of the receipt.
            C(Of TextBox)(f, "funcionarioFinalTextBox").Text = "2"
            C(Of TextBox)(f, "dataTextBox").Text = "15/03/2023"
            C(Of RadioButton)(f, "nomeRadioButton").Checked = True
            Assert.Empty(Clicar(f, "imprimirButton", "ToolStrip4"))
        End Using
        Dim texto = Relatorio("relatorio_ReciboCTPS")
        Assert.Contains("Variável data = 15/03/2023", texto)
        Assert.DoesNotContain("FORA CTPS", texto)
        ' Ordering by name puts ALICE (chapa 2) before ZECA (chapa 1), the reverse of chapa order.
        ' The "> 0" also requires ALICE to be present.
        Assert.True(texto.IndexOf("ALICE CTPS") < texto.IndexOf("ZECA CTPS") And texto.IndexOf("ALICE CTPS") > 0)
        Assert.Contains("12342", texto)
    End Sub

    <Fact>
    Public Sub AvisoDeFeriasImprimeOLancamento()
        PreparaFerias()
        Lancamento(1, "2023-03-01")
        AbreFerias(Sub(f)
                       ' The start of gozo comes from the entry, 2023-03-01. CDate normalises the
                       ' box text before the comparison.
                       Assert.Equal("01/03/2023", CDate(f.inicioGozoTextBox.Text).ToString("dd/MM/yyyy"))
                       Assert.Empty(Clicar(f.AvisoFeriasButton))
                   End Sub)
        Dim texto = Relatorio("relatorio_AvisoFerias")
        Assert.Contains("Variável nome = ANA AVISO", texto)
        Assert.Contains("Dados Ferias (1 linhas)", texto)
        Assert.Contains("PORT 12", texto)
        ' 30/01/2023 is the communication date that Lancamento writes.
        Assert.Contains("30/01/2023", texto)
    End Sub

    ''' <summary>The mass change lists the entries paid on the date to the function's employees.</summary>
    <Fact>
    Public Sub AlteracaoEmMassaConsultaOsLancamentos()
        PreparaFerias()
        ' Employees 2 (function 3) and 3 (function 4) join employee 1 (function 3). With the
        ' payments below, only employee 1 has both function 3 and a payment on 10/03/2023, so one
        ' row with Codigo 1 is expected.
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, CGFUNCAO) VALUES (75, 1, 2023, 3, 2, 1, 0, 3)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, CGFUNCAO) VALUES (75, 1, 2023, 3, 3, 1, 0, 4)")
        Lancamento(1, "2023-03-10")
        Lancamento(2, "2023-03-20")
        Lancamento(3, "2023-03-10")
        AbreFerias(Sub(f)
                       f.AlteraPagtoMassaButton.PerformClick()
                       X(f, "codigoFuncaoTextBox").Text = "3"
                       f.dataPagamentoTextBox.Text = "10/03/2023"
                       Assert.Empty(Clicar(f.consultaButton))
                       Assert.Equal(1, f.GridView1.RowCount)
                       Assert.Equal(1, CInt(f.GridView1.GetRowCellValue(0, "Codigo")))
                   End Sub)
    End Sub

    ''' <summary>Confirming moves the listed entries' payment, and their 1/3 item, to the new date's month.</summary>
    <Fact>
    Public Sub AlteracaoEmMassaMudaODiaDoPagamento()
        PreparaFerias()
        ' The AFTAI10 row (item 7, CODTAB 29, movement 99 in 2023/3) is the 1/3 item of employee 1
        ' that must follow the new date.
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, CGFUNCAO) VALUES (75, 1, 2023, 3, 2, 1, 0, 3)",
                 "INSERT INTO AFTAI10 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, CHAPA, DIGITO, HVENDES, MOVTO, CODTAB) VALUES (75, 1, 2023, 3, 7, 1, 1, 30, 99, 29)")
        Lancamento(1, "2023-03-10")
        Lancamento(2, "2023-03-20")
        ' Messages from both clicks are gathered, so the check below also proves that the query
        ' showed no message and the confirmation showed exactly one.
        Dim textos As New List(Of String)
        AbreFerias(Sub(f)
                       f.AlteraPagtoMassaButton.PerformClick()
                       X(f, "codigoFuncaoTextBox").Text = "3"
                       f.dataPagamentoTextBox.Text = "10/03/2023"
                       textos.AddRange(Clicar(f.consultaButton))
                       f.novaDataTextBox.Text = "05/04/2023"
                       f.movimentoTextBox.Text = "1"
                       textos.AddRange(Clicar(X(f, "confirmarAlteracaoMassaButton")))
                   End Sub)
        Assert.Equal({"Alteração efetuada com sucesso!"}, textos)
        Dim pagos = Dapper.SqlMapper.Query(Of Date)((New Connection).banco, "SELECT DataPagamento FROM TbControleFeriasLancamento WHERE CODEMP = 75 ORDER BY CHAPA").ToList()
        ' Ordered by CHAPA, employee 1 moves to 05/04/2023, and employee 2 keeps 20/03/2023
        ' because its payment date was not the one filtered.
        Assert.Equal({New Date(2023, 4, 5), New Date(2023, 3, 20)}, pagos)
        ' The item must now sit in April 2023, movement 1. The concatenation has no zero padding,
        ' so it reads "2023/4/1".
        Assert.Equal("2023/4/1", Valor(Of String)("SELECT CAST(ANO AS VARCHAR(4)) + '/' + CAST(MES AS VARCHAR(2)) + '/' + CAST(MOVTO AS VARCHAR(2)) FROM AFTAI10 WHERE CODEMP = 75"))
    End Sub

    <Fact>
    Public Sub ProgressaoHorizontalExcluiAFaixa()
        Contexto(76, 2024, 1)
        ' Two ranges are stored, and the form is expected to open on range 2.
        Executar("DELETE FROM ProgressaoHorizontal WHERE CODEMP = 76",
                 "INSERT INTO ProgressaoHorizontal (CODEMP, CODFIRMA, ANO, MES, FAIXA, Valor, LeiReferencia) VALUES (76, 1, 2024, 1, 1, 100, 'LEI 1')",
                 "INSERT INTO ProgressaoHorizontal (CODEMP, CODFIRMA, ANO, MES, FAIXA, Valor, LeiReferencia) VALUES (76, 1, 2024, 1, 2, 200, 'LEI 2')")
        Using f As New ProgressaoHorizontalForm
            f.Show()
            Assert.Equal("2", C(Of TextBox)(f, "faixaTextBox").Text)
            ' The confirmation question is the only dialog text. After the delete the form shows
            ' range 1, and only range 1 stays in the table.
            Assert.Equal({"Deseja realmente excluir esse registro?"}, Clicar(f, "excluirButton"))
            Assert.Equal("1", C(Of TextBox)(f, "faixaTextBox").Text)
        End Using
        Assert.Equal({1}, Dapper.SqlMapper.Query(Of Integer)((New Connection).banco, "SELECT FAIXA FROM ProgressaoHorizontal WHERE CODEMP = 76"))
    End Sub

    <Fact>
    Public Sub CatAtestadoPesquisaCarregaOAtestadoDaCat()
        Contexto(77, 2022, 3)
        ' CAT_ATESTADO rows are cleared by CodigoCAT rather than by company.
        Executar("DELETE FROM AFPAI02 WHERE CODEMP = 77", "DELETE FROM AFPAI09 WHERE CODEMP = 77", "DELETE FROM CAT WHERE CODEMP = 77", "DELETE FROM CAT_ATESTADO WHERE CodigoCAT IN (7701, 7702)",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (77, 1, 2022, 3, 'PREFEITURA CAT')",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (77, 1, 1, 1, 'RUI CAT')")
        For Each cat In {7701, 7702}
            Executar("INSERT INTO CAT (CODEMP, CODFIRMA, Codigo, Emitente, TipoCAT, Acidentado, DataAcidente, HoraAcidente) VALUES (77, 1, " & cat & ", 0, 0, 1, '2022-03-02', '0930')",
                     "INSERT INTO CAT_ATESTADO (CodigoCAT, UnidadeAtendimento, DataAtendimento, DataLocal, Recebida) VALUES (" & cat & ", 'UPA " & cat & "', '2022-03-02', '2022-03-02', '2022-03-03')")
        Next
        Using f As New CATAtestadoMedicoForm
            f.Show()
            ' The form opens showing CAT 7702's certificate, so loading 7701 afterwards proves the
            ' search changed it.
            Assert.Equal("UPA 7702", X(f, "UnidadeAtendimentoTextBox").Text)
            NoDialogo(Of PesquisaCATForm)(Sub() Clicar(f, "pesquisarButton"),
                                          Sub(d)
                                              Dim g = X(d, "consultaGridView")
                                              ' Rows are scanned for Codigo 7701, and First throws
                                              ' if none matches, which fails the test.
                                              g.FocusedRowHandle = Enumerable.Range(0, g.RowCount).First(Function(i) CInt(g.GetRowCellValue(i, "Codigo")) = 7701)
                                              ' The dialog's non-public instance method Selecionar
                                              ' is called by reflection to select the focused row.
                                              d.GetType().GetMethod("Selecionar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d, Nothing)
                                          End Sub)
            Assert.Equal("UPA 7701", X(f, "UnidadeAtendimentoTextBox").Text)
            Assert.Equal("7701", X(f, "CodigoTextBox").Text)
        End Using
    End Sub

    ''' <summary>
    ''' Aniversariantes, one of the first tab's layouts: the employees of the month's register born
    ''' in the month chosen, by name.
    ''' </summary>
    <Fact>
    Public Sub RelatorioGeralAniversariantesDoMes()
        Contexto(78, 2023, 3)
        Executar({"AFPAI02", "AFPAI07", "AFPAI09"}.Select(Function(t) "DELETE FROM " & t & " WHERE CODEMP = 78").ToArray())
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (78, 1, 2023, 3, 'PREFEITURA')")
        ' CARLA and ANA were born in March and BETO in May. Each employee has AFPAI07 rows for
        ' both March and February, so the expected count of 2 lines also shows that the February
        ' rows are not listed again.
        For Each p In {(1, "CARLA", "1990-03-05"), (2, "ANA", "1985-03-20"), (3, "BETO", "1980-05-11")}
            Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CATEGORIA, ATIVID) VALUES (78, 1, 2023, 3, " & p.Item1 & ", 1, 1, 1, 0)",
                     "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, CATEGORIA, ATIVID) VALUES (78, 1, 2023, 2, " & p.Item1 & ", 1, 1, 1, 0)",
                     "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, DTNASC) VALUES (78, 1, " & p.Item1 & ", 1, '" & p.Item2 & " NIVER', '" & p.Item3 & "')")
        Next
        Using f As New RelatorioGeralFuncionarioForm
            f.Show()
            C(Of RadioButton)(f, "aniversariantesRadioButton").Checked = True
            ' Index 2 is the entry the test relies on to mean March, the birth month of CARLA and
            ' ANA.
            C(Of System.Windows.Forms.ComboBox)(f, "mesAniversarianteComboBox").SelectedIndex = 2
            C(Of RadioButton)(f, "nomeRadioButton").Checked = True
            Assert.Empty(Clicar(f, "imprimirButton"))
        End Using
        Dim texto = Relatorio("relatorio_GeralAniversariantes")
        Assert.Contains("Dados Funcionario (2 linhas)", texto)
        Assert.DoesNotContain("BETO NIVER", texto)
        ' In name order ANA comes before CARLA, although CARLA has the lower chapa.
        Assert.True(texto.IndexOf("ANA NIVER") > 0 And texto.IndexOf("ANA NIVER") < texto.IndexOf("CARLA NIVER"))
    End Sub
End Class

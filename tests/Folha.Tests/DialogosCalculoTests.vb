Imports System.IO
Imports System.Reflection
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The dialogs the calculation screens open: the comparison of three months (from the consultation,
''' company 61, August 2026, as the launcher opens it) with its print, and the salary advance (from
''' the calculation, company 43, June 2026).
''' </summary>
<Collection("Banco")>
Public Class DialogosCalculoTests
    ' Employee 9301 of company 61: salary and INSS in June, July and August 2026 (a raise in August)
    ' and 8,5 overtime hours in August only; 9302 admitted in August.
    Private Shared Sub PreparaTresMeses()
        Call New Utils().AlimentaShared(61, 1, 2026, 8, "BW", False, 99)
        Executar("DELETE FROM AFPAI12 WHERE CODEMP = 61 AND CHAPA IN (9301, 9302)", "DELETE FROM AFPAI07 WHERE CODEMP = 61 AND CHAPA IN (9301, 9302)",
                 "DELETE FROM AFPAI09 WHERE CODEMP = 61 AND CHAPA IN (9301, 9302)", "DELETE FROM AFPAI03 WHERE CODEMP = 61 AND CODVENDES IN (481, 482, 581)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (61, 1, 9301, 1, 'CARLA COMPARA')",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (61, 1, 2026, 8, 99, 9301, 1, 482, 8.5, 200)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (61, 1, 9302, 2, 'DIEGO NOVO')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID) VALUES (61, 1, 2026, 8, 9302, 2, 0)",
                 "INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (61, 1, 2026, 8, 99, 9302, 2, 481, 15, 1500)")
        For Each m In {6, 7, 8}
            Executar($"INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID) VALUES (61, 1, 2026, {m}, 9301, 1, 0)",
                     $"INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES) VALUES (61, 1, 2026, {m}, 481, 'SALARIO'), (61, 1, 2026, {m}, 482, 'HORA EXTRA'), (61, 1, 2026, {m}, 581, 'INSS')",
                     $"INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (61, 1, 2026, {m}, 99, 9301, 1, 481, 30, {If(m = 8, 3300, 3000)})",
                     $"INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (61, 1, 2026, {m}, 99, 9301, 1, 581, 11, {If(m = 8, 363, 330)})")
        Next
    End Sub

    ''' <summary>
    ''' The consultation's button opens the comparison of the employee shown: one row per item with
    ''' June, July and August side by side (deductions negative, whole hours without decimals), the
    ''' totals, and the rows that changed highlighted; its print button prints the period.
    ''' </summary>
    <Fact>
    Public Sub ComparaMesesMostraOsTresMesesEImprime()
        PreparaTresMeses()
        Dim relatorio = Path.Combine(Ambiente.Dados, "relatorio_ComparaMeses.txt")
        File.Delete(relatorio)
        Using f As New ConsultaCalculoForm
            f.Show()
            CType(X(f, "codigoTextBox"), TextBox).Text = "9301"
            Assert.Empty(Dialogos.Capturar(Sub() CType(X(f, "comparaMesesButton"), ToolStripButton).PerformClick()))
        End Using
        Using compara = Application.OpenForms.OfType(Of ComparaMesesForm)().Single()
            Assert.Equal("JUNHO/2026", compara.atualLabel.Text)
            Assert.Equal("AGOSTO/2026", compara.antePenultimoLabel.Text)
            Dim linhas = CType(compara.comparaGridControl.DataSource, IEnumerable(Of ComparaMeses)).ToDictionary(Function(x) x.Descricao)
            Dim salario = linhas("481 - SALARIO"), extra = linhas("482 - HORA EXTRA")
            Assert.Equal({"30", "3000,00", "3000,00", "3300,00"}, {salario.HorasAntePenultimo, salario.ValorAntePenultimo, salario.ValorAnterior, salario.ValorAtual})
            Assert.Equal({Nothing, "8,50", "200,00"}, {extra.ValorAnterior, extra.HorasAtual, extra.ValorAtual})
            Assert.Equal("-363,00", linhas("581 - INSS").ValorAtual)
            Assert.Equal({"2670,00", "3137,00"}, {linhas("Total Líquido").ValorAnterior, linhas("Total Líquido").ValorAtual})
            Assert.Equal(3, compara.comparaGridView.FormatRules.Count)
            ' The print screen is modal: it is driven once it is up.
            NoDialogo(Of ImprimirComparaForm)(Sub() CType(X(compara, "imprimirButton"), ToolStripButton).PerformClick(),
                                              Sub(imprimir)
                                                  imprimir.funcionarioInicialTextBox.Text = "9301"
                                                  imprimir.funcionarioFinalTextBox.Text = "9301"
                                                  imprimir.imprimirButton.PerformClick()
                                              End Sub)
        End Using
        Assert.Contains("CARLA COMPARA", File.ReadAllText(relatorio))
    End Sub

    ''' <summary>
    ''' The comparison steps to the next employee with a calculation (only August for one admitted
    ''' then), refuses a code with no calculation, and its print refuses an inverted range.
    ''' </summary>
    <Fact>
    Public Sub ComparaMesesNavegaERecusa()
        PreparaTresMeses()
        Using compara As New ComparaMesesForm With {.TipoCalc = "M", .IdTipoCalculo = "10", .CodigoFuncionario = "9301", .Ano = 2026, .Mes = 8}
            compara.Show()
            CType(X(compara, "proximoButton"), ToolStripButton).PerformClick()
            Assert.Equal("DIEGO NOVO", compara.descricaoTextBox.Text)
            Dim linhas = CType(compara.comparaGridControl.DataSource, IEnumerable(Of ComparaMeses)).ToList()
            Assert.Equal({Nothing, Nothing, "1500,00"}, {linhas(0).ValorAntePenultimo, linhas(0).ValorAnterior, linhas(0).ValorAtual})
            Dim codigo = CType(X(compara, "codigoTextBox"), TextBox)
            codigo.Text = "9399"
            Assert.Equal("Cálculo de funcionário não encontrado!", Dialogos.Capturar(Sub() compara.BuscaNome()).Single())
            Assert.Equal("", codigo.Text)
            Assert.Null(compara.comparaGridControl.DataSource)
        End Using
        Using imprimir As New ImprimirComparaForm With {.Ano = 2026, .Mes = 8}
            imprimir.Show()
            imprimir.funcionarioInicialTextBox.Text = "9302"
            imprimir.funcionarioFinalTextBox.Text = "9301"
            Assert.Equal("Funcionário inicial maior que o final!", Dialogos.Capturar(Sub() imprimir.imprimirButton.PerformClick()).Single())
        End Using
    End Sub

    ' Company 43, June 2026, as the launcher's CALCULO button sets it but in movement 1: the screen
    ' offers the advance (type 11) only outside the monthly movement 99. The advance item (table 19,
    ' no incidences) and the monthly calculation (movement 99) of ANA (3000 - 330) and BRUNO (2000 - 220).
    Private Shared Sub PreparaAdiantamento()
        Call New Utils().AlimentaShared(43, 1, 2026, 6, "BW", False, 1)
        For Each t In {"AFPAI03", "AFPAI07", "AFPAI12", "AFTAI10", "MOVIMENTO"}
            Executar("DELETE FROM " & t & " WHERE CODEMP = 43 AND ANO = 2026 AND MES = 6")
        Next
        Executar("DELETE FROM AFPAI09 WHERE CODEMP = 43 AND CHAPA IN (1, 2)")
        Executar("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, DESDET, CodTab, INCINSS, INCRPPS, INCFGTS, INCIRRF, REMUN, VARIAVEL, VariavelFerias, VariavelLP, SalarioMaternidade, TetoConstitucional) " &
                 "VALUES (43, 1, 2026, 6, 42, 'ADIANTAMENTO', 'ADIANTAMENTO SALARIAL', 19, 'N', 'N', 'N', 'N', 'N', 'N', 'N', 'N', 'Não', 0)")
        For Each f In {New With {.c = 1, .n = "ANA", .v = 3000, .d = 330}, New With {.c = 2, .n = "BRUNO", .v = 2000, .d = 220}}
            Executar($"INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (43, 1, {f.c}, {f.c}, '{f.n}')",
                     $"INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID) VALUES (43, 1, 2026, 6, {f.c}, {f.c}, 0)",
                     $"INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (43, 1, 2026, 6, 99, {f.c}, {f.c}, 1, 30, {f.v}), (43, 1, 2026, 6, 99, {f.c}, {f.c}, 501, 11, {f.d})")
        Next
    End Sub

    ''' <summary>
    ''' Type 11 fills in the advance item 42; the advance button opens the advance: each active
    ''' employee with the net pay of the monthly calculation; a click on ANA advances her whole net
    ''' pay, a value typed for BRUNO advances that; confirming creates the movement and writes each
    ''' advance as a calculation row and a monthly entry.
    ''' </summary>
    <Fact>
    Public Sub AdiantamentoGravaOsValoresEscolhidos()
        PreparaAdiantamento()
        Dim liquidos As List(Of String) = Nothing
        Dim textos As List(Of String)
        Using f As New CalculoForm
            f.Show()
            f.tipoCalculoTextBox.Text = "11"
            Assert.Equal("ADIANTAMENTO SALARIAL", f.itemAdiantamentoDescricaoTextBox.Text)
            f.dataPagamentoTextBox.Text = "20/06/2026"
            f.dataFechamentoTextBox.Text = "20/06/2026"
            textos = Dialogos.Capturar(Sub() NoDialogo(Of AdiantamentoForm)(Sub() f.adiantamentoSalarialButton.PerformClick(),
                Sub(a)
                    Dim v = a.adiantamentoGridView
                    liquidos = Enumerable.Range(0, v.RowCount).Select(Function(i) CStr(v.GetRowCellValue(i, "Liquido"))).ToList()
                    v.FocusedRowHandle = 0
                    v.GetType().GetMethod("RaiseRowCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v, {New DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs(MouseButtons.Left, 1, 0, 0, 0, a.colAdianta)})
                    v.FocusedRowHandle = 1
                    v.SetRowCellValue(1, "ValorAdiantado", "800")
                    CType(X(a, "confirmaButton"), ToolStripButton).PerformClick()
                End Sub))
        End Using
        Assert.Equal({"2.670,00", "1.780,00"}, liquidos)
        Assert.Equal("Foram feitos 2 adiantamentos no total de R$ 3470.", textos.Last())
        Dim gravados = Dapper.SqlMapper.Query(Of Decimal)((New Connection).banco, "SELECT VALVENDES FROM AFPAI12 WHERE CODEMP = 43 AND MOVTO = 1 AND CODVENDES = 42 ORDER BY CHAPA")
        Assert.Equal({2670D, 800D}, gravados)
        Dim lancados = Dapper.SqlMapper.Query(Of Decimal)((New Connection).banco, "SELECT VALVENDES FROM AFTAI10 WHERE CODEMP = 43 AND MOVTO = 1 AND CODVENDES = 42 ORDER BY CHAPA")
        Assert.Equal({2670D, 800D}, lancados)
        Assert.Equal(2, Dapper.SqlMapper.Query(Of Integer)((New Connection).banco, "SELECT Trabalhadores FROM MOVIMENTO WHERE CODEMP = 43 AND MOVTO = 1 AND IdTipoCalculo = 11").Single())
    End Sub

    ''' <summary>
    ''' The advance is refused in the monthly movement 99 (type 11 is not offered), for an item with
    ''' an incidence, and before the monthly calculation.
    ''' </summary>
    <Fact>
    Public Sub AdiantamentoRecusadoForaDasCondicoes()
        PreparaAdiantamento()
        Call New Utils().AlimentaShared(43, 1, 2026, 6, "BW", False, 99)
        Using f As New CalculoForm
            f.Show()
            f.tipoCalculoTextBox.Text = "11"
            Assert.Equal({"", "", False}, {f.tipoCalculoDescricaoTextBox.Text, f.itemAdiantamentoTextBox.Text, f.TabPage1.Enabled})
        End Using
        ' Movement 1 without the monthly calculation, then the advance item given an INSS incidence.
        Call New Utils().AlimentaShared(43, 1, 2026, 6, "BW", False, 1)
        Executar("DELETE FROM AFPAI12 WHERE CODEMP = 43 AND MOVTO = 99")
        Dim textos = Dialogos.Capturar(Sub()
                                           Using f As New CalculoForm
                                               f.Show()
                                               f.tipoCalculoTextBox.Text = "11"
                                               f.adiantamentoSalarialButton.PerformClick()
                                               Executar("UPDATE AFPAI03 SET INCINSS = 'S' WHERE CODEMP = 43 AND CODVENDES = 42")
                                               GetType(CalculoForm).GetMethod("itemAdiantamentoTextBox_LostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.itemAdiantamentoTextBox, EventArgs.Empty})
                                           End Using
                                       End Sub)
        Assert.Equal("Para geração do Adiantamento Salarial é necessário que a Folha Mensal tenha sido calculada.", textos.First())
        Assert.Contains(textos, Function(t) t.StartsWith("Para calcular corretamente o Adiantamento"))
        Assert.Empty(Application.OpenForms.OfType(Of AdiantamentoForm)())
    End Sub

    ''' <summary>
    ''' The advance's own rules: nothing confirmed with no employee chosen; the list sorted by net
    ''' pay; the half-earnings mode offers half of each employee's earnings, also when a row is
    ''' clicked; a value above the net pay is warned of but kept.
    ''' </summary>
    <Fact>
    Public Sub AdiantamentoMetadeDosVencimentosEAvisos()
        PreparaAdiantamento()
        Using a As New AdiantamentoForm("20/06/2026", "20/06/2026", "11", "42", "ADIANTAMENTO SALARIAL")
            a.Show()
            Dim confirma = CType(X(a, "confirmaButton"), ToolStripButton)
            Assert.Equal("Não há funcionários selecionados para fazer adiantamento!", Dialogos.Capturar(Sub() confirma.PerformClick()).Last())
            Dim v = a.adiantamentoGridView
            a.liquidosRadioButton.Checked = True
            Assert.Equal("BRUNO", v.GetRowCellValue(0, "Nome"))
            a.numericaRadioButton.Checked = True
            a.vencimentoRadioButton.PerformClick()
            Assert.Equal({"1.500,00", "1.000,00"}, {v.GetRowCellValue(0, "ValorAdiantado"), v.GetRowCellValue(1, "ValorAdiantado")})
            v.FocusedRowHandle = 0
            v.GetType().GetMethod("RaiseRowCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v, {New DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs(MouseButtons.Left, 1, 0, 0, 0, a.colAdianta)})
            Assert.Equal({"SIM", "1.500,00"}, {v.GetRowCellValue(0, "Adianta"), v.GetRowCellValue(0, "ValorAdiantado")})
            v.FocusedRowHandle = 1
            Dim aviso = Dialogos.Capturar(Sub() v.SetRowCellValue(1, "ValorAdiantado", "2500")).Single()
            Assert.StartsWith("Valor do adiantamento do funcionário: 2 - BRUNO, é maior que o valor de líquido.", aviso)
            Assert.Equal({"SIM", "2500,00"}, {v.GetRowCellValue(1, "Adianta"), v.GetRowCellValue(1, "ValorAdiantado")})
        End Using
        Assert.Empty(Dapper.SqlMapper.Query(Of Decimal)((New Connection).banco, "SELECT VALVENDES FROM AFPAI12 WHERE CODEMP = 43 AND MOVTO = 1"))
    End Sub

End Class

Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The vacation control, opened as the launcher's Controle Ferias button opens it (company 45, firm 1,
''' March 2023): employee 1 with the acquisition period 01/02/2022 to 31/01/2023 takes 30 days, which are
''' saved in TbControleFeriasLancamento; without automatic vacation entries the firm refuses the entry.
''' </summary>
<Collection("Banco")>
Public Class FeriasTests
    Public Sub New()
        Dim u As New Utils : u.AlimentaShared(45, 1, 2023, 3, "BW", False, 99)
    End Sub

    Private Shared Function Lancamentos() As List(Of FeriasLancamento)
        Return New FeriasLancamentoBusiness().FeriasLancamentoList("SELECT * FROM TbControleFeriasLancamento WHERE CODEMP = 45 AND CODFIRMA = 1 AND CHAPA = 1")
    End Function

    Private Shared Sub Prepara(automatica As Integer)
        Executar({"AFPAI02", "AFPAI03", "AFPAI06", "AFPAI07", "AFPAI09", "AFPAI99", "ControleFerias", "TbControleFeriasLancamento", "AFTAI10"}.Select(Function(t) "DELETE FROM " & t & " WHERE CODEMP = 45").ToArray())
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, feriasaut) VALUES (45, 1, 2023, 3, 'PREFEITURA', " & automatica & ")")
        Executar("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, DESDET, CodTab, LANC, Geral, Ativo) VALUES (45, 1, 2023, 3, 7, '1/3 FERIAS', '1/3 FERIAS', '29', 'H', 'V', 1)")
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, DTAADMISSAO, ATIVID, TipMovto) VALUES (45, 1, 2023, 3, 1, 1, '2022-02-01', 0, 1)")
        Executar("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (45, 1, 1, 1, 'ANA FERIAS')")
        Executar("INSERT INTO ControleFerias (CODEMP, CODFIRMA, CHAPA, DIGITO, AquisitivoInicial, Aquisitivofinal, LimitePagamento, FaltasInjustificadas, Afastado, Gozo, Pecunia, Saldo) VALUES (45, 1, 1, 1, '2022-02-01', '2023-01-31', '2023-12-31', 0, 0, 0, 0, 30)")
    End Sub

    Private Shared Function Botao(f As Form, nome As String, Optional barra As String = "botoesToolStrip") As ToolStripItem
        Return CType(f.Controls.Find(barra, True)(0), ToolStrip).Items(nome)
    End Function

    Private Shared Function Periodos() As List(Of ControleFerias)
        Return Dapper.SqlMapper.Query(Of ControleFerias)((New Connection).banco, "SELECT AquisitivoInicial, Gozo, Pecunia, Saldo FROM ControleFerias WHERE CODEMP = 45 AND CHAPA = 1 ORDER BY AquisitivoInicial").ToList()
    End Function

    ''' <summary>Opens the screen as the launcher does, runs the steps and closes it.</summary>
    Private Shared Sub Abre(passos As Action(Of ControleFeriasForm))
        Dim f As New ControleFeriasForm
        Try
            f.Show()
            Assert.Equal({"1", "1"}, {f.codigoTextBox.Text, f.digitoTextBox.Text})
            passos(f)
        Finally
            f.Close() : f.Dispose()
        End Try
    End Sub

    ''' <summary>A new entry of gozo days from 01/03/2023, paid in the given month.</summary>
    Private Shared Function Salva(f As ControleFeriasForm, Optional gozo As Integer = 30, Optional competencia As String = "03/2023") As List(Of String)
        Dim textos = Dialogos.Capturar(Sub() Botao(f, "novoButton").PerformClick())
        f.inicioGozoTextBox.Text = "01/03/2023"
        f.finalGozoTextBox.Text = New Date(2023, 3, gozo).ToString("dd/MM/yyyy")
        f.gozoTextBox.Text = gozo
        f.pecuniaTextBox.Text = "0"
        f.competenciaCalculoTextBox.Text = competencia
        f.tipoComboBox.SelectedIndex = 0
        textos.AddRange(Dialogos.Capturar(Sub() Botao(f, "salvarButton").PerformClick()))
        Return textos
    End Function

    <Fact>
    Public Sub SalvaAsFeriasDoPeriodo()
        Prepara(1)
        Dim textos As List(Of String) = Nothing
        Abre(Sub(f) textos = Salva(f))
        Assert.Empty(textos)
        Dim l = Lancamentos().Single()
        Assert.Equal(30, CInt(l.Gozo))
        Assert.Equal(7, l.Item)
        ' Dates go out as MM/dd/yyyy: the entry keeps its period and start.
        Assert.Equal(New Date(2022, 2, 1), l.aquisitivoInicial.Value)
        Assert.Equal(New Date(2023, 3, 1), l.gozoInicial.Value)
        ' The 30 days go to the month's entries under the 1/3 item (table code 29).
        Dim horas = Dapper.SqlMapper.Query(Of Double)((New Connection).banco, "SELECT HVENDES FROM AFTAI10 WHERE CODEMP = 45 AND CHAPA = 1 AND CODVENDES = 7 AND CODTAB = 29 AND ANO = 2023 AND MES = 3").Single()
        Assert.Equal(30.0, horas)
        ' Company 43 pays an employee with employment link 30 the secondary 1/3 (table code 34, item 9)
        ' in place of the ordinary one.
        Call New Utils().AlimentaShared(43, 1, 2023, 3, "BW", False, 99)
        Executar({"AFPAI02", "AFPAI03", "AFPAI07", "VALORES", "AFTAI10"}.Select(Function(t) "DELETE FROM " & t & " WHERE CODEMP = 43 AND ANO = 2023").Concat({"AFPAI09", "ControleFerias", "TbControleFeriasLancamento"}.Select(Function(t) "DELETE FROM " & t & " WHERE CODEMP = 43 AND CHAPA = 1")).ToArray())
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, feriasaut) VALUES (43, 1, 2023, 3, 'PREFEITURA', 1)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, DESDET, CodTab, LANC, Geral, Ativo) VALUES (43, 1, 2023, 3, 7, '1/3 FERIAS', '1/3 FERIAS', '29', 'H', 'V', 1), (43, 1, 2023, 3, 9, '1/3 SECUNDARIO', '1/3 SECUNDARIO', '34', 'H', 'V', 1)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, DTAADMISSAO, ATIVID, TipMovto) VALUES (43, 1, 2023, 3, 1, 1, '2022-02-01', 0, 1)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (43, 1, 1, 1, 'ANA FERIAS')",
                 "INSERT INTO ControleFerias (CODEMP, CODFIRMA, CHAPA, DIGITO, AquisitivoInicial, Aquisitivofinal, LimitePagamento, FaltasInjustificadas, Afastado, Gozo, Pecunia, Saldo) VALUES (43, 1, 1, 1, '2022-02-01', '2023-01-31', '2023-12-31', 0, 0, 0, 0, 30)",
                 "INSERT INTO VALORES (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, VINCRAIS, MOVTO) VALUES (43, 1, 2023, 3, 1, 1, 30, 99)")
        Abre(Sub(f) Assert.Empty(Salva(f)))
        Assert.Equal({34}, Dapper.SqlMapper.Query(Of Integer)((New Connection).banco, "SELECT CODTAB FROM AFTAI10 WHERE CODEMP = 43 AND ANO = 2023"))
        Assert.Equal(9, Valor(Of Integer)("SELECT CODVENDES FROM AFTAI10 WHERE CODEMP = 43 AND ANO = 2023"))
    End Sub

    <Fact>
    Public Sub RecusaSemLancamentoAutomatico()
        Prepara(0)
        Dim textos As List(Of String) = Nothing
        Abre(Sub(f) textos = Salva(f))
        Assert.Contains(textos, Function(t) t.Contains("Lançamento de Férias Automático"))
        Assert.Empty(Lancamentos())
    End Sub

    ''' <summary>
    ''' The period is picked in its grid; 20 days taken leave 10, and deleting the entry gives the
    ''' 30 days back and removes its month entry.
    ''' </summary>
    <Fact>
    Public Sub SaldoDoPeriodoAposSalvarEExcluir()
        Prepara(1)
        ' A sick-pay leave from 01/07/2021 to 11/02/2022 lies 10 days in the period: the days before
        ' the period do not count towards the 180 that take the vacation away.
        Executar("INSERT INTO AFPAI99 (CODEMP, CODFIRMA, CHAPA, DIGITO, Codigo, CODMOT, INICIO, retorno, Tipo, FERIAS) VALUES (45, 1, 1, 1, 1, 40, '2021-07-01', '2022-02-11', 2, 2)")
        Abre(Sub(f)
                 Dim g = f.controleGridControl.Controls.OfType(Of DataGridView)().First()
                 Dim col = g.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Name = "colSaldo").Index
                 g.CurrentCell = g(col, 0)
                 GetType(DataGridView).GetMethod("OnCellMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellMouseEventArgs(col, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
                 Assert.Empty(Salva(f, 20))
                 Dim p = Periodos().Single()
                 Assert.Equal({20, 0, 10}, {p.Gozo, p.Pecunia, p.Saldo})
                 Assert.Equal(1, f.lancamentoGridView.RowCount)
                 Assert.Empty(Dialogos.Capturar(Sub() Botao(f, "excluirButton").PerformClick()).Skip(1))
             End Sub)
        Dim q = Periodos().Single()
        Assert.Equal({0, 0, 30}, {q.Gozo, q.Pecunia, q.Saldo})
        Assert.Empty(Lancamentos())
        Assert.Equal(0, Dapper.SqlMapper.Query(Of Integer)((New Connection).banco, "SELECT COUNT(*) FROM AFTAI10 WHERE CODEMP = 45").Single())
        ' Another workstation excludes the period and its entries while the screen still lists it:
        ' picking it in the grid then shows no entry.
        Abre(Sub(f)
                 Assert.Empty(Salva(f, 20))
                 Executar("DELETE FROM ControleFerias WHERE CODEMP = 45", "DELETE FROM TbControleFeriasLancamento WHERE CODEMP = 45")
                 Dim g = f.controleGridControl.Controls.OfType(Of DataGridView)().First()
                 Dim col = g.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Name = "colSaldo").Index
                 g.CurrentCell = g(col, 0)
                 GetType(DataGridView).GetMethod("OnCellMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellMouseEventArgs(col, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
                 Assert.Equal({"", "0"}, {f.gozoTextBox.Text, f.lancamentoGridView.RowCount.ToString()})
                 ' Saving there again cannot update the balance of the period that is gone: the error is
                 ' shown after the question on the earlier entry.
                 Assert.Equal(2, Salva(f, 20).Count)
             End Sub)
    End Sub

    ''' <summary>The screen opens on an employee with no acquisition period yet, and one can be included with 30 days.</summary>
    <Fact>
    Public Sub IncluiPeriodoAquisitivo()
        Prepara(1)
        Executar("DELETE FROM ControleFerias WHERE CODEMP = 45")
        Abre(Sub(f)
                 f.aquisitivoInicialPeriodoAquiTextBox.Text = "01/02/2023"
                 f.aquisitivoFinalPeriodoAquiTextBox.Text = "31/01/2024"
                 f.limitePagaPeriAquiTextBox.Text = "31/12/2024"
                 Botao(f, "gravarPeriodoAquiButton", "ToolStrip4").PerformClick()
                 Assert.Equal(New Date(2023, 2, 1), f.controleGridView.GetRowCellValue(0, "AquisitivoInicial"))
             End Sub)
        Dim p = Periodos().Single()
        Assert.Equal(New Date(2023, 2, 1), p.AquisitivoInicial.Value)
        Assert.Equal(30, p.Saldo)
        ' Excluding it leaves firm 2's employee 1, whose period has the same dates.
        Executar("INSERT INTO ControleFerias (CODEMP, CODFIRMA, CHAPA, DIGITO, AquisitivoInicial, Aquisitivofinal, LimitePagamento, Saldo) VALUES (45, 2, 1, 1, '2023-02-01', '2024-01-31', '2024-12-31', 30)")
        Abre(Sub(f) Clicar(X(f, "ExcluirAquisitivoButton")))
        Assert.Equal({2}, Dapper.SqlMapper.Query(Of Integer)((New Connection).banco, "SELECT CODFIRMA FROM ControleFerias WHERE CODEMP = 45 AND CHAPA = 1"))
    End Sub

    ''' <summary>
    ''' Collective vacation for the active employees: employee 2 has no acquisition period, so one is
    ''' generated from his admission (15/02/2022); each takes 30 days of that period and gets the
    ''' month's 1/3 item.
    ''' </summary>
    <Fact>
    Public Sub FeriasColetivasGeramPeriodoELancam()
        Prepara(1)
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, DTAADMISSAO, ATIVID, TipMovto) VALUES (45, 1, 2023, 3, 2, 2, '2022-02-15', 0, 1)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (45, 1, 2, 2, 'BRUNO FERIAS')",
                 "UPDATE AFPAI07 SET CGFUNCAO = 3 WHERE CODEMP = 45",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, Periodicidade) VALUES (45, 1, 2023, 3, 3, 'AUXILIAR', 12)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, DESDET, CodTab, LANC, Geral, Ativo) VALUES (45, 1, 2023, 3, 8, 'FALTA', 'FALTA', '27', 'H', 'D', 1)",
                 "INSERT INTO AFPAI99 (CODEMP, CODFIRMA, CHAPA, DIGITO, Codigo, CODMOT, INICIO, retorno, Tipo, FERIAS) VALUES (45, 1, 1, 1, 1, 40, '2022-06-01', '2022-06-11', 2, 2)")
        Dim textos As New List(Of String)
        Abre(Sub(f)
                 f.TabPrincipal.SelectedIndex = 1
                 textos.AddRange(Dialogos.Capturar(Sub() Botao(f, "novoButton").PerformClick()))
                 f.inicioGozoColetivoTextBox.Text = "01/03/2023"
                 f.finalGozoColetivoTextBox.Text = "30/03/2023"
                 f.gozoColetivoTextBox.Text = "30"
                 f.pecuniaColetivoTextBox.Text = "0"
                 f.tipoColetivoComboBox.SelectedIndex = 0
                 ' The balance before the entry is the full 30 days, with a sick-pay leave in the period.
                 Dim saldo = Function(n As String) CInt(GetType(ControleFeriasForm).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                 f.VerificaSaldoN("02/01/2022", "01/31/2023", 1)
                 Assert.Equal(30, saldo("SaldoN"))
                 ' Days typed with a letter O stop the entry with the error shown, and nothing is written.
                 f.gozoColetivoTextBox.Text = "3O"
                 Assert.Contains("3O", Dialogos.Capturar(Sub() Botao(f, "salvarButton").PerformClick()).Single())
                 Assert.Empty(Lancamentos())
                 f.gozoColetivoTextBox.Text = "30"
                 ' With the pecúnia left empty only the gozo days are booked.
                 f.pecuniaColetivoTextBox.Text = ""
                 textos.AddRange(Dialogos.Capturar(Sub() Botao(f, "salvarButton").PerformClick()))
                 Assert.Equal("1", f.codigoTextBox.Text)
             End Sub)
        Assert.Equal({"Lançamento de férias coletivo efetuado com sucesso!"}, textos)
        Dim c = New Connection().banco
        Dim p = Dapper.SqlMapper.Query(Of ControleFerias)(c, "SELECT CHAPA AS Codigo, AquisitivoInicial, Aquisitivofinal, LimitePagamento, Gozo, Saldo FROM ControleFerias WHERE CODEMP = 45 ORDER BY CHAPA, AquisitivoInicial").ToList()
        ' Each employee's periods run from the admission up to the current year's; the days come out of the first.
        Assert.Equal({1, 1, 2, 2}, p.Select(Function(x) x.Codigo))
        Assert.Equal({30, 0, 0, 30, 30, 0, 0, 30}, p.SelectMany(Function(x) {x.Gozo, x.Saldo}).Select(Function(v) CInt(v)))
        Assert.Equal(New Date(2023, 2, 15), p(3).AquisitivoInicial.Value)
        Assert.Equal({New Date(2022, 2, 15), New Date(2023, 2, 14), New Date(2024, 1, 15)}, {p(2).AquisitivoInicial.Value, p(2).Aquisitivofinal.Value, p(2).LimitePagamento.Value})
        Assert.Equal({1, 2}, Dapper.SqlMapper.Query(Of Integer)(c, "SELECT CHAPA FROM TbControleFeriasLancamento WHERE CODEMP = 45 AND Gozo = 30 ORDER BY CHAPA"))
        Assert.Equal({1, 2}, Dapper.SqlMapper.Query(Of Integer)(c, "SELECT CHAPA FROM AFTAI10 WHERE CODEMP = 45 AND CODVENDES = 7 AND CODTAB = 29 AND HVENDES = 30 ORDER BY CHAPA"))
        ' A selection kept without saving, with Bruno's person in charge unchecked, leaves him out of
        ' the next collective entry: only Ana takes 30 days of her second period.
        Executar("DELETE FROM RHResp WHERE RHResp IN (4501, 4502)",
                 "INSERT INTO RHResp (RHResp, NOME) VALUES (4501, 'RESP ANA'), (4502, 'RESP BRUNO')",
                 "UPDATE AFPAI07 SET RHResp = 4500 + CHAPA WHERE CODEMP = 45")
        textos.Clear()
        Abre(Sub(f)
                 f.TabPrincipal.SelectedIndex = 1
                 NoDialogo(Of SelecaoForm)(Sub() Clicar(f, "selecaoButton", "coletivoToolStrip"),
                                           Sub(d)
                                               d.selecaoTabControl.SelectedTabPage = d.rhResponsavelTabPage
                                               Dim i = d.rhResponsavelList.FindIndex(Function(r) r.Codigo = 4502)
                                               d.RHResponsavelGridView.SetRowCellValue(i, "Selecionado", False)
                                               X(d, "salvarButton").PerformClick()
                                           End Sub)
                 textos.AddRange(Dialogos.Capturar(Sub() Botao(f, "novoButton").PerformClick()))
                 f.inicioGozoColetivoTextBox.Text = "01/03/2023"
                 f.finalGozoColetivoTextBox.Text = "30/03/2023"
                 f.gozoColetivoTextBox.Text = "30"
                 f.pecuniaColetivoTextBox.Text = "0"
                 f.tipoColetivoComboBox.SelectedIndex = 0
                 textos.AddRange(Dialogos.Capturar(Sub() Botao(f, "salvarButton").PerformClick()))
             End Sub)
        Assert.Equal({"Lançamento de férias coletivo efetuado com sucesso!"}, textos)
        Assert.Equal({1, 1, 2}, Dapper.SqlMapper.Query(Of Integer)(c, "SELECT CHAPA FROM TbControleFeriasLancamento WHERE CODEMP = 45 AND Gozo = 30 ORDER BY CHAPA"))
    End Sub

    ''' <summary>
    ''' A convocation on 21/03 cancels the last 10 of the 30 days taken: they go back to the period's
    ''' balance, and deleting the convocation takes them out again.
    ''' </summary>
    <Fact>
    Public Sub ConvocacaoDevolveDiasAoSaldo()
        Prepara(1)
        Abre(Sub(f) Salva(f))
        Dim textos As New List(Of String)
        Dim depois As ControleFerias = Nothing
        Abre(Sub(f)
                 f.dataCancelamentoTextBox.Text = "20/03/2023"
                 f.dataConvocacaoTextBox.Text = "21/03/2023"
                 f.tipoDocumentoComboBox.SelectedIndex = 0
                 f.numeroDocumentoTextBox.Text = "12"
                 f.dataDocumentoTextBox.Text = "20/03/2023"
                 textos.AddRange(Dialogos.Capturar(Sub() Botao(f, "gravarConvocacaoFeriasButton", "ToolStrip5").PerformClick()))
                 depois = Periodos().Single()
                 textos.AddRange(Dialogos.Capturar(Sub() Botao(f, "excluirConvocacaoFeriasButton", "ToolStrip5").PerformClick()))
             End Sub)
        Assert.Equal({"Registro gravado com sucesso.", "Tem certeza que deseja excluir o registro?", "Registro excluído com sucesso."}, textos)
        Assert.Equal({20, 10}, {depois.Gozo, depois.Saldo})
        Dim p = Periodos().Single()
        Assert.Equal({30, 0}, {p.Gozo, p.Saldo})
    End Sub

    ''' <summary>
    ''' Changing a saved 30-day entry to 20 days rewrites it and the month's 1/3 item, and leaves 10
    ''' days in the period.
    ''' </summary>
    <Fact>
    Public Sub AlteracaoDoLancamentoRecalculaSaldo()
        Prepara(1)
        Abre(Sub(f) Salva(f))
        Dim textos As New List(Of String)
        Abre(Sub(f)
                 Assert.Equal("30", f.gozoTextBox.Text)
                 textos.AddRange(Dialogos.Capturar(Sub() Botao(f, "alterarButton").PerformClick()))
                 f.finalGozoTextBox.Text = "20/03/2023"
                 f.gozoTextBox.Text = "20"
                 textos.AddRange(Dialogos.Capturar(Sub() Botao(f, "salvarButton").PerformClick()))
             End Sub)
        Assert.Equal({"Já existe lançamento anterior. Total será de 20 dias de férias. Deseja continuar?"}, textos)
        Assert.Equal(20, Lancamentos().Single().Gozo)
        Dim p = Periodos().Single()
        Assert.Equal({20, 10}, {p.Gozo, p.Saldo})
        Assert.Equal(20.0, Dapper.SqlMapper.Query(Of Double)((New Connection).banco, "SELECT HVENDES FROM AFTAI10 WHERE CODEMP = 45 AND CODTAB = 29").Single())
    End Sub

    ''' <summary>Paid in a month before the current one, the entry is kept but no 1/3 item is entered.</summary>
    <Fact>
    Public Sub CompetenciaAnteriorNaoLancaItem()
        Prepara(1)
        Dim textos As List(Of String) = Nothing
        Abre(Sub(f) textos = Salva(f, 30, "02/2023"))
        Assert.Equal({"Competência Pagamento menor que a competência atual." & vbNewLine & "O lançamento automático não será efetuado."}, textos)
        Assert.Equal(30, Lancamentos().Single().Gozo)
        Assert.Equal(0, Periodos().Single().Saldo)
        Assert.Equal(0, Dapper.SqlMapper.Query(Of Integer)((New Connection).banco, "SELECT COUNT(*) FROM AFTAI10 WHERE CODEMP = 45").Single())
    End Sub

    ''' <summary>The vacation and CTPS receipts open for the employee on screen (their print handlers are empty).</summary>
    <Fact>
    Public Sub RecibosAbremComOFuncionario()
        Prepara(1)
        Dim vistos As New List(Of String)
        Dim ver = Sub(d As Form) vistos.Add(String.Join("|", {"funcionarioTextBox", "descricaoTextBox", "funcionarioInicialTextBox", "descricaoInicialTextBox"}.SelectMany(Function(n) d.Controls.Find(n, True)).Select(Function(t) t.Text)))
        Abre(Sub(f)
                 NoDialogo(Of ReciboFeriasForm)(Sub() f.ReciboFeriasButton.PerformClick(), ver)
                 NoDialogo(Of RelCTPSForm)(Sub() f.ReciboCTPSButton.PerformClick(), ver)
             End Sub)
        Assert.Equal({"1|ANA FERIAS", "1|ANA FERIAS"}, vistos)
    End Sub
End Class

Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The self-employed calculation opened from the self-employed register and the complementary exams
''' opened from the occupational exams, each opener shown as its launcher button shows it.
''' </summary>
<Collection("Banco")>
Public Class DialogosAutonomoPcmsoTests

    ''' <summary>Focuses a row of the dialog's grid and raises its cell click, as a mouse click on it does.</summary>
    Private Shared Sub ClicarLinha(d As Form, linha As Integer)
        ' Inside this class, calls to ClicarLinha find this member before the Telas one: it raises
        ' the DevExpress view's own row-cell click rather than a mouse-up on an inner
        ' DataGridView.
        Dim vista = CType(C(Of DevExpress.XtraGrid.GridControl)(d, "examesGridControl").MainView, DevExpress.XtraGrid.Views.Grid.GridView)
        vista.FocusedRowHandle = linha
        ' Focus is moved first so that a handler reading the focused row sees linha.
        ' RaiseRowCellClick is non-public, so it is reached by reflection, and the event is given
        ' no column.
        vista.GetType().GetMethod("RaiseRowCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(vista, {New DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs(MouseButtons.Left, 1, 0, 0, linha, Nothing)})
    End Sub

    ''' <summary>Opens a search through abrir, records the codes it lists and double-clicks the row of codigo.</summary>
    Private Shared Function Pesquisar(Of T As Form)(abrir As Action, codigo As String) As List(Of String)
        ' Filled inside the dialog's callback and read by the caller once NoDialogo returns, which
        ' is after abrir has returned and the dialog has been closed.
        Dim codigos As New List(Of String)
        NoDialogo(Of T)(abrir,
            Sub(p)
                Dim grade = C(Of DevExpress.XtraGrid.GridControl)(p, "consultaGridControl")
                Dim vista = CType(grade.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                ' Rows are read in handle order 0 to DataRowCount - 1, so a code's index in
                ' codigos is also its row handle, which the next line relies on.
                For i = 0 To vista.DataRowCount - 1 : codigos.Add(CStr(vista.GetRowCellValue(i, "Codigo"))) : Next
                vista.FocusedRowHandle = codigos.IndexOf(codigo)
                ' Control.OnDoubleClick is protected, so reflection raises the grid's DoubleClick
                ' as a user's double-click would. Focus is set first so that the double-click acts
                ' on the row of codigo.
                GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grade, {EventArgs.Empty})
            End Sub)
        Return codigos
    End Function

    ''' <summary>Enter pressed in a box.</summary>
    Private Shared Sub Enter(caixa As Control)
        ' Calls the protected OnKeyDown directly, so only the box's own KeyDown handlers see the
        ' Enter; no key preview or command-key processing takes part.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(caixa, {New KeyEventArgs(Keys.Enter)})
    End Sub

    ''' <summary>The entries of worker 501's calculation in the self-employed calculation table.</summary>
    Private Shared Function Lancamentos() As Integer
        ' The Using closes the connection even when the query throws; CodAut is compared as text,
        ' so the code is quoted.
        Using banco = (New Connection).banco
            banco.Open()
            Return CInt(New SqlClient.SqlCommand("SELECT COUNT(*) FROM CalculoAutonomo WHERE CODEMP = 56 AND CodAut = '501'", banco).ExecuteScalar())
        End Using
    End Function

    ''' <summary>
    ''' Self-employed worker 501 of company 56 (ISS 5%), the July 2026 tables (the INSS ceiling
    ''' SMTAB_04 a decimal number, as the Entidade screen saves it) and the employer's classification.
    ''' </summary>
    Private Shared Sub DadosAutonomo(classificacao As String)
        ' The same shared context that Contexto(56, 2026, 7) sets. The calculation screens read
        ' company, year and month from it.
        Call New Utils().AlimentaShared(56, 1, 2026, 7, "BW", False, 99)
        ' Each insert is preceded by a delete of the same rows, so a rerun on the shared database
        ' starts from the same state. InformacaoEmpregador is emptied whole, leaving only the one
        ' classification row. classificacao is concatenated unquoted, so callers pass numeric text
        ' such as "85".
        Executar("DELETE FROM AFPAI01 WHERE CODEMP = 56 AND ANO = 2026 AND MES = 7",
                 "DELETE FROM AFPAI09A WHERE CODEMP = 56 AND CHAPA = 501",
                 "DELETE FROM AFPAI07A WHERE CODEMP = 56 AND CHAPA = 501",
                 "DELETE FROM CalculoAutonomo WHERE CODEMP = 56 AND CodAut = '501'",
                 "DELETE FROM tbinssemp WHERE CODEMP = 56 AND CHAPA = 501",
                 "DELETE FROM InformacaoEmpregador",
                 "DELETE FROM OCORRENCIA WHERE Codigo = 5",
                 "INSERT INTO OCORRENCIA (Codigo, DESCRICAO) VALUES (5, 'Mais de um vínculo')",
                 "INSERT INTO InformacaoEmpregador (ClassificacaoTributaria) VALUES (" & classificacao & ")",
                 "INSERT INTO AFPAI01 (CODEMP, ANO, MES, SMTAB_04, TETOIR, FXIRRF_01, ALIQIRRF_01, DEDIRRF_01, FXIRRF_02, ALIQIRRF_02, DEDIRRF_02, FXIRRF_03, ALIQIRRF_03, DEDIRRF_03, FXIRRF_04, ALIQIRRF_04, DEDIRRF_04, MINIMO_IR) " &
                 "VALUES (56, 2026, 7, 8475.55, 2428.80, 2826.65, 7.5, 182.16, 3751.05, 15, 394.16, 4664.68, 22.5, 675.49, 999999, 27.5, 908.73, 10)",
                 "INSERT INTO AFPAI09A (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, PorcISS, Ativo, GeraSefip, NaoGerarEsocial) VALUES (56, 1, 501, 3, 'Rui Eletricista', 5, 1, 'False', 0)")
    End Sub

    ''' <summary>Opens the register on worker 501 and its calculation through Calcular.</summary>
    Private Shared Function AbrirCalculo(cadastro As CadastroAutonomoForm, Optional sefip As Boolean = False) As CalculoAutonomoForm
        ' Shown before Carregar so that whatever the form's Load sets runs before the worker's
        ' record fills the fields.
        cadastro.Show()
        cadastro.Carregar((New CadastroAutonomoBusiness).GetAutonomo(501))
        ' This box decides whether the calculation demands an occurrence. With True the label
        ' reads "Ocorrência*", as the third test checks.
        C(Of CheckBox)(cadastro, "geraSefipCheckBox").Checked = sefip
        Assert.Empty(Clicar(cadastro, "calcularButton"))
        ' Single fails if a calculation form from an earlier call is still open, so callers
        ' dispose each one before opening the next.
        Return Application.OpenForms.OfType(Of CalculoAutonomoForm).Single()
    End Function

    ''' <summary>The occupational exams screen with a new exam of worker chapa saved through it.</summary>
    Private Shared Function ExameOcupacional(chapa As Integer) As PCMSOExamesOcupacionaisForm
        Call New Utils().AlimentaShared(16, 1, 2019, 5, "BW", False, 99)
        ' Each test passes its own chapa (91, 92), so their exams and lookups of List(chapa) do
        ' not mix. Procedure 0583 is recreated in the FolhaAuxiliar database, where the procedure
        ' search reads.
        Executar($"INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO) VALUES (16, 1, 2019, 5, {chapa}, 2)",
                 $"INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (16, 1, {chapa}, 2, 'Vera')",
                 "DELETE FROM [FolhaAuxiliar].[dbo].Tabela27 WHERE Codigo = '0583'",
                 "INSERT INTO [FolhaAuxiliar].[dbo].Tabela27 (Codigo, DESCRICAO) VALUES ('0583', 'Audiometria')")
        Dim profissional As New ProfissionalSaudeBusiness
        ' The professional table is created and altered before the insert, so the insert has its
        ' columns whatever state the database is in.
        profissional.CreateTableProfissional()
        profissional.AlteraTableProfissional()
        Assert.True(profissional.Insert(New ProfissionalSaude With {.TIPO = "0", .NOME = "Ana Medica", .CPF = "52998224725", .ORGAOCLASSE = "1", .UF = "SP", .NUMEROINSCRICAO = "78"}))
        Dim f As New PCMSOExamesOcupacionaisForm
        f.Show()
        f.novoButton.PerformClick()
        ' Before any exam is saved, the complementary exams button refuses with this message and
        ' opens no dialog.
        Assert.Equal({"Registro não encontrado!"}, Dialogos.Capturar(Sub() f.complementaresButton.PerformClick()))
        ' An Integer assigned to Text relies on implicit conversion.
        f.chapaTextBox.Text = chapa
        ' The professional inserted just above, so the exam refers to an existing one.
        f.profissionalTextBox.Text = profissional.GetLast().ID
        f.tipoExameComboBox.SelectedIndex = 0
        f.dataExameTextBox.Text = "06/05/2019"
        f.resultadoComboBox.SelectedIndex = 0
        Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
        Return f
    End Function

    <Fact>
    Public Sub CalculoAutonomoCalculaESalvaPeloCadastro()
        DadosAutonomo("85")
        ' The resources are disposed in reverse order: the calculation form first, then the
        ' register.
        Using cadastro As New CadastroAutonomoForm, f = AbrirCalculo(cadastro)
            Assert.Equal("Rui Eletricista", C(Of TextBox)(f, "nomeTextBox").Text)
            ' Alterar puts the form in edit mode; the eSocial category description is filled by
            ' then.
            Clicar(f, "alterarButton")
            Assert.Equal("Contribuinte individual - Autônomo em geral", C(Of TextBox)(f, "descricaoCategoriaeSocialTextBox").Text)
            C(Of TextBox)(f, "dataPagamentoTextBox").Text = "15072026"
            ' Erased and typed key by key: each digit goes in at the caret, over any selection.
            C(Of TextBox)(f, "rendimentoTextBox").Text = ""
            ' After the box is cleared the caret is at 0, and each insert moves it past the new
            ' digit, so the text grows 6, 60, 600, 6000. The figures below must be those of the
            ' last change.
            For Each tecla In "6000" : C(Of TextBox)(f, "rendimentoTextBox").SelectedText = tecla : Next
            ' INSS 11% of 6000; employer 20%; IRRF (6000 - 660) × 27,5% - 908,73 = 559,77, less the
            ' 2026 reduction 978,62 - 0,133145 × 6000 = 179,75; ISS 5%.
            Assert.Equal("660,00", C(Of TextBox)(f, "funcionalTextBox").Text)
            Assert.Equal("1.200,00", C(Of TextBox)(f, "patronalTextBox").Text)
            ' 559,77 - 179,75 = 380,02.
            Assert.Equal("380,02", C(Of TextBox)(f, "IRRFTextBox").Text)
            Assert.Equal("300,00", C(Of TextBox)(f, "ISSTextBox").Text)
            ' 6000 - 660 - 380,02 - 300 = 4659,98. The employer's 1200 is not taken from the
            ' worker's net.
            Assert.Equal("4.659,98", C(Of TextBox)(f, "TotalTextBox").Text)
            C(Of TextBox)(f, "ocorrenciaTextBox").Text = "01"
            Assert.Empty(Clicar(f, "salvarButton"))
            ' Edited again after the save, it keeps the occurrence just saved.
            Clicar(f, "alterarButton")
            Assert.Equal("01", C(Of TextBox)(f, "ocorrenciaTextBox").Text)
        End Using
        Dim salvo = (New CalculoAutonomoBusiness).GetCalculoAutonomo(501)
        Assert.Equal(New Date(2026, 7, 15), salvo.DATA.Value)
        Assert.Equal("701", salvo.CodCateg)
        Assert.Equal(6000D, salvo.RENDIMENTO.Value)
        Assert.Equal(1200D, salvo.INSSP.Value)
        Assert.Equal(4659.98D, salvo.LIQUIDO.Value)
        Dim lancados As New List(Of Decimal)
        Using banco = (New Connection).banco
            banco.Open()
            ' Ordered by item code so the four values below come in a fixed order regardless of
            ' insertion order.
            Using cmd As New SqlClient.SqlCommand("SELECT Valor FROM CalculoAutonomo WHERE CODEMP = 56 AND CodAut = '501' ORDER BY CODVENDES", banco), r = cmd.ExecuteReader()
                While r.Read() : lancados.Add(r.GetDecimal(0)) : End While
            End Using
        End Using
        ' Income, INSS, IRRF and ISS are saved as entries; the employer's part is not among them.
        Assert.Equal({6000D, 660D, 380.02D, 300D}, lancados)
    End Sub

    <Fact>
    Public Sub CalculoAutonomoLimitaINSSAoTetoComOutrasEmpresasENaoCobraPatronalDoOptante()
        DadosAutonomo("80")
        ' Other companies already took 5000 of the 8475,55 ceiling: the base is 3475,55.
        Executar("INSERT INTO tbinssemp (CODEMP, CODFIRMA, ANO, MES, CHAPA, BaseINSS, TipoTrabalhador) VALUES (56, 1, 2026, 7, 501, 5000, 2)")
        Using cadastro As New CadastroAutonomoForm, f = AbrirCalculo(cadastro)
            Clicar(f, "alterarButton")
            C(Of TextBox)(f, "rendimentoTextBox").Text = "6000"
            ' Classification 80 pays 20% of the base and no employer's part.
            Assert.Equal("695,11", C(Of TextBox)(f, "funcionalTextBox").Text)
            Assert.Equal("0,00", C(Of TextBox)(f, "patronalTextBox").Text)
            ' Worker 502, loaded through Pesquisar, has no base in other companies: the whole 6000.
            Executar("INSERT INTO AFPAI09A (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, PorcISS, Ativo, GeraSefip, NaoGerarEsocial) VALUES (56, 1, 502, 1, 'Ivo Pedreiro', 5, 1, 'False', 0)",
                     "INSERT INTO AFPAI07A (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, NOME, RENDIMENTO, OCORRENCIA) VALUES (56, 1, 2026, 7, 502, 1, 'Ivo Pedreiro', 1000, '01')")
            ' Cancel leaves edit mode before the search is opened.
            Clicar(f, "cancelarButton")
            Assert.Contains("502", Pesquisar(Of PesquisaCalculoAutonomoForm)(Sub() Clicar(f, "pesquisarButton"), "502"))
            Clicar(f, "alterarButton")
            ' A saved calculation loaded through Pesquisar keeps its occurrence, not the default 05.
            Assert.Equal("01", C(Of TextBox)(f, "ocorrenciaTextBox").Text)
            C(Of TextBox)(f, "rendimentoTextBox").Text = "6000"
            ' 20% of 6000 = 1200, since 502 has no base elsewhere to shorten the ceiling.
            Assert.Equal("1.200,00", C(Of TextBox)(f, "funcionalTextBox").Text)
        End Using
        ' Removes what this test alone added, so later tests see neither the classification nor
        ' worker 502.
        Executar("DELETE FROM InformacaoEmpregador", "DELETE FROM AFPAI09A WHERE CODEMP = 56 AND CHAPA = 502", "DELETE FROM AFPAI07A WHERE CODEMP = 56 AND CHAPA = 502")
    End Sub

    <Fact>
    Public Sub CalculoAutonomoComSefipExigeOcorrenciaEExcluiOCalculo()
        DadosAutonomo("85")
        Using cadastro As New CadastroAutonomoForm
            ' An inner Using, so this calculation form is closed before the second AbrirCalculo,
            ' whose Single needs exactly one open.
            Using f = AbrirCalculo(cadastro, True)
                Assert.Equal("Ocorrência*", C(Of Label)(f, "ocorrenciaLabel").Text)
                Clicar(f, "alterarButton")
                ' A worker with no calculation starts with occurrence 05.
                Assert.Equal("Mais de um vínculo", C(Of TextBox)(f, "descricaoOcorrenciaTextBox").Text)
                C(Of TextBox)(f, "ocorrenciaTextBox").Text = "1"
                C(Of TextBox)(f, "dataPagamentoTextBox").Text = "20/07/2026"
                C(Of TextBox)(f, "rendimentoTextBox").Text = "1000"
                ' With SEFIP on, "1" is refused with this message while "05" is accepted below.
                Assert.Equal({"Campo Ocorrência obrigatório em branco!"}, Clicar(f, "salvarButton"))
                C(Of TextBox)(f, "ocorrenciaTextBox").Text = "05"
                Assert.Empty(Clicar(f, "salvarButton"))
            End Using
            ' Read after the form is disposed, from what the save wrote.
            Assert.Equal("05", (New CalculoAutonomoBusiness).GetCalculoAutonomo(501).OCORRENCIA)
            ' Reopened, it shows the saved calculation, which a new save replaces with its entries.
            Using f = AbrirCalculo(cadastro)
                Assert.Equal("1.000,00", C(Of TextBox)(f, "rendimentoTextBox").Text)
                Clicar(f, "alterarButton")
                C(Of TextBox)(f, "rendimentoTextBox").Text = "2000"
                Assert.Empty(Clicar(f, "salvarButton"))
                Assert.Equal(2000D, (New CalculoAutonomoBusiness).GetCalculoAutonomo(501).RENDIMENTO.Value)
                ' Still four entries after the second save, so the new save replaces the first
                ' one's entries rather than adding to them.
                Assert.Equal(4, Lancamentos())
                ' Pesquisar lists the month's calculations and loads the one chosen.
                Assert.Contains("501", Pesquisar(Of PesquisaCalculoAutonomoForm)(Sub() Clicar(f, "pesquisarButton"), "501"))
                Assert.Equal("2.000,00", C(Of TextBox)(f, "rendimentoTextBox").Text)
                ' Excluir removes it and its entries.
                Clicar(f, "excluirButton")
                Assert.Equal({"O Autônomo não possui calculo para exclusão!"}, Clicar(f, "excluirButton"))
            End Using
        End Using
        Assert.Null((New CalculoAutonomoBusiness).GetCalculoAutonomo(501))
        Assert.Equal(0, Lancamentos())
    End Sub

    <Fact>
    Public Sub CalculoAutonomoPesquisaOcorrenciaECategorias()
        DadosAutonomo("85")
        Executar("DELETE FROM CATEGORIA WHERE Codigo = 13", "INSERT INTO CATEGORIA (Codigo, DESCRICAO) VALUES (13, 'Contribuinte individual')")
        Using cadastro As New CadastroAutonomoForm, f = AbrirCalculo(cadastro)
            Clicar(f, "alterarButton")
            Dim ocorrencia = C(Of TextBox)(f, "ocorrenciaTextBox"), categoria = C(Of TextBox)(f, "categoriaTextBox"), eSocial = C(Of TextBox)(f, "categoriaeSocialTextBox")
            ' Both boxes are emptied because Enter opens the search on an empty box.
            ocorrencia.Text = ""
            eSocial.Text = ""
            ' Enter on an empty box opens its search; the code chosen fills it and its description.
            Assert.Equal({"5"}, Pesquisar(Of PesquisaOcorrenciaForm)(Sub() Enter(ocorrencia), "5"))
            Assert.Equal("Mais de um vínculo", C(Of TextBox)(f, "descricaoOcorrenciaTextBox").Text)
            Assert.Contains("13", Pesquisar(Of PesquisaCategoriaForm)(Sub() Enter(categoria), "13"))
            Assert.Equal("Contribuinte individual", C(Of TextBox)(f, "descricaoCategoriaTextBox").Text)
            ' Only the categories of workers with no employment bond are offered.
            Dim categorias = Pesquisar(Of PesquisaESocialCategoriaForm)(Sub() Enter(eSocial), "701")
            Assert.DoesNotContain("101", categorias)
            Assert.Equal("701", eSocial.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExamesComplementaresIncluiNoExameOcupacional()
        ' The values are collected inside the dialog's callback and asserted only after NoDialogo
        ' returns and the dialog is closed.
        Dim msgs As New List(Of String), linhas As Integer, procedimentos As New List(Of String)
        Using f = ExameOcupacional(91)
            NoDialogo(Of PCMSOExamesComplementaresForm)(Sub() f.complementaresButton.PerformClick(),
                Sub(d)
                    Clicar(d, "novoButton")
                    C(Of System.Windows.Forms.ComboBox)(d, "tipoExameComboBox").SelectedIndex = 0
                    C(Of TextBox)(d, "dataExameTextBox").Text = "07/05/2019"
                    C(Of System.Windows.Forms.ComboBox)(d, "ordemComboBox").SelectedIndex = 0
                    C(Of System.Windows.Forms.ComboBox)(d, "resultadoComboBox").SelectedIndex = 1
                    ' The first save, without a procedure, yields the message asserted below.
                    msgs.AddRange(Clicar(d, "salvarButton"))
                    ' Enter on the empty procedure opens its search.
                    procedimentos.AddRange(Pesquisar(Of PesquisaTabela27Form)(Sub() Enter(C(Of TextBox)(d, "codigoProcedimentoTextBox")), "0583"))
                    ' The second save, with 0583 chosen, adds to msgs nothing beyond the first
                    ' message, as the single-item assertion shows.
                    msgs.AddRange(Clicar(d, "salvarButton"))
                    ' DataSource is Object, so Count is late-bound.
                    linhas = C(Of DevExpress.XtraGrid.GridControl)(d, "examesGridControl").DataSource.Count
                End Sub)
        End Using
        ' The procedure is required.
        Assert.Equal({"Campo Procedimento obrigatório em branco!"}, msgs)
        Assert.Contains("0583", procedimentos)
        Assert.Equal(1, linhas)
        ' Single requires exactly one occupational exam for worker 91, the one ExameOcupacional
        ' saved.
        Dim idExame = (New PCMSOExamesOcupacionaisBusiness).List(91).Single().Id
        Dim salvo = (New PCMSOExamesComplementaresBusiness).List(idExame, 91).Single()
        Assert.Equal("0583 - Audiometria", salvo.ProcedimentoDescricao)
        ' Combo index 0 is stored as order "1 - inicial", and resultado index 1 as "2 - Alterado".
        Assert.Equal("1 - inicial", salvo.OrdemDescricao)
        Assert.Equal("2 - Alterado", salvo.ResultadoDescricao)
        ' The literal is month/day, 7 May 2019, matching "07/05/2019" typed day first.
        Assert.Equal(#5/7/2019#, salvo.DataExame.Value)
    End Sub

    <Fact>
    Public Sub ExamesComplementaresAlteraEExcluiOExameClicado()
        Dim msgs As New List(Of String), resultados As New List(Of String), linhas As New List(Of Integer)
        Using f = ExameOcupacional(92)
            NoDialogo(Of PCMSOExamesComplementaresForm)(Sub() f.complementaresButton.PerformClick(),
                Sub(d)
                    ' Alterar with no exam saved gives the first expected message.
                    msgs.AddRange(Clicar(d, "alterarButton"))
                    Clicar(d, "novoButton")
                    C(Of System.Windows.Forms.ComboBox)(d, "tipoExameComboBox").SelectedIndex = 1
                    C(Of TextBox)(d, "dataExameTextBox").Text = "08/05/2019"
                    C(Of System.Windows.Forms.ComboBox)(d, "ordemComboBox").SelectedIndex = 1
                    C(Of TextBox)(d, "codigoProcedimentoTextBox").Text = "0583"
                    ' This save's messages are not kept; only the Alterar, the second save and the
                    ' Excluir feed msgs.
                    Clicar(d, "salvarButton")
                    ' The only row, the exam just saved.
                    ClicarLinha(d, 0)
                    Clicar(d, "alterarButton")
                    ' Index 3 is stored as "4 - Agravamento".
                    C(Of System.Windows.Forms.ComboBox)(d, "resultadoComboBox").SelectedIndex = 3
                    msgs.AddRange(Clicar(d, "salvarButton"))
                    Dim grade = C(Of DevExpress.XtraGrid.GridControl)(d, "examesGridControl")
                    resultados.AddRange(From x In CType(grade.DataSource, List(Of PCMSOExamesComplementares)) Select x.ResultadoDescricao)
                    ClicarLinha(d, 0)
                    ' The delete confirmation is answered Yes by Clicar and its text kept.
                    msgs.AddRange(Clicar(d, "excluirButton"))
                    linhas.Add(grade.DataSource.Count)
                End Sub)
        End Using
        Assert.Equal({"Registro não encontrado para alteração!", "Deseja realmente excluir esse registro?"}, msgs)
        Assert.Equal({"4 - Agravamento"}, resultados)
        Assert.Equal({0}, linhas)
        ' The deletion reached the database, not only the grid.
        Assert.Empty((New PCMSOExamesComplementaresBusiness).List((New PCMSOExamesOcupacionaisBusiness).List(92).Single().Id, 92))
    End Sub

End Class

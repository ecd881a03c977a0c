Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The training, environment, occupational exam and contractor screens, opened as their launcher
''' buttons open them: each one is driven through its buttons and what it saved is read back
''' through its Business class.
''' </summary>
<Collection("Banco")>
Public Class SaudeSeguranca2Tests


    ''' <summary>
    ''' Puts one worker into two tables. AFPAI07 holds the row for a company, year and month.
    ''' AFPAI09 holds the row with the name. Both rows use CODFIRMA 1 and DIGITO 2. Callers pass the
    ''' same three numbers they gave Contexto, so the screen opened next finds the worker in its
    ''' period.
    ''' </summary>
    Private Shared Sub NovoFuncionario(empresa As Integer, ano As Integer, mes As Integer, chapa As Integer, nome As String)
        Executar($"INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO) VALUES ({empresa}, 1, {ano}, {mes}, {chapa}, 2)",
                 $"INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES ({empresa}, 1, {chapa}, 2, '{nome}')")
    End Sub

    <Fact>
    Public Sub ResponsavelTreinamentoIncluiComCBO()
        ' Contexto's three numbers match the CODEMP, ANO and MES of the rows this test writes.
        Contexto(16, 2019, 5)
        ' Without this CBO row, typing 223505 below would leave the description box empty and the
        ' description assertion would fail.
        Executar("INSERT INTO CBO (Codigo, DESCRICAO, Tipo) VALUES ('223505', 'Enfermeiro', 'Ocupação')")
        Using f As New ResponsavelTreinamentoForm
            f.Show()
            f.novoButton.PerformClick()
            f.nomeTextBox.Text = "Helena Instrutora"
            f.cpfTextBox.Text = "52998224725"
            f.nacionalidadeComboBox.SelectedIndex = 0
            ' Index 1 of the type list is saved as "2", as the Tipo assertion below shows: the
            ' stored value is not the index.
            f.tipoComboBox.SelectedIndex = 1
            f.cboTextBox.Text = "223505"
            ' The description fills as soon as the code is typed, before any save, from the CBO
            ' row inserted above.
            Assert.Equal("Enfermeiro", f.cboDescricaoTextBox.Text)
            f.formacaoTextBox.Text = "Enfermagem do Trabalho"
            ' An empty message list means the save went through with no warning or refusal.
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
        End Using
        ' Last() is relied on to be the row this save wrote.
        Dim salvo = (New ResponsavelTreinamentoBusiness).List().Last()
        Assert.Equal("Helena Instrutora", salvo.Nome)
        Assert.Equal("2", salvo.Tipo)
        ' DescricaoCBO joins the code and the CBO description with " - ".
        Assert.Equal("223505 - Enfermeiro", salvo.DescricaoCBO)
    End Sub

    <Fact>
    Public Sub TreinamentosIncluiERecusaCodigoEmBranco()
        Contexto(16, 2019, 5)
        ' The training code is looked up in Tabela29, named here with its database and schema.
        Executar("INSERT INTO [FolhaAuxiliar].[dbo].Tabela29 (Codigo, DESCRICAO) VALUES ('3203', 'Treinamento de prevenção de incêndio')")
        Using f As New TreinamentosForm
            f.Show()
            f.novoButton.PerformClick()
            f.descricaoTextBox.Text = "Brigada 2019"
            f.dataInicioTextBox.Text = "10/06/2019"
            f.duracaoHorasTextBox.Text = "8"
            f.modalidadeComboBox.SelectedIndex = 0
            f.tipoComboBox.SelectedIndex = 1
            ' The code box is still empty at this point, so this first save must be refused with
            ' this message.
            Assert.Contains("Campo Treinamento obrigatorio em branco!", Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
            ' GetLast returning Nothing proves the refused save wrote no row.
            Assert.Null((New TreinamentosBusiness).GetLast())
            f.codigoTreinamentoTextBox.Text = "3203"
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
            ' The saved training takes its responsible professional and its workers.
            Dim responsaveis As New ResponsavelTreinamentoBusiness
            ' The table of responsible professionals is created before inserting into it, so the
            ' insert does not depend on which test runs first.
            responsaveis.CreateTableRespTreinamentos()
            ' This row is inserted through the business class, not a screen. The ID GetLast then
            ' reads is what the professional box takes.
            Assert.True(responsaveis.Insert(New ResponsavelTreinamento With {.Nome = "Lia Tecnica", .CPF = "52998224725", .Nacionalidade = "1", .Tipo = "1", .Formacao = "Bombeira", .CBO = "223505"}))
            ' Worker 41 is made in the period given to Contexto, so typing 41 finds Lucas.
            NovoFuncionario(16, 2019, 5, 41, "Lucas")
            f.profissionalTextBox.Text = responsaveis.GetLast().ID
            f.trabalhadorTextBox.Text = "41"
            Assert.Equal("Lucas", f.trabalhadorDescricaoTextBox.Text)
            ' Each include button adds a row to its own grid. The empty lists show that neither
            ' click raised a message.
            Assert.Empty(Dialogos.Capturar(Sub() f.incluirProfissionalButton.PerformClick()))
            Assert.Empty(Dialogos.Capturar(Sub() f.incluirTrabalhadorButton.PerformClick()))
            ' The same worker is typed again, so the next include tries a duplicate.
            f.trabalhadorTextBox.Text = "41"
            ' The duplicate is refused, and the grid counts below stay at one row each.
            Assert.Contains("Registro já existente!", Dialogos.Capturar(Sub() f.incluirTrabalhadorButton.PerformClick()))
            Assert.Equal(1, f.profissionalGridView.DataRowCount)
            Assert.Equal(1, f.trabalhadorGridView.DataRowCount)
        End Using
        Dim salvo = (New TreinamentosBusiness).GetLast()
        Assert.Equal("Brigada 2019", salvo.Descricao)
        ' The text "10/06/2019" was read day first, so it gives day 10 of month 6.
        Assert.Equal(#6/10/2019#, salvo.DataInicio.Value)
        Assert.Equal("2", salvo.Tipo)
        ' Single() also proves the refused first save left no second training. The description is
        ' the code and the Tabela29 text joined by " - ".
        Assert.Equal("3203 - Treinamento de prevenção de incêndio", (New TreinamentosBusiness).List().Single().DescricaoCodigoTreinamento)
    End Sub

    <Fact>
    Public Sub CadastroCursoIncluiNoFuncionario()
        Contexto(61, 2026, 8)
        ' Worker 55 gets DIGITO 2 here; the course saved below reads that digit back.
        NovoFuncionario(61, 2026, 8, 55, "Gil")
        Using f As New CadastroCursoForm
            f.Show()
            f.novoButton.PerformClick()
            f.chapaTextBox.Text = "55"
            ' Typing the chapa fills the name from the AFPAI09 row.
            Assert.Equal("Gil", f.nomeTextBox.Text)
            f.naturezaComboBox.SelectedIndex = 3
            f.dataInicioTextBox.Text = "02/03/2026"
            f.dataFimTextBox.Text = "30/03/2026"
            ' Hours are typed with a decimal comma, so "12,5" is saved as 12.5.
            f.horasTextBox.Text = "12,5"
            f.descricaoTextBox.Text = "Gestão pública"
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
            Assert.Equal(1, f.cursoGridView.DataRowCount)
        End Using
        ' GetCadastroCurso reads courses by chapa. Single() shows the save made exactly one.
        Dim salvo = (New CadastroCursoBusiness).GetCadastroCurso(55).Single()
        Assert.Equal(2026, salvo.Exercicio)
        ' The digit 2 was never typed on the screen; it matches the DIGITO written by
        ' NovoFuncionario.
        Assert.Equal(2, salvo.Digito)
        ' SomaHoras gets chapa 55, year 2026 and 4. The 4 pairs with the nature picked at index 3.
        ' It returns the one course's 12.5 hours.
        Assert.Equal(12.5D, (New CadastroCursoBusiness).SomaHoras(55, 2026, 4))
    End Sub

    <Fact>
    Public Sub CondAmbTrabRecusaAmbienteRepetido()
        Contexto(16, 2019, 5)
        ' Environment 7 is the row the typed code is looked up in to fill its description.
        Executar("INSERT INTO AmbienteTrabalho (Codigo, DESCRICAO) VALUES (7, 'Galpão de obras')")
        Using f As New CondAmbTrabForm
            f.Show()
            ' The same environment is saved twice: the first save must be accepted and the second
            ' refused as a repeat.
            For Each vez In {1, 2}
                f.novoButton.PerformClick()
                f.ambienteTextBox.Text = "7"
                Assert.Equal("Galpão de obras", f.ambienteDescricaoTextBox.Text)
                Dim msgs = Dialogos.Capturar(Sub() f.salvarButton.PerformClick())
                If vez = 1 Then Assert.Empty(msgs) Else Assert.Contains("Registro já existente!", msgs)
            Next
        End Using
        ' A single row in the list proves the refused second save wrote nothing. The description
        ' joins the code and the name with " - ".
        Assert.Equal("7 - Galpão de obras", (New CondAmbTrabBusiness).List().Single().DescricaoIDAmbienteTrabalho)
    End Sub

    <Fact>
    Public Sub SESMTIncluiComDadosDoFuncionario()
        Contexto(62, 2019, 9)
        NovoFuncionario(62, 2019, 9, 31, "Kleber")
        Using f As New SESMTForm
            f.Show()
            f.novoButton.PerformClick()
            ' Typing the chapa fills the name from the worker made just above in company 62, month
            ' 9.
            f.chapaTextBox.Text = "31"
            Assert.Equal("Kleber", f.nomeTextBox.Text)
            f.especialidadeTextBox.Text = "Engenheiro de Segurança"
            f.vigenciaInicioTextBox.Text = "01/09/2019"
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
        End Using
        Dim salvo = (New SESMTBusiness).GetLast()
        Assert.Equal(31, salvo.Chapa)
        Assert.Equal("Engenheiro de Segurança", salvo.Especialidade_MT)
        ' Ativo is never set on the screen, yet the new record is saved with 1.
        Assert.Equal(1, salvo.Ativo)
    End Sub

    <Fact>
    Public Sub PCMSOExamesOcupacionaisIncluiNoTrabalhador()
        Contexto(16, 2019, 5)
        NovoFuncionario(16, 2019, 5, 88, "Iris")
        Dim profissional As New ProfissionalSaudeBusiness
        ' The professional's table is created by its own screen; this test may run first.
        profissional.CreateTableProfissional()
        profissional.AlteraTableProfissional()
        ' The professional is inserted directly. Its ID is typed into the screen so the exam links
        ' to it.
        Assert.True(profissional.Insert(New ProfissionalSaude With {.TIPO = "0", .NOME = "Joao Medico", .CPF = "52998224725", .ORGAOCLASSE = "1", .UF = "SP", .NUMEROINSCRICAO = "77"}))
        Dim idProfissional = profissional.GetLast().ID
        Using f As New PCMSOExamesOcupacionaisForm
            f.Show()
            f.novoButton.PerformClick()
            f.chapaTextBox.Text = "88"
            Assert.Equal("Iris", f.nomeTextBox.Text)
            f.profissionalTextBox.Text = idProfissional
            ' Index 5 of the exam-type list is saved as "9", as asserted below: the stored code is
            ' not the index.
            f.tipoExameComboBox.SelectedIndex = 5
            f.dataExameTextBox.Text = "05/05/2019"
            ' Index 0 of the result list comes back with the description "1 - Apto".
            f.resultadoComboBox.SelectedIndex = 0
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
            Assert.Equal(1, f.examesGridView.DataRowCount)
        End Using
        ' List(88) reads the exams of chapa 88. Single() shows the save made exactly one.
        Dim salvo = (New PCMSOExamesOcupacionaisBusiness).List(88).Single()
        Assert.Equal("9", salvo.TipoExame)
        Assert.Equal("1 - Apto", salvo.DescricaoResultado)
        Assert.Equal(#5/5/2019#, salvo.DataExame)
    End Sub

    <Fact>
    Public Sub TomadorObrasRecusaCNPJRepetido()
        Contexto(16, 2019, 9)
        Using f As New TomadorObrasForm
            f.Show()
            ' Both passes use the same CNPJ under two names.
            For Each nome In {"Construtora Um", "Construtora Dois"}
                f.novoButton.PerformClick()
                f.tipoComboBox.SelectedIndex = 0
                f.numeroTextBox.Text = "04252011000110"
                f.nomeTomadorTextBox.Text = nome
                f.fapTextBox.Text = "0,5"
                f.contrataAprendizComboBox.SelectedIndex = 1
                Dim msgs = Dialogos.Capturar(Sub() f.salvarButton.PerformClick())
                ' The first name must save cleanly; the second is refused because the CNPJ
                ' repeats.
                If nome = "Construtora Um" Then Assert.Empty(msgs) Else Assert.Contains("CNPJ/CEI Já existente!", msgs)
            Next
        End Using
        ' Filtering by Numero keeps any other contractor in the list out of the check.
        Dim salvo = (New TomadorObrasBusiness).List().Single(Function(x) x.Numero = "04252011000110")
        Assert.Equal("Construtora Um", salvo.NomeTomador)
        ' The FAP typed with a decimal comma, "0,5", is stored as 0.5.
        Assert.Equal(0.5D, CDec(salvo.FAP))
    End Sub

    <Fact>
    Public Sub TomadorObraMovimentoIncluiNoMes()
        Contexto(16, 2019, 9)
        Dim tomadores As New TomadorObrasBusiness
        ' The contractor's table is created by its own screen; this test may run first.
        tomadores.CreateTableTomadorObra()
        ' The contractor goes in through the business class, not through its screen.
        Assert.True(tomadores.Insert(New TomadorObras With {.Tipo = "0", .Numero = "11222333000181", .NomeTomador = "Obra Centro"}))
        ' TomadorObrasRecusaCNPJRepetido saves another contractor under the same Contexto, so the
        ' list may hold more than one row. The ID is therefore found by CNPJ.
        Dim idTomador = tomadores.List().Single(Function(x) x.Numero = "11222333000181").ID
        Using f As New TomadorObraMovimentoForm
            f.Show()
            f.novoButton.PerformClick()
            ' Typing the contractor's ID fills its name from the row inserted above.
            f.tomadorTextBox.Text = idTomador
            Assert.Equal("Obra Centro", f.tomadorDescricaoTextBox.Text)
            ' The invoice is typed with a decimal comma and the retained amount as a whole number.
            f.faturaTextBox.Text = "1500,50"
            f.retidoTextBox.Text = "165"
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
            ' The report lists the month's amounts with their two decimals.
            Assert.Empty(Dialogos.Capturar(Sub() f.imprimirButton.PerformClick()))
            ' The report goes to a text file in Ambiente.Dados. Both amounts appear with a comma
            ' and two decimals, so 165 becomes 165,00, and the columns are separated by " | ".
            Assert.Contains("| 1500,50 | 165,00 |", IO.File.ReadAllText(IO.Path.Combine(Ambiente.Dados, "relatorio_TomadorObraMovimento.txt")))
        End Using
        Dim salvo = (New TomadorObraMovimentoBusiness).GetLast()
        ' No year or month is typed; the saved 2019 and 9 match the Contexto call.
        Assert.Equal(idTomador, salvo.IdTomador.Value)
        Assert.Equal(2019, salvo.Ano)
        Assert.Equal(9, salvo.Mes)
        Assert.Equal(1500.5D, CDec(salvo.Fatura))
    End Sub
End Class

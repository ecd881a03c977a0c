Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The launcher screens from ConvocacaoExameForm to FrmRelAbonada, opened as their buttons open
''' them: a record typed in and saved is read back through the Business class, printing goes
''' through the report stand-in, and a check of each screen refuses what it must.
''' </summary>
<Collection("Banco")>
Public Class TelasA2Tests

    ''' <summary>
    ''' Runs one SQL statement through Dapper on a new Connection's banco, binding the members of p
    ''' as parameters when it is given; the tests use it to seed or clear rows that the screens then
    ''' read.
    ''' </summary>
    Private Shared Sub Executar(sql As String, Optional p As Object = Nothing)
        Dapper.SqlMapper.Execute((New Connection).banco, sql, p)
    End Sub

    ''' <summary>Clicks a print button; returns what the report stand-in wrote for the layout.</summary>
    Private Shared Function Imprimir(botao As ToolStripItem, layout As String) As String
        ' The output file is deleted first, so the text read back can only come from this click;
        ' if the click writes nothing, ReadAllText throws and the test fails instead of passing on
        ' an older report.
        Dim saida = Path.Combine(Ambiente.Dados, layout & ".txt")
        If File.Exists(saida) Then File.Delete(saida)
        ' The click must raise no messages, so a refused print fails here before the file is read.
        Assert.Empty(Clicar(botao))
        Return File.ReadAllText(saida)
    End Function

    <Fact>
    Public Sub ElementoDespesaGravaImprimeERecusaCodigoRepetido()
        ' The same company, year and month values are used as the CODEMP, ANO and MES of the rows
        ' other tests seed, so a screen opened in this context finds those rows.
        Contexto(95, 2018, 12)
        Using f As New ElementoDespesaForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "codigoTextBox").Text = "319011"
            X(f, "descricaoTextBox").Text = "Vencimentos e Vantagens"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            ' The saved record is read back through the Business class rather than the form, so
            ' this proves the save reached the database.
            Assert.Equal("Vencimentos e Vantagens", (New ElementoDespesaBusiness).GetElementoDespesa("319011").Descricao)
            Assert.Contains("Vencimentos e Vantagens", Imprimir(X(f, "imprimirButton"), "relatorio_ElementoDespesa"))
            ' A second Novo with the same code must be refused; Assert.Contains on the message
            ' list needs an element equal to the whole text.
            X(f, "novoButton").PerformClick()
            X(f, "codigoTextBox").Text = "319011"
            X(f, "descricaoTextBox").Text = "Outro"
            Assert.Contains("Código Já existente!", Clicar(X(f, "salvarButton")))
        End Using
    End Sub

    <Fact>
    Public Sub FeriadoGravaExcluiERecusaDataInvalida()
        ' The first save uses a day that does not exist in its month and must be refused before
        ' the valid date is tried.
        Contexto(95, 2018, 12)
        Using f As New FeriadoForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "dataTextBox").Text = "31/02/2018"
            X(f, "descricaoTextBox").Text = "Carnaval"
            Assert.Contains("Campo Data Feriado obrigatorio inválido!", Clicar(X(f, "salvarButton")))
            X(f, "dataTextBox").Text = "13/02/2018"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Assert.Equal("Carnaval", (New FeriadoBusiness).GetFeriado(#02/13/2018#).Descricao)
            ' The delete confirmation shows up among the captured messages, and the record is gone
            ' afterwards, so the click runs through to the deletion.
            Assert.Contains("Deseja realmente excluir esse resgistro?", Clicar(X(f, "excluirButton")))
            Assert.Null((New FeriadoBusiness).GetFeriado(#02/13/2018#))
        End Using
    End Sub

    <Fact>
    Public Sub EspecialidadeGravaComFuncaoECBO()
        Contexto(95, 2018, 12)
        ' Seeds function 41, which the form looks up to fill the function description, and a CBO
        ' row for the code typed later.
        Executar("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, FuncaoAtiva) VALUES (95, 1, 2018, 12, 41, 'PROFESSOR', 1)")
        Executar("INSERT INTO CBO (Codigo, DESCRICAO, Tipo) VALUES ('231210', 'Professor de nível superior', 'Ocupação')")
        Using f As New EspecialidadeForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "codigoEspecialidadeTextBox").Text = "7"
            X(f, "descricaoEspecialidadeTextBox").Text = "Matemática"
            ' The function is checked before the other required fields: the first save fails on it
            ' even though CBO, vacancies and Ativo are also still empty.
            Assert.Contains("Campo Função obrigatório em branco!", Clicar(X(f, "salvarButton")))
            X(f, "funcaoTextBox").Text = "41"
            ' Typing the function code alone fills its description from the seeded AFPAI06 row.
            Assert.Equal("PROFESSOR", X(f, "funcaoDescricaoTextBox").Text)
            X(f, "cboTextBox").Text = "231210"
            X(f, "vagasTextBox").Text = "3"
            Assert.Contains("Campo Ativo obrigatório em branco", Clicar(X(f, "salvarButton")))
            X(f, "ativaComboBox").SelectedIndex = 0
            Assert.Empty(Clicar(X(f, "salvarButton")))
            ' The specialty is keyed by function and specialty code together, so the lookup passes
            ' both.
            Dim e = (New EspecialidadeBusiness).GetEspecialidade("41", "7")
            Assert.Equal("Matemática", e.Nome)
            ' Another specialty of the same function comes next, and this one before it.
            Executar("INSERT INTO ESPECIALIDADE (FUNCAO, ESPECIALIDADE, NOME) VALUES ('41', 8, 'Física')")
            ' The row inserted straight into ESPECIALIDADE shares function 41 with a higher code,
            ' so Próximo moves to it and Anterior returns to the record saved through the form.
            X(f, "proximoButton").PerformClick()
            Assert.Equal({"8", "Física"}, {X(f, "codigoEspecialidadeTextBox").Text, X(f, "descricaoEspecialidadeTextBox").Text})
            X(f, "anteriorButton").PerformClick()
            Assert.Equal({"7", "Matemática"}, {X(f, "codigoEspecialidadeTextBox").Text, X(f, "descricaoEspecialidadeTextBox").Text})
            Assert.Contains("Matemática", Imprimir(X(f, "imprimirButton"), "relatorio_Especialidade"))
        End Using
    End Sub

    <Fact>
    Public Sub FornecedorGravaComCodigoGerado()
        ' The supplier code is not typed: Novo proposes it, and the test keeps that number to look
        ' the record up and to check the next proposal.
        Contexto(16, 2019, 5)
        Using f As New FornecedorForm
            f.Show()
            X(f, "novoButton").PerformClick()
            Dim codigo = CInt(X(f, "codigoTextBox").Text)
            ' A save with an empty company name is refused before any other field is filled.
            Assert.Contains("Campo Razão Social obrigatório em branco!", Clicar(X(f, "salvarButton")))
            X(f, "razaoSocialTextBox").Text = "Papelaria Central Ltda"
            X(f, "digitoTextBox").Text = "4"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Assert.Equal("Papelaria Central Ltda", (New FornecedorBusiness).GetFornecedor(codigo).RazaoSocial)
            X(f, "novoButton").PerformClick()
            ' After one save, the next Novo proposes the saved code plus one, for example 41 after
            ' 40.
            Assert.Equal(codigo + 1, CInt(X(f, "codigoTextBox").Text))
            ' Cancelling the new record brings back the one saved before it, so its company name
            ' shows again.
            X(f, "cancelarButton").PerformClick()
            Assert.Equal("Papelaria Central Ltda", X(f, "razaoSocialTextBox").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DirfGravaDoAnoComResponsavel()
        Contexto(16, 2017, 12)
        Dim resp As New ResponsavelInformacoesEletronicaBusiness
        ' The responsible-person table is created before the insert, since the rows below need it
        ' to exist.
        resp.CreateTableResponsavelInformacoesEletronica()
        ' Responsible 5 is given a blank CPF and responsible 6 a filled one; the save check reads
        ' the CPF of the chosen responsible, not the value in cpfTextBox.
        Executar("INSERT INTO ResponsavelInformacoesEletronica (Codigo, NomeResponsavel, CPF, Email) VALUES (5, 'ANA CONTADORA', '', 'ana@x.br'), (6, 'JOSE CONTADOR', '11144477735', 'jose@x.br')")
        Using f As New DirfForm
            f.Show()
            X(f, "alterarButton").PerformClick()
            X(f, "cpfTextBox").Text = "11144477735"
            X(f, "codigoResponsavelTextBox").Text = "5"
            ' Typing the responsible code fills the name from the seeded row.
            Assert.Equal("ANA CONTADORA", X(f, "descricaoResponsavelTextBox").Text)
            X(f, "codigoRetencaoComboBox").SelectedIndex = 0
            X(f, "naturezaDeclaranteComboBox").SelectedIndex = 2
            ' With responsible 5 selected, the save is refused over its blank CPF even though
            ' cpfTextBox holds a value.
            Assert.Contains("CPF do responsável inválido, favor arrumar a tela cadastro do funcionario!", Clicar(X(f, "salvarButton")))
            X(f, "codigoResponsavelTextBox").Text = "6"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Dim d = (New DirfBusiness).GetLast()
            ' NOMERESP stores the responsible's code, "6", not the name.
            Assert.Equal("6", d.NOMERESP)
            ' The third entry of the nature combo yields a Natureza that begins with "2".
            Assert.StartsWith("2", d.Natureza)
        End Using
    End Sub

    <Fact>
    Public Sub DirfPlanoSaudeGravaOperadoraDoItem()
        Contexto(21, 2020, 12)
        ' Seeds item 520 for this company and period; the item combo's first entry maps to it, as
        ' the read-back of Item below shows.
        Executar("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESDET, CLASSIFICA) VALUES (21, 1, 2020, 12, 520, 'UNIMED', 9)")
        Using f As New DirfPlanoSaudeForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "cnpjTextBox").Text = "11222333000181"
            X(f, "registroTextBox").Text = "123456"
            X(f, "nomeTextBox").Text = "Unimed Regional"
            ' CNPJ, registry and name are all filled, yet the save is refused until an item is
            ' chosen.
            Assert.Contains("Campo Item Relacionado obrigatório em branco!", Clicar(X(f, "salvarButton")))
            X(f, "itemComboBox").SelectedIndex = 0
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Dim p = (New DirfPlanoSaudeBusiness).GetLast()
            Assert.Equal("520", p.Item)
            Assert.Equal("Unimed Regional", p.NomeEmpresa)
            X(f, "novoButton").PerformClick()
            X(f, "cnpjTextBox").Text = "11222333000181"
            X(f, "registroTextBox").Text = "123456"
            X(f, "nomeTextBox").Text = "Outra"
            X(f, "itemComboBox").SelectedIndex = 0
            ' A second record with the same CNPJ and registry is refused; the messages are joined
            ' into one string because "já cadastrado" is only part of the text, and
            ' Assert.Contains on a string checks for a substring.
            Assert.Contains("já cadastrado", String.Join("", Clicar(X(f, "salvarButton"))))
        End Using
    End Sub

    ''' <summary>A record just included and then altered is the one saved; the one shown before it stays as it was.</summary>
    <Fact>
    Public Sub DirfPlanoSaudeAlteraORegistroRecemIncluido()
        Contexto(501, 2020, 12)
        ' Clearing this company's rows first makes the query at the end return exactly the seeded
        ' record and the one saved by the form, in ID order.
        Executar("DELETE FROM TbDirfPlanoSaude WHERE CODEMP = 501")
        Executar("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESDET, CLASSIFICA) VALUES (501, 1, 2020, 12, 520, 'UNIMED', 9)")
        ' A record that already exists and is shown when the form opens; it must keep its name
        ' through the edits below.
        Executar("INSERT INTO TbDirfPlanoSaude (CODEMP, CODFIRMA, CNPJ, RegistroANS, NomeEmpresa, Item) VALUES (501, 1, '11222333000181', '123456', 'Antiga', '520')")
        Using f As New DirfPlanoSaudeForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "cnpjTextBox").Text = "11444777000161"
            X(f, "registroTextBox").Text = "654321"
            X(f, "nomeTextBox").Text = "Nova"
            X(f, "itemComboBox").SelectedIndex = 0
            Assert.Empty(Clicar(X(f, "salvarButton")))
            ' Alterar right after the save edits the record just included, not the pre-existing
            ' one.
            X(f, "alterarButton").PerformClick()
            X(f, "nomeTextBox").Text = "Nova Alterada"
            Assert.Empty(Clicar(X(f, "salvarButton")))
        End Using
        ' Reading the rows directly, ordered by ID, checks both records at once: the old one
        ' unchanged and the new one holding only the altered name.
        Dim nomes = Dapper.SqlMapper.Query(Of String)((New Connection).banco, "SELECT NomeEmpresa FROM TbDirfPlanoSaude WHERE CODEMP = 501 ORDER BY ID").ToList()
        Assert.Equal({"Antiga", "Nova Alterada"}, nomes)
    End Sub


    <Fact>
    Public Sub FichaReceitaGravaERecusaFichaRepetida()
        Contexto(95, 2018, 12)
        Using f As New FichaReceitaForm
            f.Show()
            ' With no record yet, cancelling a new one leaves the screen blank.
            X(f, "novoButton").PerformClick()
            ' Cancelling a new record when none exists raises no message and leaves the code field
            ' empty.
            Assert.Empty(Clicar(X(f, "cancelarButton")))
            Assert.Equal("", X(f, "codigoTextBox").Text)
            ' The same record is entered twice: the first save must succeed and the second must be
            ' refused as a duplicate code.
            For i = 1 To 2
                X(f, "novoButton").PerformClick()
                X(f, "codigoTextBox").Text = "1234"
                ' Typing the code fills the check digit, so the digit field is no longer empty.
                Assert.NotEqual("", X(f, "digitoTextBox").Text)
                X(f, "funcaoTextBox").Text = "04"
                X(f, "subFuncaoTextBox").Text = "122"
                X(f, "programaTextBox").Text = "001"
                X(f, "recursoComboBox").SelectedIndex = 0
                X(f, "aplicacaoTextBox").Text = "110"
                X(f, "convenioTextBox").Text = "0"
                X(f, "planoContaTextBox").Text = "1"
                Dim msgs = Clicar(X(f, "salvarButton"))
                If i = 1 Then Assert.Empty(msgs) Else Assert.Contains("Código Já existente!", msgs)
            Next
            ' UnidadeOrcamentaria joins function, subfunction and program as typed: "04" + "122" +
            ' "001" gives "04122001".
            Assert.Equal("04122001", (New FichaReceitaBusiness).GetFichaReceita(1234).UnidadeOrcamentaria)
            ' VerificaCodigo must still return 1 after the refused second save, so the duplicate
            ' wrote nothing.
            Assert.Equal(1, (New FichaReceitaBusiness).VerificaCodigo(1234))
        End Using
    End Sub

    <Fact>
    Public Sub FichaDespesaGravaComContaEconomica()
        Contexto(55, 2020, 1)
        ' Seeds the economic account that the form looks up to fill the element description.
        Executar("INSERT INTO CADDESP (COD, GRAU, NOME) VALUES (339039, '4', 'Outros Servicos de Terceiros')")
        Using f As New FichaDespesaForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "contaEconomicaTextBox").Text = "339039"
            ' Typing the economic account fills elementoTextBox from the CADDESP row's NOME.
            Assert.Equal("Outros Servicos de Terceiros", X(f, "elementoTextBox").Text)
            X(f, "recursoComboBox").SelectedIndex = 0
            ' With account and funding source set but no ficha code, the save is refused over the
            ' missing code.
            Assert.Contains("Campo Ficha obrigatorio em branco!", Clicar(X(f, "salvarButton")))
            X(f, "codigoTextBox").Text = "2001"
            X(f, "contaEconomicaTextBox").Text = "339039"
            X(f, "funcaoTextBox").Text = "04"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Dim d = (New FichaDespesaBusiness).GetFichaDespesa(2001)
            ' CategoriaEconomica is only required to start with the typed account, so extra text
            ' after it still passes.
            Assert.StartsWith("339039", d.CategoriaEconomica)
            ' The element description shown on screen is what gets stored in ElementoDispesa.
            Assert.Equal("Outros Servicos de Terceiros", d.ElementoDispesa)
        End Using
    End Sub

    <Fact>
    Public Sub ConvocacaoExameGravaEImprime()
        Contexto(20, 2021, 1)
        ' The employee needs a row in AFPAI07 for the period and a name in AFPAI09; the form shows
        ' that name when the code is typed.
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA) VALUES (20, 1, 2021, 1, 501)")
        Executar("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, NOME) VALUES (20, 1, 501, 'JOAO CONVOCADO')")
        Executar("INSERT INTO Exame (Exame, DESCRICAO) VALUES (3, 'AUDIOMETRIA')")
        Using f As New ConvocacaoExameForm
            f.Show()
            X(f, "novoButton").PerformClick()
            ' Saving with no employee is refused before the exam or date is checked.
            Assert.Contains("O campo Funcionário é obrigatório.", Clicar(X(f, "salvarButton")))
            X(f, "codigoFuncionarioTextBox").Text = "501"
            Assert.Equal("JOAO CONVOCADO", X(f, "nomeFuncionarioTextBox").Text)
            X(f, "codigoExameTextBox").Text = "3"
            Assert.Equal("AUDIOMETRIA", X(f, "descricaoExameTextBox").Text)
            X(f, "dataTextBox").Text = "10/02/2021"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            Dim c = (New ConvocacaoExameBusiness).GetLast()
            Assert.Equal(501, CInt(c.Chapa))
            ' The date typed as day/month/year is stored as that date, read back from the nullable
            ' Data.
            Assert.Equal(#02/10/2021#, c.Data.Value)
            ' The report for this layout must include the exam description, so the print follows
            ' the saved record's lookups.
            Assert.Contains("AUDIOMETRIA", Imprimir(X(f, "imprimirButton"), "relatorio_CadastroConvocacaoExame"))
        End Using
    End Sub

    <Fact>
    Public Sub FaixaSalarialGravaEImportaPlanilha()
        Contexto(12, 2025, 1)
        Using f As New FaixaSalarialForm
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "faixaTextBox").Text = "07A"
            ' The value is typed with a comma as the decimal separator.
            X(f, "valorTextBox").Text = "1500,00"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            ' Valor comes back as text with a comma; replacing it with a dot and parsing with the
            ' invariant culture turns "1500,00" into 1500.
            Assert.Equal(1500D, Decimal.Parse((New FaixaSalarialBusiness).GetFaixaSalarial("07A").Valor.Replace(",", "."), Globalization.CultureInfo.InvariantCulture))
            X(f, "novoButton").PerformClick()
            X(f, "faixaTextBox").Text = "07A"
            X(f, "valorTextBox").Text = "1,00"
            ' A band code already saved is refused even with a different value.
            Assert.Contains("Código Já existente!", Clicar(X(f, "salvarButton")))
        End Using
        ' The import screen (opened by importarExcelButton behind its daily password) updates the grades from a sheet.
        Dim arquivo = Path.Combine(Ambiente.Dados, "faixas.xlsx")
        ' The sheet is built through Excel interop, so this test needs Excel installed to run.
        Dim excel As New Microsoft.Office.Interop.Excel.Application
        Dim livro = excel.Workbooks.Add()
        Dim folha = CType(livro.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
        ' Row 1 is band "7" with grades in columns 2 to 21, each holding 2000.5 plus its column
        ' number: column 2 gives 2002.5 and column 21 gives 2021.5.
        folha.Cells(1, 1).Value = "7"
        For coluna = 2 To 21
            folha.Cells(1, coluna).Value = 2000.5 + coluna
        Next
        ' Band 8 has three grades only; its empty grade cells end the row.
        folha.Cells(2, 1).Value = "8"
        ' Row 2 is band "8" with values in columns 2 to 4 only: 1802, 1803 and 1804.
        For coluna = 2 To 4
            folha.Cells(2, coluna).Value = 1800 + coluna
        Next
        livro.SaveAs(arquivo)
        ' The workbook is saved and closed before the import screen opens the same file.
        livro.Close()
        Using i As New ImportarFaixaSalarialExcelForm
            i.Show()
            ' Generating with no path is refused with a request for the file path.
            Assert.Contains("Favor informar o Caminho do Arquivo!", Dialogos.Capturar(Sub() X(i, "gerarButton").PerformClick()))
            ' A mistyped path is reported and imports nothing.
            X(i, "caminhoTextBox").Text = Path.Combine(Ambiente.Dados, "faixa.xlsx")
            Dim msgs = Dialogos.Capturar(Sub() X(i, "gerarButton").PerformClick())
            ' A missing file gives exactly two messages, and the second names the file that was
            ' typed.
            Assert.Equal(2, msgs.Count)
            Assert.Contains("faixa.xlsx", msgs(1))
            X(i, "caminhoTextBox").Text = arquivo
            Assert.Contains("Manutenção concluída com sucesso!", Dialogos.Capturar(Sub() X(i, "gerarButton").PerformClick()))
        End Using
        ' After the import, band "7" grade A, stored as "07A", holds the column 2 value, 2002.5,
        ' in place of the 1500 saved earlier.
        Assert.Equal(2002.5D, Decimal.Parse((New FaixaSalarialBusiness).GetFaixaSalarial("07A").Valor.Replace(",", "."), Globalization.CultureInfo.InvariantCulture))
    End Sub


    <Fact>
    Public Sub ExameToxicologicoGravaERecusaTrabalhadorRepetido()
        Contexto(16, 2019, 5)
        ' Seeds an employee for the period with a name that the form shows when the code is typed.
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA) VALUES (16, 1, 2019, 5, 610)")
        Executar("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, NOME) VALUES (16, 1, 610, 'MARIA TOXICOLOGICO')")
        Using f As New ExameToxicologicoForm
            f.Show()
            For i = 1 To 2
                X(f, "novoButton").PerformClick()
                X(f, "codigoTextBox").Text = "610"
                Assert.Equal("MARIA TOXICOLOGICO", X(f, "descricaoTextBox").Text)
                X(f, "exameTextBox").Text = "SP123"
                X(f, "dataTextBox").Text = "05/05/2019"
                Dim msgs = Clicar(X(f, "salvarButton"))
                ' The second entry for the same worker must be refused with "Código Já
                ' Cadastrado!", whose wording differs from the other screens' duplicate message.
                If i = 1 Then Assert.Empty(msgs) Else Assert.Contains("Código Já Cadastrado!", msgs)
            Next
            ' GetLast still returns the first entry, since the refused second one was not stored.
            Dim ex = (New ExameToxicologicoBusiness).GetLast()
            Assert.Equal("SP123", ex.CodigoExame)
            Assert.Equal(#05/05/2019#, CDate(ex.DataExame))
        End Using
    End Sub

    <Fact>
    Public Sub HistoricoFaixaGravaDoFuncionarioDoLancador()
        Contexto(16, 2021, 10)
        ' Seeds an active band "03B" for this company and period, so the band typed on the form
        ' exists.
        Executar("INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, VALOR, FAIXAATIVA) VALUES (16, 1, 2021, 10, '03B', 1800, 1)")
        Using f As New FrmHistoricoFaixa
            ' codigo and nome are set before Show, as the launcher does; the history is saved
            ' under that employee code.
            f.codigo = "230" : f.nome = "CARLOS MENDES"
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "faixaTextBox").Text = "03B"
            X(f, "dataInicialTextBox").Text = "01/03/2021"
            X(f, "dataFinalTextBox").Text = "01/02/2021"
            X(f, "historicoTextBox").Text = "Progressão por mérito"
            ' An end date a month before the start date is refused.
            Assert.Contains("Data final não pode ser menor do que a data inicial.", Clicar(X(f, "salvarButton")))
            ' A blank end date is accepted, so the same entry saves once the end date is cleared.
            X(f, "dataFinalTextBox").Text = ""
            Assert.Empty(Clicar(X(f, "salvarButton")))
            ' Single fails unless exactly one history exists for the employee, so the refused save
            ' added nothing.
            Dim h = (New HistoricoFaixaBusiness).GetHistoricoFaixa("230").Single()
            Assert.Equal("03B", h.FaixaSalarial)
            Assert.Equal(#03/01/2021#, h.DataIni)
        End Using
    End Sub

    <Fact>
    Public Sub HistoricoFaixaGuardaDataFinalDigitada()
        Contexto(321, 2021, 10)
        Executar("INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, VALOR, FAIXAATIVA) VALUES (321, 1, 2021, 10, '04A', 2100, 1)")
        Using f As New FrmHistoricoFaixa
            f.codigo = "231" : f.nome = "ANA PAULA"
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "faixaTextBox").Text = "04A"
            X(f, "dataInicialTextBox").Text = "01/03/2021"
            X(f, "dataFinalTextBox").Text = "05/04/2021"
            X(f, "historicoTextBox").Text = "Enquadramento"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            ' DataFim comes back as the text typed, in day/month/year form.
            Assert.Equal("05/04/2021", (New HistoricoFaixaBusiness).GetHistoricoFaixa("231").Single().DataFim)

            ' The end date is corrected on the same record.
            ClicarLinha(C(Of DevExpress.XtraGrid.GridControl)(f, "faixaGridControl"), CType(X(f, "faixaGridView"), DevExpress.XtraGrid.Views.Grid.GridView), 0)
            X(f, "alterarButton").PerformClick()
            X(f, "dataFinalTextBox").Text = "07/06/2021"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            ' Single still finds one history with the new end date, so the change updated the
            ' record instead of adding another.
            Assert.Equal("07/06/2021", (New HistoricoFaixaBusiness).GetHistoricoFaixa("231").Single().DataFim)
        End Using
    End Sub

    <Fact>
    Public Sub RelAbonadaImprimeComTitulo()
        Contexto(20, 2023, 8)
        Using f As New FrmRelAbonada
            f.Show()
            X(f, "mensagemTextBox").Text = "Abonos de agosto"
            ' The text typed in mensagemTextBox must appear in the printed report.
            Assert.Contains("Abonos de agosto", Imprimir(X(f, "imprimirButton"), "relatorio_FaltaAbonada"))
        End Using
    End Sub


    <Fact>
    Public Sub ManutencaoConvenioRecusaConvenioInexistente()
        Contexto(16, 2021, 10)
        Using f As New FrmManutencaoConvenio
            f.Show()
            ' Confirming with no agreement chosen is refused.
            Assert.Contains("É obrigatório selecionar um convênio para continuar.", Dialogos.Capturar(Sub() X(f, "confirmarButton").PerformClick()))
            X(f, "convenioTextBox").Text = "987"
            ' An agreement code with no row in the database is refused with its own message.
            Assert.Contains("O convênio selecionado não existe na base de dados.", Dialogos.Capturar(Sub() X(f, "confirmarButton").PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub ExclusaoCalculoRecusaSemFuncionario()
        Contexto(90, 2023, 1)
        Using f As New ExclusaoCalculoForm
            ' Show is wrapped in the capture because loading the form can raise dialogs that would
            ' otherwise stop the test.
            Dialogos.Capturar(Sub() f.Show())
            ' Confirming in this context is refused because no calculation type is found.
            Assert.Contains("Tipo de Calculo não encontrado!", Dialogos.Capturar(Sub() X(f, "confirmaButton").PerformClick()))
            X(f, "todosCheckBox").Checked = False
            ' Once the all-employees box is cleared, confirming with no employee chosen is
            ' refused.
            Assert.Contains("Favor selecionar funcionário!", Dialogos.Capturar(Sub() X(f, "confirmaButton").PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub FourPrevRecusaSemPeriodo()
        ' This is the only test that passes four values to Contexto.
        Contexto(73, 2023, 5, 2)
        Using f As New FourPrevForm
            Dialogos.Capturar(Sub() f.Show())
            ' The start month is cleared so the generation is refused over the missing period.
            X(f, "mesInicioTextBox").Text = ""
            Assert.Contains("Favor selecionar Mês Inicial!", Dialogos.Capturar(Sub() X(f, "gerarButton").PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub LotacaoAbreDoFuncionarioDoLancador()
        Contexto(16, 2023, 7)
        Using f As New FrmLotacao
            f.codigo = "230"
            ' The form opens with the employee code set by the launcher; dialogs raised while
            ' loading are captured so the visibility check can run.
            Dialogos.Capturar(Sub() f.Show())
            Assert.True(f.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub FaixaSalarialAlteradaGuardaMesesELogoAposIncluidaNaoTocaOutra()
        Contexto(601, 2025, 1)
        ' Clearing this company's bands leaves only the seeded "01A", with MESES '6', as the
        ' record shown when the form opens.
        Executar("DELETE FROM AFPAI19 WHERE CODEMP = 601")
        Executar("INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, VALOR, MESES, FAIXAATIVA) VALUES (601, 1, 2025, 1, '01A', 1000, '6', 1)")
        Using f As New FaixaSalarialForm
            f.Show()
            ' Altering the shown band changes only its value; MESES must still be '6' afterwards.
            X(f, "alterarButton").PerformClick()
            X(f, "valorTextBox").Text = "1100,00"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            ' A band saved and altered at once is updated under its own code.
            X(f, "novoButton").PerformClick()
            X(f, "faixaTextBox").Text = "02B"
            X(f, "valorTextBox").Text = "1500,00"
            Assert.Empty(Clicar(X(f, "salvarButton")))
            X(f, "alterarButton").PerformClick()
            X(f, "valorTextBox").Text = "1600,00"
            Assert.Empty(Clicar(X(f, "salvarButton")))
        End Using
        Dim a = (New FaixaSalarialBusiness).GetFaixaSalarial("01A")
        ' The tuple compares both fields at once: "01A" keeps MESES "6" and the value 1100 saved
        ' by the first alteration.
        Assert.Equal(("6", 1100D), (a.Meses, Decimal.Parse(a.Valor.Replace(",", "."), Globalization.CultureInfo.InvariantCulture)))
        Assert.Equal(1600D, Decimal.Parse((New FaixaSalarialBusiness).GetFaixaSalarial("02B").Valor.Replace(",", "."), Globalization.CultureInfo.InvariantCulture))
    End Sub

    <Fact>
    Public Sub HistoricoFaixaRecusaFaixaInexistenteEDataInvalida()
        Contexto(603, 2021, 10)
        ' Only band "05C" exists for this company, so a band typed as "99" cannot be found.
        Executar("DELETE FROM AFPAI19 WHERE CODEMP = 603")
        Executar("INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, VALOR, FAIXAATIVA) VALUES (603, 1, 2021, 10, '05C', 2500, 1)")
        Using f As New FrmHistoricoFaixa
            f.codigo = "232" : f.nome = "PEDRO LIMA"
            f.Show()
            X(f, "novoButton").PerformClick()
            X(f, "faixaTextBox").Text = "99"
            X(f, "dataInicialTextBox").Text = "01/03/2021"
            X(f, "historicoTextBox").Text = "Enquadramento"
            ' A band that does not exist is refused before the date is checked.
            Assert.Contains("Faixa salarial não encontrada.", Clicar(X(f, "salvarButton")))
            X(f, "faixaTextBox").Text = "05C"
            X(f, "dataInicialTextBox").Text = "31/02/2021"
            ' With a valid band, a start date on a day that does not exist in its month is
            ' refused.
            Assert.Contains("Data Inválida", Clicar(X(f, "salvarButton")))
        End Using
        ' Both refusals leave the employee with no history at all.
        Assert.Empty((New HistoricoFaixaBusiness).GetHistoricoFaixa("232"))
    End Sub

End Class

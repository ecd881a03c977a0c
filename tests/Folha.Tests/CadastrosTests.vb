Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' Register screens as their launcher buttons open them (items, entity, firm, positions, worker
''' environment, health professional, blocked items), each driven through its own controls with the
''' rows it needs for companies 53, 54, 58, 59 and 60.
''' </summary>
<Collection("Banco")>
Public Class CadastrosTests

    ''' <summary>The items' lists hold the options the screen stores and shows: a fixed deduction is direct and the 13th average survives a change.</summary>
    <Fact>
    Public Sub ItemListasGravamEMostramOsCodigos()
        Contexto(53, 2025, 12)
        ' With every item of company 53 deleted, the new-deduction action is expected to propose
        ' code 500, and the final read fetches that code.
        Executa("DELETE FROM AFPAI03 WHERE CODEMP = 53")
        Using f As New ItemForm
            f.Show()
            Dialogos.Capturar(Sub() f.NovoDescontoToolStripMenuItem.PerformClick())
            ' The code box is filled by the menu action alone, before anything is typed.
            Assert.Equal("500", f.codigoTextBox.Text)
            f.descricaoTextBox.Text = "DESCONTO FIXO"
            ' Natureza index 1 is stored as 1, as the check at the end of the test shows.
            f.naturezaComboBox.SelectedIndex = 1
            ' Choosing "Fixo" is stored as LANC "F", and the item box must switch to "Direto" by
            ' itself, which is stored as Geral "D".
            f.lancamentoComboBox.SelectedItem = "Fixo"
            Assert.Equal("Direto", f.itemComboBox.Text)
            ' The 13th-average choice is stored by its leading letter, "H", in Variavel.
            f.decimoTerceiroComboBox.SelectedItem = "H - Horas Média (Ano Corrente)"
            ' Index 1 of the ceiling list is stored as 2, not as 1, yet the reopened form shows
            ' index 1 again.
            f.tetoConstitucionalComboBox.SelectedIndex = 1
            ' Index 9 of the income-statement list is stored as CLASSIFICA 9 unchanged.
            f.comprovanteRendimentoComboBox.SelectedIndex = 9
            ' The save must show exactly one message, the success text.
            Assert.Equal({"Registro salvo com sucesso!"}, Clicar(f, "salvarButton"))
        End Using
        ' A new form instance loads the stored item, so these checks test what was saved rather
        ' than what was typed.
        Using f As New ItemForm
            f.Show()
            Assert.Equal("H - Horas Média (Ano Corrente)", f.decimoTerceiroComboBox.Text)
            Assert.Equal({1, 1, 9}, {f.naturezaComboBox.SelectedIndex, f.tetoConstitucionalComboBox.SelectedIndex, f.comprovanteRendimentoComboBox.SelectedIndex})
            ' Only the description is edited. The 13th-average letter H must survive this second
            ' save, which the final read checks.
            Clicar(f, "alterarButton")
            f.descricaoTextBox.Text = "DESCONTO ALTERADO"
            Assert.Equal({"Registro salvo com sucesso!"}, Clicar(f, "salvarButton"))
        End Using
        ' GetItem(500) reads the row back through the business layer. Each asserted field pairs
        ' with one control set above.
        Dim salvo = New ItemBusiness().GetItem(500)
        Assert.Equal({"DESCONTO ALTERADO", "F", "D", "H"}, {salvo.DESDET, salvo.LANC, salvo.Geral, salvo.Variavel})
        Assert.Equal({1, 2, 9}, {salvo.Natureza.Value, salvo.TetoConstitucional.Value, salvo.CLASSIFICA})
    End Sub

    ''' <summary>The entity is one record: the toolbar offers no new, delete, navigation or search.</summary>
    <Fact>
    Public Sub EntidadeNaoMostraBotoesSemAcao()
        Contexto(54, 2026, 2)
        Using f As New EntidadeForm
            f.Show()
            ' Available is asserted rather than Visible because Visible is also false while the
            ' strip's parent is not shown. Available reports the item's own setting.
            Dim barra = C(Of ToolStrip)(f, "botoesToolStrip")
            For Each nome In {"novoButton", "excluirButton", "primeiroButton", "anteriorButton", "proximoButton", "ultimoButton", "pesquisarButton"}
                ' The button name is the failure message, so a failing run names the button that
                ' was left on.
                Assert.False(barra.Items(nome).Available, nome)
            Next
            Assert.True(barra.Items("alterarButton").Available)
        End Using
    End Sub

    ''' <summary>With a coat of arms stored, the entity's print still reads the firm heading.</summary>
    <Fact>
    Public Sub EntidadeImprimeComBrasaoGravado()
        Contexto(54, 2026, 2)
        ' The firm's name is unique to this test, so finding it in the report file proves the
        ' heading was read.
        Executar("DELETE FROM AFPAI01 WHERE CODEMP = 54", "DELETE FROM AFPAI02 WHERE CODEMP = 54",
                 "INSERT INTO AFPAI01 (CODEMP, ANO, MES, NOMEMP) VALUES (54, 2026, 2, 'PREFEITURA BRASAO')",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (54, 1, 2026, 2, 'FIRMA BRASAO')")
        ' Brazao is emptied with no company filter. Its current rows are copied first and restored
        ' in Finally, whether the test passes or fails.
        Dim anteriores = Dapper.SqlMapper.Query(Of Byte())((New Connection).banco, "SELECT Brazao FROM Brazao").ToList()
        Try
            Executa("DELETE FROM Brazao")
            ' A seven-byte value becomes the only crest row while the entity prints.
            Executa("INSERT INTO Brazao (Brazao) VALUES (@b)", New With {.b = New Byte() {137, 80, 78, 71, 1, 2, 3}})
            Using f As New EntidadeForm
                f.Show()
                ' Printing must raise no message at all.
                Assert.Empty(Clicar(f, "imprimirButton"))
            End Using
            ' The print writes its text to relatorio_Entidade.txt under Ambiente.Dados, which is
            ' read here.
            Assert.Contains("FIRMA BRASAO", IO.File.ReadAllText(IO.Path.Combine(Ambiente.Dados, "relatorio_Entidade.txt")))
        Finally
            Executa("DELETE FROM Brazao")
            For Each b In anteriores
                ' New With {b} makes an anonymous member named b, matching the @b parameter.
                Executa("INSERT INTO Brazao (Brazao) VALUES (@b)", New With {b})
            Next
        End Try
    End Sub

    ''' <summary>Option 1 of the apprentice quota takes the court process of the process register, shown by its number, and saves it.</summary>
    <Fact>
    Public Sub FirmaGravaProcessoJudicialDoAprendiz()
        Contexto(58, 2026, 4)
        ' The firm row's codes match the reference rows checked next: TpLogradouro 71 is in
        ' Tabela20, LotacaoTributaria 71 in Tabela10, CODFPAS 582 in Tabela04, ATECONPR 8411600 in
        ' CNAE, and city 3556206 in CidadeIBGE.
        Executar("DELETE FROM AFPAI02 WHERE CODEMP = 58",
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CGC, EMail, TpLogradouro, ENDER, Numero, BAIRRO, CodigoCidadeIBGE, CEP, DDD, DDDFONE, " &
                 "MesFechamento13, LotacaoTributaria, CODFPAS, ATECONPR, ALIQSAT, FAP, RATAjustado, INSS, ADMINIST, PERCFPAS, ApenasIRRF13ad, DiferencaComplementar) VALUES (58, 1, 2026, 4, 'PREFEITURA DE TESTE', " &
                 "'11222333000181', 'rh@teste.sp.gov.br', 71, 'Rua Sete', '100', 'Centro', '3556206', '13270000', '19', '38492000', 3, 71, 582, 8411600, 2, 1.5, 3, 20, 0, 0, 0, 0)")
        ' The reference tables in FolhaAuxiliar are never deleted, only filled when the code is
        ' absent, so repeated runs do not duplicate them.
        If Valor(Of Integer)("SELECT COUNT(*) FROM [FolhaAuxiliar].[dbo].CidadeIBGE WHERE CodigoIBGECidade = 3556206") = 0 Then Executa("INSERT INTO [FolhaAuxiliar].[dbo].CidadeIBGE (CIDADE, CodigoIBGECidade, Estado) VALUES ('Valinhos', 3556206, 'SP')")
        If Valor(Of Integer)("SELECT COUNT(*) FROM [FolhaAuxiliar].[dbo].Tabela20 WHERE Codigo = 71") = 0 Then Executa("INSERT INTO [FolhaAuxiliar].[dbo].Tabela20 (Codigo, DESCRICAO) VALUES (71, 'Rua')")
        If Valor(Of Integer)("SELECT COUNT(*) FROM [FolhaAuxiliar].[dbo].Tabela10 WHERE Codigo = 71") = 0 Then Executa("INSERT INTO [FolhaAuxiliar].[dbo].Tabela10 (Codigo, DESCRICAO) VALUES (71, 'Estabelecimento do próprio contribuinte')")
        If Valor(Of Integer)("SELECT COUNT(*) FROM [FolhaAuxiliar].[dbo].Tabela04 WHERE CodigoFPAS = 582") = 0 Then Executa("INSERT INTO [FolhaAuxiliar].[dbo].Tabela04 (CodigoFPAS, DESCRICAO) VALUES (582, 'Órgãos do poder público')")
        If Valor(Of Integer)("SELECT COUNT(*) FROM [FolhaAuxiliar].[dbo].CNAE WHERE CodigoCNAE = 8411600") = 0 Then Executa("INSERT INTO [FolhaAuxiliar].[dbo].CNAE (CodigoCNAE, DescricaoCNAE) VALUES (8411600, 'Administração pública em geral')")
        ' The process register makes its table when it opens.
        Using p As New ProcessoForm
            p.Show()
        End Using
        ' This must follow the process form's opening, since the table may not exist before it.
        Executa("DELETE FROM PROCESSO WHERE CODEMP = 58")
        Executa("INSERT INTO PROCESSO (CODEMP, CODFIRMA, TipoProcesso, NumeroProcesso, IndAutoria, IndMateria, UF, CodigoMunicipio, IdVara, MAQUINA, USUARIO) VALUES (58, 1, 2, '10012345620268260001', 1, 4, 'SP', 3556206, 1, 'M', 'U')")
        ' Company 58 holds only this process row, so MAX(ID) is its ID. The firm screen takes that
        ' ID, not the process number.
        Dim processo = Valor(Of Integer)("SELECT MAX(ID) FROM PROCESSO WHERE CODEMP = 58")
        Using f As New FirmaForm
            f.Show()
            Clicar(f, "alterarButton")
            ' Option 1 must enable the process box; with it disabled, the ID could not be typed.
            f.contratacaoAprendizComboBox.SelectedIndex = 1
            Assert.True(f.numeroProcessoTextBox.Enabled)
            ' Typing the ID alone fills the description box with the stored process number.
            f.numeroProcessoTextBox.Text = CStr(processo)
            Assert.Equal("10012345620268260001", f.descricaoProcessoTextBox.Text)
            ' Unlike the item screen, the firm's save is expected to show no message.
            Assert.Empty(Clicar(f, "salvarButton"))
        End Using
        Using f As New FirmaForm
            f.Show()
            ' All three values are compared as strings, so the index is converted with CStr.
            Assert.Equal({"1", CStr(processo), "10012345620268260001"}, {CStr(f.contratacaoAprendizComboBox.SelectedIndex), f.numeroProcessoTextBox.Text, f.descricaoProcessoTextBox.Text})
        End Using
    End Sub

    ''' <summary>Novo after a position was shown starts with no regime or kind, so the regime is asked for.</summary>
    <Fact>
    Public Sub CargoNovoNaoHerdaRegimeDoAnterior()
        Contexto(59, 2024, 6)
        Executar("DELETE FROM AFPAI06 WHERE CODEMP = 59",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, FuncaoAtiva, PROVIMENTO, FXINI, CBO, Periodicidade, Regime, TipoCadastro) VALUES (59, 1, 2024, 6, 1, 'PROFESSOR', 1, '2', 'A1', '223505', 12, 2, 2)")
        Using f As New CadastroCargosFuncoesForm
            f.Show()
            Assert.True(f.estatutarioRadioButton.Checked)
            Clicar(f, "novoButton")
            ' After Novo, none of the regime or kind options may remain checked. Or evaluates both
            ' sides, so each one is tested.
            Assert.False(f.estatutarioRadioButton.Checked Or f.cltRadioButton.Checked)
            Assert.False(f.cargoRadioButton.Checked Or f.funcaoRadioButton.Checked Or f.beneficioPrevidenciarioRadioButton.Checked)
        End Using
    End Sub

    ''' <summary>Enter in the environment code searches by code and shows the environment chosen, which the worker then saves by its ID.</summary>
    <Fact>
    Public Sub TrabalhadorAmbientePesquisaPeloCodigo()
        Contexto(60, 2025, 3)
        Executa("DELETE FROM AmbienteTrabalho WHERE Codigo = 6001")
        ' Another environment first, so that the ID differs from the code.
        Executa("INSERT INTO AmbienteTrabalho (Codigo, DESCRICAO, DELETADO) VALUES (6000, 'OUTRO', 1)")
        Executa("INSERT INTO AmbienteTrabalho (Codigo, DESCRICAO) VALUES (6001, 'ALMOXARIFADO')")
        ' The ID, not the code 6001, is what the worker screen must end up holding.
        Dim id = Valor(Of Integer)("SELECT ID FROM AmbienteTrabalho WHERE Codigo = 6001")
        Try
            ' CHAPA is set in the initializer, before Show, so the form opens for worker 61.
            Using f As New TrabAmbTrabForm With {.CHAPA = 61}
                f.Show()
                Clicar(f, "novoButton")
                Dim caixa = C(Of TextBox)(f, "codigoAmbienteTextBox")
                caixa.Text = ""
                ' OnKeyDown is protected on Control, so it is invoked through reflection with
                ' NonPublic and Instance. This delivers Enter without needing focus.
                NoDialogo(Of PesquisaAmbienteTrabalhoForm)(
                    Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(caixa, {New KeyEventArgs(Keys.Enter)}),
                    Sub(d)
                        Dim grade = CType(X(d, "consultaGridView"), DevExpress.XtraGrid.Views.Grid.GridView)
                        ' The grid row whose Codigo is 6001 gets focus. If none matches, the focus
                        ' stays where the dialog put it.
                        For i = 0 To grade.DataRowCount - 1
                            If CStr(grade.GetRowCellValue(i, "Codigo")) = "6001" Then grade.FocusedRowHandle = i
                        Next
                        ' Char 13 is Enter; pressing it on the grid control picks the focused row
                        ' and closes the search.
                        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(X(d, "consultaGridControl"), {New KeyPressEventArgs(ChrW(13))})
                    End Sub)
                ' Because code 6000 was inserted first, a box showing 6001 here would mean the
                ' code was saved in place of the ID.
                Assert.Equal(CStr(id), caixa.Text)
                Assert.Equal("ALMOXARIFADO", C(Of TextBox)(f, "descricaoAmbienteTextBox").Text)
            End Using
        Finally
            ' Both codes are removed even when an assertion fails, so the next run starts clean.
            Executa("DELETE FROM AmbienteTrabalho WHERE Codigo IN (6000, 6001)")
        End Try
    End Sub

    ''' <summary>A doctor registered as Médico is found by the CAT certificate.</summary>
    <Fact>
    Public Sub MedicoDoCadastroEhAchadoNoAtestadoDaCat()
        Contexto(60, 2025, 3)
        Using f As New ProfissionalSaudeForm
            f.Show()
            ' The rows are deleted after the form has loaded, so MAX(ID) below can only be the
            ' professional saved here.
            Executa("DELETE FROM PROFISSIONALSAUDE WHERE CODEMP = 60")
            f.novoButton.PerformClick()
            ' Index 0 of the type list is the one shown back as "Médico" at the end.
            f.tipoComboBox.SelectedIndex = 0
            f.nomeTextBox.Text = "Dr. Caio"
            f.cpfTextBox.Text = "52998224725"
            f.orgaoClasseComboBox.SelectedIndex = 0
            f.ufComboBox.Text = "SP"
            f.numeroInscricaoTextBox.Text = "9911"
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
        End Using
        Dim medico = Valor(Of Integer)("SELECT MAX(ID) FROM PROFISSIONALSAUDE WHERE CODEMP = 60")
        Using f As New CATAtestadoMedicoForm
            f.Show()
            ' Typing the ID alone must fill the doctor's name and the inscription number 9911 on
            ' the certificate form.
            X(f, "MedicoTextBox").Text = CStr(medico)
            Assert.Equal("Dr. Caio", X(f, "MedicoDescricaoTextBox").Text)
            Assert.Equal("9911", X(f, "CRMTextBox").Text)
        End Using
        Using f As New ProfissionalSaudeForm
            f.Show()
            Assert.Equal("Médico", f.tipoComboBox.Text)
        End Using
    End Sub

    ''' <summary>The blocked item shows its parcels and keeps them when the quantity is changed.</summary>
    <Fact>
    Public Sub BloqueioItemMostraEGuardaAsParcelas()
        Contexto(60, 2025, 3)
        ' Worker 70, digit 1, gets a name, a contract in 03/2025, item 520, and one block with
        ' quantity 2 over 6 parcels.
        Executar("DELETE FROM AFWAI77 WHERE CODEMP = 60", "DELETE FROM AFPAI03 WHERE CODEMP = 60", "DELETE FROM AFPAI09 WHERE CODEMP = 60",
                 "DELETE FROM AFPAI07 WHERE CODEMP = 60",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (60, 1, 70, 1, 'Bia Bloqueio')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID) VALUES (60, 1, 2025, 3, 70, 1, 0)",
                 "INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESDET) VALUES (60, 1, 2025, 3, 520, 'EMPRESTIMO')",
                 "INSERT INTO AFWAI77 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, QUANTIDADE, PARCELAS) VALUES (60, 1, 2025, 3, 70, 1, 520, 2, 6)")
        Using f As New BloqueioItemForm
            f.Show()
            Assert.Equal("Bia Bloqueio", f.nomeTextBox.Text)
            ' The parcel count comes from the block row, not from anything typed.
            Assert.Equal("6", f.parcelaTextBox.Text)
            Clicar(f, "alterarButton")
            ' Only the quantity changes, from 2 to 3; the parcels must stay at 6 after the save.
            f.quantidadeTextBox.Text = "3"
            Assert.Empty(Clicar(f, "salvarButton"))
        End Using
        ' Company 60 has one block row for worker 70, so filtering by CODEMP and CHAPA returns a
        ' single value.
        Assert.Equal(6, Valor(Of Integer)("SELECT PARCELAS FROM AFWAI77 WHERE CODEMP = 60 AND CHAPA = 70"))
        Assert.Equal(3, Valor(Of Integer)("SELECT QUANTIDADE FROM AFWAI77 WHERE CODEMP = 60 AND CHAPA = 70"))
    End Sub
End Class

Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' Screens of the employee, payroll and maintenance groups as their launcher buttons open them,
''' each on a case that gave a wrong result: companies 68 to 72.
''' </summary>
<Collection("Banco")>
Public Class CorrecoesFuncionarioTests

    Private Shared Sub Limpar(empresa As Integer, ParamArray tabelas As String())
        For Each t In tabelas
            Executa("DELETE FROM " & t & " WHERE CODEMP = @empresa", New With {empresa})
        Next
    End Sub

#Region "Clonar Funcionário"

    <Fact>
    Public Sub ClonarParaOutraFirmaCopiaOFuncionarioDaFirmaAtual()
        ' The company, year and month passed here are the same ones the rows below carry: CODEMP
        ' 68, ANO 2023, MES 2.
        Contexto(68, 2023, 2)
        ' Both tables are cleared for all of company 68, so firma 2 holds no employee of this
        ' company when the screen proposes a new code.
        Limpar(68, "AFPAI09", "AFPAI07")
        Executar("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF) VALUES (68, 1, 5794, 3, 'ANA CLONE', '11144477735')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, SECAO, CGFUNCAO) VALUES (68, 1, 2023, 2, 5794, 3, 0, '2020-02-03', 4, 41)")
        Using f As New ClonarFuncionarioForm
            f.Codigo = 5794
            f.Show()
            f.firmaTextBox.Text = "2"
            ' Firma 2 is empty after the cleanup, and the code the screen fills in is expected to
            ' be 1. That is the CHAPA the later queries look up.
            Assert.Equal("1", f.novoCodigoTextBox.Text)
            ' The two messages must come in this order: first the confirmation naming source 5794,
            ' code 1 and firma 2, then the success notice.
            Assert.Equal({"Confirma clonar o funcionário 5794 para o código 1 da firma 2?", "Funcionário clonado com sucesso!"}, Clicar(f, "clonarButton"))
        End Using
        ' The copy is checked in firma 2 under code 1. The name comes from AFPAI09 and role 41
        ' from the February 2023 AFPAI07 row, so both the register and the monthly record must
        ' have been cloned.
        Assert.Equal("ANA CLONE", Valor(Of String)("SELECT NOME FROM AFPAI09 WHERE CODEMP = 68 AND CODFIRMA = 2 AND CHAPA = 1"))
        Assert.Equal(41, Valor(Of Integer)("SELECT CGFUNCAO FROM AFPAI07 WHERE CODEMP = 68 AND CODFIRMA = 2 AND ANO = 2023 AND MES = 2 AND CHAPA = 1"))
    End Sub

#End Region

#Region "Lotação"

    <Fact>
    Public Sub LotacaoComDatasAlteradasMoveSoAsDatasDoHistorico()
        Contexto(68, 2023, 7)
        ' LOTACAOAGP is cleared along with the other tables, so the two rows inserted below are
        ' the only placements of employee 240.
        Limpar(68, "AFPAI06", "AFPAI07", "AFPAI09", "LOTACAOAGP")
        ' Employee 240 gets two placement rows that share role 41 and the 2020-02-03 dates.
        ' TPREGISTRO 1 has no history fields. TPREGISTRO 2 has DTHISTORICO 2023-06-01 and SITUACAO
        ' 10, and those two values are what the test expects to survive the edit.
        Executar("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, FuncaoAtiva, TipoCadastro, GeraAudesp, ExercicioAtividade, PROVIMENTO) VALUES (68, 1, 2023, 7, 41, 'PROFESSOR', 1, 2, 0, 1, 3)",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, SECAO) VALUES (68, 1, 2023, 7, 240, 1, 0, '2020-02-03', 3)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, NOME, CPF) VALUES (68, 1, 240, 'CARLOS MENDES', '11144477735')",
                 "INSERT INTO LOTACAOAGP (CODEMP, CODFIRMA, CHAPA, FUNCAO, TPREGISTRO, DTEXERCICIO, DTLOTACAO) VALUES (68, 1, 240, 41, 1, '2020-02-03', '2020-02-03')",
                 "INSERT INTO LOTACAOAGP (CODEMP, CODFIRMA, CHAPA, FUNCAO, TPREGISTRO, DTEXERCICIO, DTLOTACAO, DTHISTORICO, SITUACAO) VALUES (68, 1, 240, 41, 2, '2020-02-03', '2020-02-03', '2023-06-01', 10)")
        ' The ID is read from the database so the grid row is found by identity, whatever order
        ' the screen lists its rows in.
        Dim id = Valor(Of Integer)("SELECT ID FROM LOTACAOAGP WHERE CODEMP = 68 AND CHAPA = 240 AND TPREGISTRO = 1")
        Using f As New FrmLotacao
            f.codigo = 240
            Dialogos.Capturar(Sub() f.Show())
            Dim linhas = CType(f.lotacaoGridControl.DataSource, List(Of LotacaoHistorico))
            ClicarLinha(f.lotacaoGridControl, CType(X(f, "lotacaoGridView"), DevExpress.XtraGrid.Views.Grid.GridView), linhas.FindIndex(Function(l) l.ID = id))
            X(f, "alterarButton").PerformClick()
            ' In pt-BR this text is day 10 of month 2. The VB literal #2/10/2020# checked below is
            ' month first, so both mean 10 February 2020.
            f.dataLotacaoTextBox.Text = "10/02/2020"
            ' The save is expected to show no dialog at all.
            Assert.Empty(Dialogos.Capturar(Sub() X(f, "salvarButton").PerformClick()))
        End Using
        ' The row picked in the grid was TPREGISTRO 1, yet the new placement date lands on the
        ' TPREGISTRO 2 row. The next two checks show that row's SITUACAO 10 and DTHISTORICO
        ' 2023-06-01 are left as inserted.
        Assert.Equal(#2/10/2020#, Valor(Of Date)("SELECT DTLOTACAO FROM LOTACAOAGP WHERE CODEMP = 68 AND CHAPA = 240 AND TPREGISTRO = 2"))
        Assert.Equal(10, Valor(Of Integer)("SELECT SITUACAO FROM LOTACAOAGP WHERE CODEMP = 68 AND CHAPA = 240 AND TPREGISTRO = 2"))
        Assert.Equal(#6/1/2023#, Valor(Of Date)("SELECT DTHISTORICO FROM LOTACAOAGP WHERE CODEMP = 68 AND CHAPA = 240 AND TPREGISTRO = 2"))
    End Sub

#End Region

#Region "Progressão Horizontal"

    <Fact>
    Public Sub ProgressaoHorizontalNovaAtualizaOSalarioDaFaixa()
        Contexto(68, 2024, 1)
        Limpar(68, "AFPAI07", "ProgressaoHorizontal")
        ' FXSAL holds the band as text, '5', which matches the "5" typed into the band field
        ' below. The salary starts at 1000.
        Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, FXSAL, SALARIO) VALUES (68, 1, 2024, 1, 250, 1, 0, '2020-02-03', '5', 1000)")
        Using f As New ProgressaoHorizontalForm
            f.Show()
            Clicar(f, "novoButton")
            C(Of TextBox)(f, "faixaTextBox").Text = "5"
            ' "1.500,00" is pt-BR, with a dot for thousands and a comma for decimals, so it stands
            ' for 1500.
            C(Of TextBox)(f, "valorTextBox").Text = "1.500,00"
            Assert.Empty(Clicar(f, "salvarButton"))
        End Using
        ' The query has no year or month filter. Employee 250 has only the January 2024 row, so it
        ' reads the salary that saving band 5 at 1500 must have raised from 1000.
        Assert.Equal(1500D, Valor(Of Decimal)("SELECT SALARIO FROM AFPAI07 WHERE CODEMP = 68 AND CHAPA = 250"))
    End Sub

#End Region

#Region "Estágio Probatório"

    <Fact>
    Public Sub EmissaoAceitaIntervaloDeCodigosDeTamanhosDiferentes()
        Contexto(69, 2023, 6)
        Limpar(69, "AFPAI06", "AFPAI07", "AFPAI09", "AFPAI19")
        ' Employee 50 has an admission date and band '10', which AFPAI19 prices at 1000 for June
        ' 2023. Employee 51 has the same role and band, but its insert leaves out DTAADMISSAO.
        Executar("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO) VALUES (69, 1, 2023, 6, 41, 'PROFESSOR', 3)",
                 "INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, Valor) VALUES (69, 1, 2023, 6, 10, 1000)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (69, 1, 50, 1, 'BEATRIZ PARCIAL')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, CGFUNCAO, FXSAL) VALUES (69, 1, 2023, 6, 50, 1, 0, '2022-12-15', 41, '10')",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (69, 1, 51, 1, 'CAIO SEM ADMISSAO')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, CGFUNCAO, FXSAL) VALUES (69, 1, 2023, 6, 51, 1, 0, 41, '10')")
        ' The report file is deleted first so the checks read only what this run writes.
        Dim relatorio = Path.Combine(Ambiente.Dados, "relatorio_Mod05ConferenciaParcialProbatorio.txt")
        File.Delete(relatorio)
        Using f As New EstagioProbatorioForm
            Dialogos.Capturar(Sub() f.Show())
            C(Of TabControl)(f, "tabEstagioProbatorio").SelectedTab = CType(X(f, "tabEmissao"), TabPage)
            C(Of System.Windows.Forms.ComboBox)(f, "modeloComboBox").SelectedIndex = 4
            C(Of TextBox)(f, "mesTextBox").Text = "6"
            ' The bounds have one and three digits. As numbers, 9 ≤ 50 ≤ 105, so employee 50 is in
            ' range. As text, "9" sorts after "105", so a range compared as text would hold no
            ' code at all.
            C(Of TextBox)(f, "codigoFuncionarioInicialTextBox").Text = "9"
            C(Of TextBox)(f, "codigoFuncionarioFinalTextBox").Text = "105"
            Assert.Empty(Clicar(f, "imprimirAvaliacaoButton"))
        End Using
        Assert.Contains("BEATRIZ PARCIAL", File.ReadAllText(relatorio))
        ' An employee with no admission date on record is left out, not a crash.
        Assert.DoesNotContain("CAIO SEM ADMISSAO", File.ReadAllText(relatorio))
    End Sub

    <Fact>
    Public Sub ProgressaoMostraEAplicaAProximaFaixaDaFuncao()
        ' Company 69 for June 2023 is the same competence as the first rows and as the search the
        ' lambda runs.
        Contexto(69, 2023, 6)
        ' Opens the progression tab and lists who may progress for June 2023.
        Dim buscaProgressao = Sub(f As EstagioProbatorioForm)
                                  Dialogos.Capturar(Sub() f.Show())
                                  C(Of TabControl)(f, "tabEstagioProbatorio").SelectedTab = CType(X(f, "TabProgressao"), TabPage)
                                  C(Of TextBox)(f, "dataTextBox").Text = "01/06/2023"
                                  C(Of TextBox)(f, "mesProgressaoTextBox").Text = "6"
                                  C(Of TextBox)(f, "anoProgressaoTextBox").Text = "2023"
                                  Assert.Empty(Clicar(f, "buscaFuncionariosButton"))
                              End Sub
        Limpar(69, "AFPAI06", "AFPAI07", "AFPAI09", "AFPAI19", "Avaliacao", "PROGRESSAO", "HistoricoFaixa")
        ' Role 42 lists bands 20, 21 and 22 in that order, and AFPAI19 prices only 21 (1000) and
        ' 22 (1200). Employee 60 is on band 21 and has one promoted Tipo 1 evaluation ending
        ' 2023-05-31, the day before the reference month starts.
        Executar("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO, Faixa1, Faixa2, Faixa3) VALUES (69, 1, 2023, 6, 42, 'AGENTE', 3, '20', '21', '22')",
                 "INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, Valor) VALUES (69, 1, 2023, 6, 21, 1000), (69, 1, 2023, 6, 22, 1200)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (69, 1, 60, 1, 'DIEGO PROGRIDE')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, CGFUNCAO, FXSAL) VALUES (69, 1, 2023, 6, 60, 1, 0, '2020-06-01', 42, '21')",
                 "INSERT INTO Avaliacao (CODEMP, CODFIRMA, CHAPA, DIGITO, Seq, Tipo, dtini, DTFIM, Promovido) VALUES (69, 1, 60, 1, 1, 1, '2022-06-01', '2023-05-31', 'S')")
        Using f As New EstagioProbatorioForm
            buscaProgressao(f)
            Dim grade = C(Of DevExpress.XtraGrid.GridControl)(f, "funcionarioGridControl")
            ' Single also asserts that employee 60 is the only one listed.
            Dim linha = CType(grade.DataSource, List(Of FuncionarioEstagioProbatorio)).Single()
            ' The next band is the one after 21 in the role's list, which is 22. Its price, 1200
            ' from AFPAI19, comes back as text with a decimal comma.
            Assert.Equal(("22", "1200,00"), (linha.ProximaFaixaSalarial, linha.ProximoSalario))
            ClicarLinha(grade, CType(X(f, "funcionarioGridView"), DevExpress.XtraGrid.Views.Grid.GridView), 0)
            ' Searched with an incomplete date, the apply refuses it and leaves the screen usable.
            C(Of TextBox)(f, "dataTextBox").Text = "1/6/2023"
            Assert.Contains("Data invalida !", Clicar(f, "aplicaProgressaoButton"))
            ' The form must still be enabled after the refusal, so a failed apply does not leave
            ' the screen locked.
            Assert.True(f.Enabled)
            C(Of TextBox)(f, "dataTextBox").Text = "01/06/2023"
            Assert.Contains("Progressão aplicada com sucesso para 1 funcionário(s).", Clicar(f, "aplicaProgressaoButton"))
        End Using
        ' Progressing moves FXSAL from '21' to '22' and writes a PROGRESSAO row for band '22'
        ' carrying the new salary of 1200.
        Assert.Equal("22", Valor(Of String)("SELECT FXSAL FROM AFPAI07 WHERE CODEMP = 69 AND CHAPA = 60"))
        Assert.Equal(1200D, Valor(Of Decimal)("SELECT salario_atual FROM PROGRESSAO WHERE CODEMP = 69 AND CHAPA = 60 AND faixa_atual = '22'"))

        ' A probation (Tipo 2) employee qualifies once six promoted evaluations end by the last day
        ' of the reference month; one whose sixth ends in July does not yet.
        For Each chapa In {61, 62}
            ' The reference month ends on 2023-06-30. Employee 61's sixth evaluation ends
            ' 2023-05-31, before that date; employee 62's ends 2023-07-31, after it.
            Dim fim6 = If(chapa = 61, "2023-05-31", "2023-07-31")
            ' Each employee gets six Tipo 2 evaluations, all promoted, running back to back in
            ' half-year periods from 2020-06-01. Only the end of the sixth one differs.
            Executar("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (69, 1, " & chapa & ", 1, 'PROBATORIO " & chapa & "')",
                     "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, CGFUNCAO, FXSAL) VALUES (69, 1, 2023, 6, " & chapa & ", 1, 0, '2020-06-01', 42, '21')",
                     "INSERT INTO Avaliacao (CODEMP, CODFIRMA, CHAPA, DIGITO, Seq, Tipo, dtini, DTFIM, Promovido) VALUES (69, 1, " & chapa & ", 1, 1, 2, '2020-06-01', '2020-11-30', 'S'), (69, 1, " & chapa & ", 1, 2, 2, '2020-12-01', '2021-05-31', 'S'), (69, 1, " & chapa & ", 1, 3, 2, '2021-06-01', '2021-11-30', 'S'), (69, 1, " & chapa & ", 1, 4, 2, '2021-12-01', '2022-05-31', 'S'), (69, 1, " & chapa & ", 1, 5, 2, '2022-06-01', '2022-11-30', 'S'), (69, 1, " & chapa & ", 1, 6, 2, '2022-12-01', '" & fim6 & "', 'S')")
        Next
        Using f As New EstagioProbatorioForm
            buscaProgressao(f)
            Dim linhas = CType(C(Of DevExpress.XtraGrid.GridControl)(f, "funcionarioGridControl").DataSource, List(Of FuncionarioEstagioProbatorio))
            Assert.Equal("22", linhas.Single(Function(l) l.Codigo = 61).ProximaFaixaSalarial)
            ' Employee 62 is not yet qualified, but it is still listed, with no next band, rather
            ' than dropped from the list.
            Assert.Null(linhas.Single(Function(l) l.Codigo = 62).ProximaFaixaSalarial)
            ' Applying it closes its sixth probation evaluation, so it is not offered again.
            ClicarLinha(C(Of DevExpress.XtraGrid.GridControl)(f, "funcionarioGridControl"), CType(X(f, "funcionarioGridView"), DevExpress.XtraGrid.Views.Grid.GridView), linhas.FindIndex(Function(l) l.Codigo = 61))
            Assert.Contains("Progressão aplicada com sucesso para 1 funcionário(s).", Clicar(f, "aplicaProgressaoButton"))
        End Using
        ' Exactly one row, the sixth evaluation of employee 61, must have data_progressao filled.
        Assert.Equal(1, Valor(Of Integer)("SELECT COUNT(*) FROM Avaliacao WHERE CODEMP = 69 AND CHAPA = 61 AND Seq = 6 AND data_progressao IS NOT NULL"))

        ' Applied in July, or in June of the next year, for June 2023, it would pay the months back:
        ' with no back pay item (table 64) in the competence, it says so and applies nothing.
        Executar("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (69, 1, 63, 1, 'ELISA RETROATIVO')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, CGFUNCAO, FXSAL) VALUES (69, 1, 2023, 6, 63, 1, 0, '2020-06-01', 42, '21')",
                 "INSERT INTO Avaliacao (CODEMP, CODFIRMA, CHAPA, DIGITO, Seq, Tipo, dtini, DTFIM, Promovido) VALUES (69, 1, 63, 1, 1, 1, '2022-06-01', '2023-05-31', 'S')")
        ' Both sessions fall after the reference month of June 2023: the next month, and the same
        ' month a year later.
        For Each sessao In {(2023, 7), (2024, 6)}
            ' Only the session changes here; buscaProgressao still searches June 2023.
            Contexto(69, sessao.Item1, sessao.Item2)
            Using f As New EstagioProbatorioForm
                buscaProgressao(f)
                Dim grade = C(Of DevExpress.XtraGrid.GridControl)(f, "funcionarioGridControl")
                ClicarLinha(grade, CType(X(f, "funcionarioGridView"), DevExpress.XtraGrid.Views.Grid.GridView), CType(grade.DataSource, List(Of FuncionarioEstagioProbatorio)).FindIndex(Function(l) l.Codigo = 63))
                ' This message must be the only one shown, with exactly this text.
                Assert.Equal({"Para lançamentos retroativos é necessário criar um item com código de tabela 64 (Pagamento Retroativo de Progressão por Avaliação)."}, Clicar(f, "aplicaProgressaoButton"))
            End Using
            ' Employee 63 keeps band '21' after each attempt, so the second pass starts from the
            ' same data as the first.
            Assert.Equal("21", Valor(Of String)("SELECT FXSAL FROM AFPAI07 WHERE CODEMP = 69 AND CHAPA = 63"))
        Next
    End Sub

#End Region

#Region "Log Cálculo"

    <Fact>
    Public Sub LogAbreNoMesDaSessaoComMenosMesesRegistrados()
        Contexto(70, 2025, 6)
        Limpar(70, "TbLog")
        ' Only months 5 and 6 of 2025 are logged, both under movement 99 with CHAPA 0 and an empty
        ' name.
        Executar("INSERT INTO TbLog (CODEMP, CODFIRMA, Movimento, ANO, MES, CHAPA, NOME) VALUES (70, 1, 99, 2025, 5, 0, ''), (70, 1, 99, 2025, 6, 0, '')")
        Using f As New LogForm
            f.Show()
            ' The combo is expected on the session month, 6, labelled with the zero-padded number
            ' and the month name.
            Assert.Equal("06 - Junho", f.mesComboBox.Text)
        End Using
    End Sub

#End Region

#Region "Cadastro Movimento"

    <Fact>
    Public Sub MovimentoAlteradoGuardaOTipoMostrado()
        Contexto(70, 2018, 12)
        Limpar(70, "MovimentoCadastro")
        ' Tipo is stored as the full label, code and name together, which is exactly the text the
        ' combo must show.
        Executar("INSERT INTO MovimentoCadastro (CODEMP, CODFIRMA, ANO, MES, MOVIMENTO, DESCRICAO, Tipo) VALUES (70, 1, 2018, 12, '40', 'COMPLEMENTAR', '04 - Folha Mensal Complementar')")
        Using f As New MovimentoCadastroForm
            f.Show()
            Assert.Equal("04 - Folha Mensal Complementar", f.tipoMovimentoComboBox.Text)
            Clicar(f, "alterarButton")
            C(Of TextBox)(f, "descricaoTextBox").Text = "COMPLEMENTAR DEZEMBRO"
            ' Only the description changed before this save.
            Assert.Empty(Clicar(f, "salvarButton"))
        End Using
        ' The row is found by its new description, which shows the edit was saved to it. Its Tipo
        ' must still be the full label.
        Assert.Equal("04 - Folha Mensal Complementar", Valor(Of String)("SELECT Tipo FROM MovimentoCadastro WHERE CODEMP = 70 AND MOVIMENTO = '40' AND DESCRICAO = 'COMPLEMENTAR DEZEMBRO'"))
    End Sub

#End Region

#Region "M. Lanc. Variáveis"

    <Fact>
    Public Sub LancamentosVariaveisCopiadosParaMovimentoDeTresDigitos()
        Contexto(71, 2021, 12)
        Limpar(71, "MovimentoCadastro", "AFTAI10", "AFTWI10", "MOVREC")
        ' Two movements exist, 99 and the three-digit 105. The only variable entry, employee 902's
        ' item 5 worth 150, is on movement 99.
        Executar("INSERT INTO MovimentoCadastro (CODEMP, CODFIRMA, ANO, MES, MOVIMENTO, DESCRICAO) VALUES (71, 1, 2021, 12, 99, 'MENSAL'), (71, 1, 2021, 12, 105, 'ADIANTAMENTO')",
                 "INSERT INTO AFTAI10 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, MOVTO) VALUES (71, 1, 2021, 12, 902, 1, 5, 0, 150, 99)")
        Using f As New ManutencaoLancamentosVariaveisForm
            f.Show()
            ' The combo is expected to open on movement 105 as the target.
            Assert.Equal("105 - ADIANTAMENTO", f.movimentoComboBox.Text)
            Assert.Contains("A manutenção dos lançamentos variáveis foi concluída com sucesso.", Clicar(f, "manutencaoButton"))
        End Using
        ' After the maintenance, AFTAI10 holds the entry under both 105 and 99, read largest
        ' first. The original on 99 stays, and a copy now sits on 105.
        Assert.Equal({105, 99}, Dapper.SqlMapper.Query(Of Integer)((New Connection).banco, "SELECT MOVTO FROM AFTAI10 WHERE CODEMP = 71 ORDER BY MOVTO DESC"))
    End Sub

#End Region

#Region "Manutenção (Pelvivo)"

    <Fact>
    Public Sub ManutencaoDeixaAFaltaDoFuncionarioAtivo()
        Contexto(72, 2024, 1)
        Limpar(72, "AFPAI07", "AFPAI09", "Faltas", "Movimento")
        ' The newer registration 801 shares the tax number of the active employee 800.
        Executar("INSERT INTO TipoCalculo (ID, DESCRICAO) SELECT 10, 'Folha Mensal' WHERE NOT EXISTS (SELECT 1 FROM TipoCalculo WHERE ID = 10)",
                 "INSERT INTO Movimento (CODEMP, CODFIRMA, ANO, MES, MOVTO, IDTipoCalculo, ENCERRADO) VALUES (72, 1, 2024, 1, 99, 10, 'N')",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, PensaoJudicial) VALUES (72, 1, 801, 1, 'ELIAS NOVO', '52998224725', 'N'), (72, 1, 800, 1, 'ELIAS ATIVO', '52998224725', 'N')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO) VALUES (72, 1, 2024, 1, 801, 1, 0, '2023-03-01'), (72, 1, 2024, 1, 800, 1, 0, '2015-03-01')",
                 "INSERT INTO Faltas (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, INICIO, RETORNO, DIAS, TIPOFALTA) VALUES (72, 1, 2024, 1, 800, 1, '2024-01-08', '2024-01-09', 2, 1)")
        Using f As New ManutencaoPelvivoForm
            f.Show()
            ' The combo must have loaded some calculation type before the maintenance runs.
            Assert.NotEqual("", f.tipoCalculoComboBox.Text)
            Clicar(f, "manutencaoButton")
        End Using
        ' Valor reads a single CHAPA, so after the maintenance the absence must still be under 800
        ' and not moved to 801.
        Assert.Equal(800, Valor(Of Integer)("SELECT CHAPA FROM Faltas WHERE CODEMP = 72"))
    End Sub

#End Region

End Class

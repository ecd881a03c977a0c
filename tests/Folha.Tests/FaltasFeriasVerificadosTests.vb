Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' Faltas Abono after a save (company 240) and Controle Férias' printed list of verified employees
''' (company 241), driven as the launcher opens them.
''' </summary>
<Collection("Banco")>
Public Class FaltasFeriasVerificadosTests

    ''' <summary>An absence saved, then another picked in the employee's grid is loaded and changed.</summary>
    <Fact>
    Public Sub FaltaEscolhidaNaGradeDepoisDeSalvarEAlterada()
        Contexto(240, 2026, 9)
        ' Company 240 and September 2026 match the CODEMP, ANO and MES of the rows inserted below.
        Executar({"AFPAI07", "AFPAI09", "Faltas"}.Select(Function(t) "DELETE FROM " & t & " WHERE CODEMP = 240").ToArray())
        ' Employee 31 starts with one absence, 01/09 to 02/09, 2 days, type 1; this is the row the
        ' grid click picks later.
        Executar("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, SEXO) VALUES (240, 1, 31, 1, 'JOANA FALTAS', 'F')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO) VALUES (240, 1, 2026, 9, 31, 1, 0, '2020-02-03')",
                 "INSERT INTO Faltas (CODEMP, CODFIRMA, CHAPA, DIGITO, INICIO, RETORNO, DIAS, TIPOFALTA) VALUES (240, 1, 31, 1, '2026-09-01', '2026-09-02', 2, 1)")
        Using f As New LancamentosFaltasForm
            ' Showing the form inside Dialogos.Capturar keeps any message raised while it loads
            ' from blocking the test.
            Dialogos.Capturar(Sub() f.Show())
            ' A second absence from 14/09 to 16/09, 3 days, is typed as dd/MM/yyyy text and saved;
            ' an empty result means the save showed no message.
            Clicar(f, "novoButton")
            C(Of TextBox)(f, "dataInicioTextBox").Text = "14/09/2026"
            C(Of TextBox)(f, "dataRetornoTextBox").Text = "16/09/2026"
            C(Of TextBox)(f, "diasTextBox").Text = "3"
            C(Of System.Windows.Forms.ComboBox)(f, "tipoFaltaComboBox").SelectedIndex = 4
            Assert.Empty(Clicar(f, "salvarButton"))
            ' The grid lists the newest first: the justified absence is the second row.
            ClicarLinha(X(f, "lancamentoGridControl"), X(f, "lancamentoGridView"), 1)
            ' The start date proves the click loaded the seeded absence into the edit boxes, not
            ' the one just saved.
            Assert.Equal("01/09/2026", C(Of TextBox)(f, "dataInicioTextBox").Text)
            Clicar(f, "alterarButton")
            ' The seeded absence is stretched to 04/09, 4 days.
            C(Of TextBox)(f, "dataRetornoTextBox").Text = "04/09/2026"
            C(Of TextBox)(f, "diasTextBox").Text = "4"
            Assert.Empty(Clicar(f, "salvarButton"))
        End Using
        ' Both absences must still exist: the 01/09 one carries the new return date and the 14/09
        ' one keeps its 3 days, so the change touched only the picked row.
        Dim salvas = (New FaltasBusiness).GetFaltas(31)
        Assert.Equal(New Date(2026, 9, 4), salvas.Single(Function(x) x.Inicio = New Date(2026, 9, 1)).Retorno.Value)
        Assert.Equal(3, salvas.Single(Function(x) x.Inicio = New Date(2026, 9, 14)).Dias.Value)
    End Sub

    ''' <summary>"Relação de verificados" → Imprimir shows the verified employees.</summary>
    <Fact>
    Public Sub RelacaoDeVerificadosImpressaComOsFuncionarios()
        Contexto(241, 2023, 3)
        ' Clearing company 241 in all five tables leaves only the three employees below for the
        ' list to print.
        Executar({"AFPAI02", "AFPAI07", "AFPAI09", "ControleFerias", "ControleFeriasVerificacao"}.Select(Function(t) "DELETE FROM " & t & " WHERE CODEMP = 241").ToArray())
        Executar("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (241, 1, 2023, 3, 'PREFEITURA')")
        ' Each tuple is (CHAPA, name); every employee gets a March 2023 row in AFPAI07 and a name
        ' in AFPAI09.
        For Each p In {(1, "ANA VERIFICADA"), (2, "BRUNO PENDENTE"), (3, "CAIO VERIFICADO")}
            Executar("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID) VALUES (241, 1, 2023, 3, " & p.Item1 & ", 1, 0)",
                     "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (241, 1, " & p.Item1 & ", 1, '" & p.Item2 & "')")
        Next
        ' Only CHAPA 1 and 3 get verification rows, so BRUNO PENDENTE must be missing from the
        ' printed list.
        Executar("INSERT INTO ControleFeriasVerificacao (CODEMP, CODFIRMA, CHAPA, DIGITO, Verificado, DataVerificacao) VALUES (241, 1, 1, 1, 1, '2023-03-10')",
                 "INSERT INTO ControleFeriasVerificacao (CODEMP, CODFIRMA, CHAPA, DIGITO, Verificado, DataVerificacao) VALUES (241, 1, 3, 1, 1, '2023-03-11')")
        ' The report is read from this file after the form closes; deleting it first keeps a file
        ' from an earlier run from passing the asserts.
        Dim arquivo = Path.Combine(Ambiente.Dados, "relatorio_RelacaoVerificados.txt")
        File.Delete(arquivo)
        Using f As New ControleFeriasForm
            f.Show()
            Clicar(f.relacaoVerificadosButton)
            ' The list's options stand in the flyout's own window.
            X(f, "naoVerificadosCheckBox").Checked = False
            Assert.Empty(Clicar(X(f, "imprimirVerificadoButton")))
            ' Bruno is verified on 05/03/2023; firm 2's own employee 2 was verified before.
            Executar("UPDATE AFPAI07 SET TipMovto = 1 WHERE CODEMP = 241",
                     "INSERT INTO ControleFeriasVerificacao (CODEMP, CODFIRMA, CHAPA, DIGITO, Verificado, DataVerificacao) VALUES (241, 2, 2, 1, 1, '2023-03-09')")
            ' First then next lands on CHAPA 2, the row the query after the form reads back.
            Clicar(X(f, "primeiroButton")) : Clicar(X(f, "proximoButton"))
            f.verificadoCheckBox.Checked = True
            f.dataVerificadoTextBox.Text = "05/03/2023"
            ' The success text must be the only message the save shows.
            Assert.Equal({"Data gravada com sucesso."}, Clicar(X(f, "GravarDataVerificacaoButton")))
        End Using
        ' Without CODFIRMA = 1 the query would also match firm 2's CHAPA 2 row, dated 09/03/2023.
        Assert.Equal(#3/5/2023#, Valor(Of Date)("SELECT DataVerificacao FROM ControleFeriasVerificacao WHERE CODEMP = 241 AND CODFIRMA = 1 AND CHAPA = 2"))
        Dim texto = File.ReadAllText(arquivo)
        ' The header counts 2 lines, one per verified employee; the list was printed before Bruno
        ' was verified.
        Assert.Contains("Dados FolPagResumida (2 linhas)", texto)
        Assert.Contains("ANA VERIFICADA", texto)
        Assert.Contains("CAIO VERIFICADO", texto)
        Assert.DoesNotContain("BRUNO PENDENTE", texto)
    End Sub

    ''' <summary>An open absence (no return date yet) opens, is changed and gets its return date.</summary>
    <Fact>
    Public Sub FaltaSemRetornoAbreEGanhaORetorno()
        Contexto(610, 2026, 9)
        Executar({"AFPAI07", "AFPAI09", "Faltas"}.Select(Function(t) "DELETE FROM " & t & " WHERE CODEMP = 610").ToArray())
        ' The absence has a NULL RETORNO and no DIAS.
        Executar("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, SEXO) VALUES (610, 1, 32, 1, 'RITA AFASTADA', 'F')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO) VALUES (610, 1, 2026, 9, 32, 1, 0, '2020-02-03')",
                 "INSERT INTO Faltas (CODEMP, CODFIRMA, CHAPA, DIGITO, INICIO, RETORNO, TIPOFALTA) VALUES (610, 1, 32, 1, '2026-09-08', NULL, 1)")
        Using f As New LancamentosFaltasForm
            Dialogos.Capturar(Sub() f.Show())
            ' On opening, the form loads the only absence; the NULL return date shows as an empty
            ' box.
            Assert.Equal("08/09/2026", C(Of TextBox)(f, "dataInicioTextBox").Text)
            Assert.Equal("", C(Of TextBox)(f, "dataRetornoTextBox").Text)
            ' No grid row is clicked: Alterar works on the absence loaded when the form opened.
            Assert.Empty(Clicar(f, "alterarButton"))
            C(Of TextBox)(f, "dataRetornoTextBox").Text = "10/09/2026"
            C(Of TextBox)(f, "diasTextBox").Text = "3"
            Assert.Empty(Clicar(f, "salvarButton"))
        End Using
        ' Single() proves the save updated the open absence and did not add a second one.
        Assert.Equal(New Date(2026, 9, 10), (New FaltasBusiness).GetFaltas(32).Single().Retorno.Value)
    End Sub
End Class

Imports System.IO
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The termination, probation and absences screens and three report screens, opened as their
''' launcher buttons open them and driven through the handlers joined for them; what they saved is
''' read back through their Business classes.
''' </summary>
<Collection("Banco")>
Public Class EventosRescisaoEstagioTests

    ''' <summary>A company's employee for one competence (AFPAI09 and AFPAI07).</summary>
    Private Shared Sub Funcionario(empresa As Integer, ano As Integer, mes As Integer, chapa As Integer, nome As String)
        ' Removes the employee from both tables in every period before inserting, so a rerun finds
        ' no duplicate rows.
        For Each t In {"AFPAI09", "AFPAI07"}
            Executa("DELETE FROM " & t & " WHERE CODEMP = @e AND CHAPA = @c", New With {.e = empresa, .c = chapa})
        Next
        ' Parameters come in as anonymous objects whose member names match the @ names in the SQL.
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, DTNASC, SEXO) VALUES (@e, 1, @c, 1, @n, '1980-05-01', 'F')", New With {.e = empresa, .c = chapa, .n = nome})
        ' The contract row exists only for the competence passed in.
        Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO) VALUES (@e, 1, @a, @m, @c, 1, 0, '2020-02-03')", New With {.e = empresa, .a = ano, .m = mes, .c = chapa})
    End Sub

    <Fact>
    Public Sub RescisaoCalculadaPelaTelaERecusadaSemBase()
        Contexto(16, 2023, 10)
        Dim P = New With {.e = 16, .f = 1, .a = 2023, .m = 10}
        ' Clears this company's rows for the competence in each table the calculation reads, so
        ' the test starts from known data.
        For Each t In {"AFPAI01", "AFPAI02", "AFPAI03", "AFPAI06", "AFPAI19", "AFPAI07", "AFPAI20", "MOVIMENTO", "MarcacaoCalculoRescisorio", "TbRescisao"}
            Executa("DELETE FROM " & t & " WHERE CODEMP = 16 AND ANO = 2023 AND MES = 10")
        Next
        ' These tables are cleared by employee code, without a competence filter.
        Executa("DELETE FROM AFPAI09 WHERE CODEMP = 16 AND CHAPA = 9502")
        Executa("DELETE FROM ControleFerias WHERE CODEMP = 16 AND CHAPA = 9502")
        ' One company parameter row with the band tables the calculation reads for the competence.
        Executa("INSERT INTO AFPAI01 (CODEMP, ANO, MES, RazaoSocial, NOMEMP, ADIC_SOB, INITEMPSERV, SMTAB_01, SMTAB_02, SMTAB_03, SMTAB_04, ALIQTAB_01, ALIQTAB_02, ALIQTAB_03, ALIQTAB_04, " &
                "FXIRRF_01, FXIRRF_02, FXIRRF_03, FXIRRF_04, FXIRRF_05, ALIQIRRF_01, ALIQIRRF_02, ALIQIRRF_03, ALIQIRRF_04, ALIQIRRF_05, DEDIRRF_01, DEDIRRF_02, DEDIRRF_03, DEDIRRF_04, DEDIRRF_05, DEDIRDEP, FXSALFAM_01, SALFAM_01) " &
                "VALUES (@e, @a, @m, 'PREFEITURA', 'PREFEITURA', 'N', 1, 1518, 2793.88, 4190.83, 8157.41, 7.5, 9, 12, 14, 2428.80, 2826.65, 3751.05, 4664.68, 99999999, 0, 7.5, 15, 22.5, 27.5, 0, 182.16, 394.16, 675.49, 908.73, 189.59, 1906.04, 65)", P)
        Executa("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, ApenasIRRF13ad) VALUES (@e, @f, @a, @m, 'PREFEITURA', 0)", P)
        ' Brazao is not keyed by company, so a row goes in only when the table is empty.
        If Dapper.SqlMapper.Query(Of Integer)((New Connection).banco, "SELECT COUNT(*) FROM Brazao").Single() = 0 Then Executa("INSERT INTO Brazao (Brazao) VALUES (NULL)")
        Executa("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, FuncaoAtiva, PROVIMENTO, ADICIONAL) VALUES (@e, @f, @a, @m, 12, 'PROFESSOR', 1, 2, 'S')", P)
        ' Band '61' with value 6000, the band the contract row below points to through FXSAL.
        Executa("INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, Valor, ANOS, PORC, FaixaAtiva) VALUES (@e, @f, @a, @m, '61', 6000, 1, 1, 1)", P)
        ' Six items: codes under 500 get Geral "V" and the rest "D"; only the salary, code 1, is
        ' flagged "S" for INSS, IRRF and FGTS.
        For Each i In {New With {.c = 1, .d = "SALARIO", .t = "01", .i = "S"}, New With {.c = 10, .d = "13 SALARIO PROPORCIONAL", .t = "82", .i = "N"},
                       New With {.c = 11, .d = "FERIAS PROPORCIONAIS", .t = "32", .i = "N"}, New With {.c = 12, .d = "1/3 FERIAS PROPORCIONAIS", .t = "35", .i = "N"},
                       New With {.c = 501, .d = "INSS", .t = "11", .i = "N"}, New With {.c = 503, .d = "INSS 13", .t = "23", .i = "N"}}
            ' New With {i.c, i.d, i.t, i.i, ...} takes its member names from i's properties, so
            ' the parameters are @c, @d, @t, @i and @g.
            Executa("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, DESDET, CodTab, LANC, Geral, ANIV_CALC, INCINSS, INCIRRF, INCFGTS, Ativo, VARIAVEL, Rescisao) " &
                    "VALUES (16, 1, 2023, 10, @c, @d, @d, @t, 'F', @g, 'S', @i, @i, @i, 1, 'V', 'Sim')", New With {i.c, i.d, i.t, i.i, .g = If(i.c < 500, "V", "D")})
        Next
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, DTNASC, Qualificacao, SEXO) VALUES (@e, @f, 9502, 2, 'BRUNO', '1975-02-01', 1, 'M')", P)
        ' Admitted years earlier and dismissed inside the competence month, on band '61' with a
        ' salary of 6000.
        Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, DTDEMISSAO, CGFUNCAO, FUNCDESCR, FXSAL, SALARIO, TipSal, JORESP, CATEGORIA, TIPOPREV, CALCULO, CALC_AFAST, VINCRAIS, DTFGTS) " &
                "VALUES (@e, @f, @a, @m, 9502, 2, 1, '2015-01-10', '2023-10-20', '12', 'PROFESSOR', '61', 6000, '1', 200, '01', 1, 'S', 'S', 10, '2015-01-10')", P)
        ' An open acquisition period with a 30-day balance.
        Executa("INSERT INTO ControleFerias (CODEMP, CODFIRMA, CHAPA, DIGITO, AquisitivoInicial, Aquisitivofinal, Saldo) VALUES (16, 1, 9502, 2, '2023-01-10', '2024-01-09', 30)")

        Using f As New CalculoRescisaoForm
            ' Show runs inside Capturar, so messages raised while the form loads do not stop the
            ' test.
            Dialogos.Capturar(Sub() f.Show())
            ' Typing the code loads the name and the digit 2 from the rows above.
            f.codigoTextBox.Text = "9502"
            Assert.Equal("BRUNO", f.nomeTextBox.Text)
            Assert.Equal("2", f.digitoTextBox.Text)
            ' Only the parcels this company has items and periods for.
            For Each caixa In {f.feriasVencidasCheckBox, f.sobreFeriasVencidasCheckBox, f.licencaPremioCheckBox, f.feriasVencidasDobroCheckBox, f.sobreFeriasVencidasDobroCheckBox}
                caixa.Checked = False
            Next
            ' Termination type 30; its description box fills from the code.
            f.tipoCalculoTextBox.Text = "30"
            Assert.NotEqual("", f.tipoCalculoDescricaoTextBox.Text)
            f.dataPagamentoTextBox.Text = "31/10/2023"
            f.dataFechamentoTextBox.Text = "31/10/2023"
            ' A lambda, so each call clicks again and returns a fresh message list.
            Dim calcular = Function() Dialogos.Capturar(Sub() C(Of ToolStrip)(f, "botoesToolStrip").Items("calcularButton").PerformClick())
            ' No base for the termination: refused.
            Assert.Contains("Defina o valor da base de cálculo para fins rescisórios!", calcular())
            ' Both bases are typed with a decimal comma.
            f.baseCalculoFinsRescTextBox.Text = "6000,00"
            f.baseCalculo13TextBox.Text = "6000,00"
            Assert.Contains("Rescisão calculada com sucesso.", calcular())

            ' Keyed by item code, and ToDictionary throws if an item appears twice. Item 1 works
            ' out as 6000 ÷ 30 × 19 = 3800, and item 10 as 6000 × 10 ÷ 12 = 5000.
            Dim r = (New CalculoBusiness).GetCalculoRescisorio(9502, Nothing).ToDictionary(Function(x) x.Item)
            ' The salary balance: 19 days of the band of 6.000,00, as the calculation tests count it.
            Assert.Equal(19D, r(1).Horas) : Assert.Equal(3800D, r(1).Valor)
            ' Ten months of the 13th: 10/12 of the base.
            Assert.Equal(5000D, r(10).Valor)
            ' Only the sign of the proportional vacation parcel is checked.
            Assert.True(r(11).Valor > 0)
            ' The base typed on screen is saved along with the marked choices.
            Assert.Equal(6000D, (New MarcacaoCalculoRescisorioBusiness).GetMarcacao(9502).BaseCalculoFinsResc.Value)

            ' The code box brings the saved choices back, and the term prints the calculated parcels.
            f.codigoTextBox.Text = ""
            ' Clearing the box first makes the retype a real change, so it reloads the saved
            ' choices.
            f.codigoTextBox.Text = "9502"
            Assert.False(f.feriasVencidasCheckBox.Checked)
            Assert.Equal(6000D, CDec(f.baseCalculoFinsRescTextBox.Text))
            Dim relatorio = Path.Combine(Ambiente.Dados, "relatorio_TermoRescisaoAnexoIPortaria.txt")
            ' File.Delete does not throw when the file is missing.
            File.Delete(relatorio)
            Dialogos.Capturar(Sub() f.termoRescisaoToolStripMenuItem.PerformClick())
            Assert.Contains("13 SALARIO PROPORCIONAL", File.ReadAllText(relatorio))
            ' The paid rest on overtime of an employee whose function is not among the company's
            ' (so no monthly hours) shows its error instead of dropping it.
            Assert.NotEmpty(Dialogos.Capturar(Sub() f.DSRResc(New Funcionario With {.Codigo = 9502, .JORESP = 0, .CodigoFuncao = 99}, New Item With {.Codigo = 1})))
        End Using
    End Sub

    <Fact>
    Public Sub EstagioProbatorioIncluiAvaliacaoEExclui()
        Contexto(51, 2023, 6)
        ' Earlier evaluations are removed, so the sequence starts again at 1.
        Executa("DELETE FROM Avaliacao WHERE CODEMP = 51 AND CHAPA = 9505")
        Funcionario(51, 2023, 6, 9505, "CARLA")
        Using f As New EstagioProbatorioForm
            Dialogos.Capturar(Sub() f.Show())
            C(Of TabControl)(f, "tabEstagioProbatorio").SelectedIndex = 1
            Clicar(f, "novoButton")
            C(Of TextBox)(f, "codigoFuncionarioTextBox").Text = "9505"
            Assert.Equal("CARLA", C(Of TextBox)(f, "descricaoFuncionarioTextBox").Text)
            Assert.Equal("03/02/2020", C(Of TextBox)(f, "admissaoTextBox").Text)
            ' Sequence 1, because this employee has no evaluation left.
            Assert.Equal("1", C(Of TextBox)(f, "seqTextBox").Text)
            C(Of TextBox)(f, "dataInicialTextBox").Text = "03/02/2020"
            C(Of TextBox)(f, "dataFinalTextBox").Text = "03/08/2020"
            C(Of TextBox)(f, "qtdExcTextBox").Text = "3"
            C(Of TextBox)(f, "qtdBomTextBox").Text = "1"
            ' Three excellent and one good give the concept EXCELENTE, which is stored as "E".
            Assert.Equal("EXCELENTE", C(Of TextBox)(f, "conceitoTextBox").Text)
            ' Index 0 of the promoted box is saved as "S".
            C(Of System.Windows.Forms.ComboBox)(f, "promovidoComboBox").SelectedIndex = 0
            ' The kind of evaluation is required.
            Assert.Equal({"Campo Tipo de Avaliação Obrigatório!"}, Clicar(f, "salvarButton"))
            ' Index 1 of the evaluation type is saved as type "2" with its description.
            C(Of System.Windows.Forms.ComboBox)(f, "tipoAvaliacaoComboBox").SelectedIndex = 1
            Assert.Empty(Clicar(f, "salvarButton"))
            Dim salvo = (New EstagioProbatorioBusiness).GetEstagioProbatorio(9505)
            Assert.Equal("2", salvo.Tipo)
            Assert.Equal("Parcial Estágio Probatório", salvo.Descricao)
            Assert.Equal("E", salvo.Conceito)
            Assert.Equal("S", salvo.Promovido)
            ' The final date, typed day first, is stored as that same date.
            Assert.Equal(New Date(2020, 8, 3), salvo.DataFinal.Value)

            Clicar(f, "excluirButton")
            Assert.Null((New EstagioProbatorioBusiness).GetEstagioProbatorio(9505))
        End Using
    End Sub

    ''' <summary>Model 01 scores each course of the last twelve months by its own hours: one course of 10 hours gives 25 points.</summary>
    <Fact>
    Public Sub EstagioProbatorioModelo1PontuaCadaCursoPelasSuasHoras()
        Contexto(500, 2024, 5)
        ' Company 500's rows are removed in every period and every firm.
        For Each t In {"AFPAI06", "AFPAI07", "AFPAI09", "AFPAI19", "tbcadcurso"}
            Executa("DELETE FROM " & t & " WHERE CODEMP = 500")
        Next
        ' The course ends in January of the year in which the test runs, so it stays recent
        ' whenever the suite is run.
        Executar("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, PROVIMENTO) VALUES (500, 1, 2024, 5, 41, 'PROFESSOR', 3)",
                 "INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, Valor) VALUES (500, 1, 2024, 5, 10, 1000)",
                 "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (500, 1, 70, 1, 'ELISA CURSOS')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, CGFUNCAO, FXSAL) VALUES (500, 1, 2024, 5, 70, 1, 0, '2018-05-10', 41, '10')",
                 "INSERT INTO tbcadcurso (CODEMP, CODFIRMA, CHAPA, Natureza, DTFIM, Horas) VALUES (500, 1, 70, 4, '" & Now.Year & "-01-15', 10)")
        Dim relatorio = Path.Combine(Ambiente.Dados, "relatorio_ComprovanteDeEntrega.txt")
        File.Delete(relatorio)
        Using f As New EstagioProbatorioForm
            Dialogos.Capturar(Sub() f.Show())
            ' The emission tab is found by name through X and cast to TabPage.
            C(Of TabControl)(f, "tabEstagioProbatorio").SelectedTab = CType(X(f, "tabEmissao"), TabPage)
            C(Of System.Windows.Forms.ComboBox)(f, "modeloComboBox").SelectedIndex = 0
            C(Of TextBox)(f, "mesTextBox").Text = "5"
            ' No messages means the delivery receipt was written.
            Assert.Empty(Clicar(f, "comprovanteButton"))
        End Using
        ' Lines before the header are skipped, so linhas(0) is the header line.
        Dim linhas = File.ReadAllLines(relatorio).SkipWhile(Function(l) Not l.Contains("PONTOSCURSOS")).ToList()
        ' Columns are separated by " | ", and the header gives the index of the points column.
        Dim coluna = Array.IndexOf(linhas(0).Split({" | "}, StringSplitOptions.None), "PONTOSCURSOS")
        ' Single fails unless exactly one line holds the employee.
        Assert.Equal("25", linhas.Single(Function(l) l.Contains("ELISA CURSOS")).Split({" | "}, StringSplitOptions.None)(coluna))
    End Sub

    <Fact>
    Public Sub FaltaNavegadaEExcluida()
        Contexto(22, 2026, 9)
        Executa("DELETE FROM Faltas WHERE CODEMP = 22 AND CHAPA = 9507")
        Funcionario(22, 2026, 9, 9507, "DANIEL")
        ' One absence of 2 days for the employee created above.
        Executa("INSERT INTO Faltas (CODEMP, CODFIRMA, CHAPA, DIGITO, INICIO, RETORNO, DIAS, TIPOFALTA) VALUES (22, 1, 9507, 1, '2026-04-06', '2026-04-07', 2, 1)")
        Using f As New LancamentosFaltasForm
            Dialogos.Capturar(Sub() f.Show())
            ' Moves to the last absence, which the next asserts show is the one just inserted.
            Clicar(f, "ultimoButton")
            Assert.Equal("9507", C(Of TextBox)(f, "codigoTextBox").Text)
            Assert.Equal("DANIEL", C(Of TextBox)(f, "nomeTextBox").Text)
            Assert.Equal("2", C(Of TextBox)(f, "diasTextBox").Text)
            Clicar(f, "excluirButton")
            ' Empty checks for an empty list: the absence is gone.
            Assert.Empty((New FaltasBusiness).GetFaltas(9507))
            ' Nothing left to delete.
            C(Of TextBox)(f, "codigoTextBox").Text = ""
            Assert.Equal({"Selecione uma falta para excluir!"}, Clicar(f, "excluirButton"))
        End Using
    End Sub

    <Fact>
    Public Sub FichaFinanceiraOpcoesGovernamOFiltro()
        Contexto(162, 2025, 1)
        Using f As New FichaFinanceiraForm
            Dialogos.Capturar(Sub() f.Show())
            ' Showing employees on leave enables the leave-reason group.
            f.afastadosCheckBox.Checked = True
            Assert.True(f.motivoAfastGroupBox.Enabled)
            f.detalharHoraCheckBox.Checked = True
            f.basesCheckBox.Checked = True
            ' Bases and hour detail exclude each other: checking bases clears the hour detail.
            Assert.False(f.detalharHoraCheckBox.Checked)
            ' Self-employed workers have no leaves.
            f.autonomoRadioButton.Checked = True
            Assert.False(f.afastadosCheckBox.Checked)
            Assert.False(f.afastadosCheckBox.Enabled)
            Assert.False(f.motivoAfastGroupBox.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LiquidosRecusaPercentualESemTipo()
        Contexto(20, 2025, 4)
        Using f As New LiquidosForm
            Dialogos.Capturar(Sub() f.Show())
            ' The value "12,5" is reformatted as "12,50" when it is validated.
            C(Of TextBox)(f, "valorPagarTextBox").Text = "12,5"
            C(Of TextBox)(f, "percentualTextBox").Text = "150"
            ' ValidateChildren raises Validating on the child controls, so both boxes are checked
            ' in one call.
            Assert.Contains("Valor inválido!", Dialogos.Capturar(Sub() f.ValidateChildren()))
            Assert.Equal("12,50", C(Of TextBox)(f, "valorPagarTextBox").Text)
            ' With every calculation type unchecked, printing is refused.
            For i = 0 To f.tipoCalculoCheckedListBoxControl.Items.Count - 1
                f.tipoCalculoCheckedListBoxControl.SetItemChecked(i, False)
            Next
            Assert.Equal({"Selecione ao menos um tipo de cálculo!"}, Clicar(f, "imprimirButton"))
            ' A type with no calculation in the competence prints nothing.
            f.tipoCalculoCheckedListBoxControl.Items.Add("10 - Mensal", CheckState.Checked)
            C(Of TextBox)(f, "percentualTextBox").Text = "100,00"
            C(Of TextBox)(f, "funcionarioInicialTextBox").Text = "1"
            C(Of TextBox)(f, "funcionarioFinalTextBox").Text = "99"
            Assert.Equal({"Nenhum registro encontrado!"}, Clicar(f, "imprimirButton"))
        End Using
    End Sub

    <Fact>
    Public Sub ManadMascaraADataDeServico()
        Contexto(22, 2025, 12)
        Using f As New ManadForm
            Dialogos.Capturar(Sub() f.Show())
            ' The mask turns eight digits into day, month and year separated by slashes.
            f.DataServicoTextBox.Text = "15032026"
            Assert.Equal("15/03/2026", f.DataServicoTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FichaFinanceiraAfastadoSoDesdeOInicioDoAfastamento()
        ' The leave rows are deleted before the test and, through Finally, after it even if an
        ' assert fails.
        Executa("DELETE FROM AFPAI99 WHERE CODEMP = 311")
        Executa("INSERT INTO AFPAI99 (CODEMP, CODFIRMA, CHAPA, CODMOT, INICIO, retorno) VALUES (311, 1, 31101, 5, '2025-06-01', '2025-08-31')")
        Try
            ' The competence set by Contexto decides the count: a month before the leave starts
            ' gives 0, and a month inside it gives 1.
            Contexto(311, 2025, 3)
            Assert.Equal(0, New FichaFinanceiraBusiness().CountAfast(31101, 5))
            Contexto(311, 2025, 7)
            Assert.Equal(1, New FichaFinanceiraBusiness().CountAfast(31101, 5))
        Finally
            Executa("DELETE FROM AFPAI99 WHERE CODEMP = 311")
        End Try
    End Sub

End Class

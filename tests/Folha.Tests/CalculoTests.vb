Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The payroll calculation, opened as the launcher's CALCULO button opens it (company 43, firm 1,
''' June 2026): employee 1 with a salary band, a fixed and a variable entry, a dependant and an
''' absence, employee 2 with a high band; the items written to AFPAI12 (salary, overtime, fixed
''' entry, family allowance, service-time additional, INSS, IRRF) and the FGTS are read back. Then the
''' 13th salary, the termination, the consultation's grid and the rules the items rest on.
''' </summary>
<Collection("Banco")>
Public Class CalculoTests

    Public Sub New()
        Call New Utils().AlimentaShared(43, 1, 2026, 6, "BW", False, 99)
    End Sub

    Private Shared P As Object = New With {.e = 43, .f = 1, .a = 2026, .m = 6}

    ' The competence's tables, a band, a role, the items and their bases, and employee 1.
    Private Shared Sub Prepara()
        ' Only company 43's rows are replaced; the other tests' companies stay as they are.
        For Each t In {"AFPAI01", "AFPAI02", "AFPAI03", "AFWAI09", "AFPAI50", "AFPAI06", "AFPAI19", "AFPAI07", "AFPAI09", "AFPAI08", "AFTAI10", "AFWAI07", "AFPAI99", "AFPAI12", "AFPAI16", "AFPAI20", "MOVIMENTO", "VALORES", "MarcacaoCalculoRescisorio", "ControleFerias", "Faltas"}
            Executa("DELETE FROM " & t & " WHERE CODEMP = 43")
        Next
        Executa("DELETE FROM MOTIVOAFAST WHERE Codigo = '15'")
        Executa("INSERT INTO AFPAI01 (CODEMP, ANO, MES, RazaoSocial, NOMEMP, ADIC_SOB, INITEMPSERV, SMTAB_01, SMTAB_02, SMTAB_03, SMTAB_04, ALIQTAB_01, ALIQTAB_02, ALIQTAB_03, ALIQTAB_04, " &
                "FXIRRF_01, FXIRRF_02, FXIRRF_03, FXIRRF_04, FXIRRF_05, ALIQIRRF_01, ALIQIRRF_02, ALIQIRRF_03, ALIQIRRF_04, ALIQIRRF_05, DEDIRRF_01, DEDIRRF_02, DEDIRRF_03, DEDIRRF_04, DEDIRRF_05, DEDIRDEP, FXSALFAM_01, SALFAM_01) " &
                "VALUES (@e, @a, @m, 'PREFEITURA', 'PREFEITURA', 'N', 1, 1518, 2793.88, 4190.83, 8157.41, 7.5, 9, 12, 14, 2428.80, 2826.65, 3751.05, 4664.68, 99999999, 0, 7.5, 15, 22.5, 27.5, 0, 182.16, 394.16, 675.49, 908.73, 189.59, 1906.04, 65)", P)
        Executa("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, ApenasIRRF13ad) VALUES (@e, @f, @a, @m, 'PREFEITURA', 0)", P)
        ' FirmaBusiness.GetFirma reads the firm joined with the crest table, so that needs a row.
        If Dapper.SqlMapper.Query(Of Integer)((New Connection).banco, "SELECT COUNT(*) FROM Brazao").Single() = 0 Then Executa("INSERT INTO Brazao (Brazao) VALUES (NULL)")
        Executa("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, FuncaoAtiva, PROVIMENTO, ADICIONAL) VALUES (@e, @f, @a, @m, 12, 'PROFESSOR', 1, 2, 'S')", P)
        Executa("INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, Valor, ANOS, PORC, FaixaAtiva) VALUES (@e, @f, @a, @m, '60', 1500, 1, 1, 1)", P)
        Item(1, "SALARIO", "01", "F", "V", "S")
        Item(2, "HORA EXTRA 50%", "02", "H", "V", "N")
        Item(3, "GRATIFICACAO", "09", "F", "V", "N")
        Item(4, "SALARIO FAMILIA", "03", "F", "V", "S", incide:="N")
        Item(5, "ADICIONAL TEMPO SERVICO", "05", "F", "V", "S")
        Item(501, "INSS", "11", "F", "D", "S", incide:="N")
        Item(502, "IRRF", "13", "F", "D", "S", incide:="N")
        Executa("INSERT INTO AFWAI09 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, OPERADOR, QTD) VALUES (@e, @f, @a, @m, 2, '1', 'M')", P)
        For Each i In {2, 4, 5}
            Executa("INSERT INTO AFPAI50 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, Item, Proporcional) VALUES (@e, @f, @a, @m, @i, 1, 0)", New With {.e = 43, .f = 1, .a = 2026, .m = 6, .i = i})
        Next
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, DTNASC, Qualificacao, SEXO) VALUES (@e, @f, 1, 1, 'ANA', '1980-05-01', 1, 'F')", P)
        Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, CGFUNCAO, FUNCDESCR, FXSAL, SALARIO, TipSal, JORESP, CATEGORIA, TIPOPREV, CALCULO, CALC_AFAST, VINCRAIS, DTFGTS) " &
                "VALUES (@e, @f, @a, @m, 1, 1, 0, '2015-01-10', '12', 'PROFESSOR', '60', 1500, '1', 200, '01', 1, 'S', 'S', 10, '2015-01-10')", P)
        Executa("INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, Valor, ANOS, PORC, FaixaAtiva) VALUES (@e, @f, @a, @m, '61', 6000, 1, 1, 1)", P)
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, DTNASC, Qualificacao, SEXO) VALUES (@e, @f, 2, 2, 'BRUNO', '1975-02-01', 1, 'M')", P)
        Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, CGFUNCAO, FUNCDESCR, FXSAL, SALARIO, TipSal, JORESP, CATEGORIA, TIPOPREV, CALCULO, CALC_AFAST, VINCRAIS, DTFGTS) " &
                "VALUES (@e, @f, @a, @m, 2, 2, 0, '2015-01-10', '12', 'PROFESSOR', '61', 6000, '1', 200, '01', 1, 'S', 'S', 10, '2015-01-10')", P)
        Executa("INSERT INTO AFPAI08 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Codigo, NOMDEP, DTNASC, SEXO, DEPENIR, DEPENSF, TipoDependente) VALUES (@e, @f, @a, @m, 1, 1, 1, 'BIA', '2020-03-01', 'F', 'S', 'S', 3)", P)
        Executa("INSERT INTO AFTAI10 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, CodTab, MOVTO) VALUES (@e, @f, @a, @m, 1, 1, 2, 10, 0, '02', 99)", P)
        Executa("INSERT INTO AFWAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, CLASSE, Tipo, Valor, QUANTIDADE, MOVTO) VALUES (@e, @f, @a, @m, 1, 1, 3, 'V', 'FI', '300', 0, 99)", P)
        Executa("INSERT INTO MOTIVOAFAST (Codigo, Motivo, Tipo, NaoCalculo) VALUES ('15', 'LICENCA SEM VENCIMENTOS', 1, 0)")
        Executa("INSERT INTO AFPAI99 (CODEMP, CODFIRMA, CHAPA, DIGITO, Codigo, CODMOT, INICIO, retorno, Tipo, FERIAS) VALUES (@e, @f, 1, 1, 1, '15', '2026-06-11', '2026-06-15', 2, 0)", P)
    End Sub

    Private Shared Sub Item(codigo As Integer, descricao As String, codTab As String, lanc As String, geral As String, automatico As String, Optional incide As String = "S")
        Executa("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, DESDET, CodTab, LANC, Geral, ANIV_CALC, INCINSS, INCIRRF, INCFGTS, Ativo, VARIAVEL, Rescisao) " &
                "VALUES (@e, @f, @a, @m, @c, @d, @d, @t, @l, @g, @s, @i, @i, @i, 1, 'V', 'Sim')",
                New With {.e = 43, .f = 1, .a = 2026, .m = 6, .c = codigo, .d = descricao, .t = codTab, .l = lanc, .g = geral, .s = automatico, .i = incide})
    End Sub

    Private Shared Function Calculados(chapa As Integer) As Dictionary(Of Integer, Calculo)
        Return (New CalculoBusiness).GetCalculoMensal(chapa, Nothing, True, True, 0, 0, 0, Nothing, Nothing).ToDictionary(Function(x) x.Item)
    End Function

    Private Shared Function Calcula() As List(Of String)
        Using f As New CalculoForm
            f.Show()
            f.tipoCalculoTextBox.Text = "10"
            f.dataPagamentoTextBox.Text = "30/06/2026"
            f.dataFechamentoTextBox.Text = "30/06/2026"
            f.obrigacoesPatronaisCheckBox.Checked = True
            Dim botao = CType(X(f, "calcularButton"), ToolStripButton)
            Dim textos = Dialogos.Capturar(Sub() botao.PerformClick())
            textos.Add(f.calculoTextBox.Text)
            Return textos
        End Using
    End Function

    <Fact>
    Public Sub CalculoMensalGravaOsItensDaCompetencia()
        Prepara()
        Dim textos = Calcula()
        Assert.Contains("Cálculo efetuado: 2 de 2 funcionário(s).", textos.Last())
        ' Employee 1: band 1500, 5 days away (26 paid), 10 overtime hours, a fixed 300, one child.
        Dim c = Calculados(1)
        Assert.Equal(26D, c(1).Horas) : Assert.Equal(1300D, c(1).Valor)
        Assert.Equal(65D, c(2).Valor)
        Assert.Equal(260D, c(3).Valor)
        Assert.Equal(56.33D, c(4).Valor)
        Assert.Equal(11D, c(5).Horas) : Assert.Equal(143D, c(5).Valor)
        Assert.Equal(9D, c(501).Horas) : Assert.Equal(136.35D, c(501).Valor)
        Assert.False(c.ContainsKey(502))
        ' Employee 2: band 6000, no entries: INSS over the whole table, IRRF in the top bracket.
        Dim d = Calculados(2)
        Assert.Equal(6000D, d(1).Valor)
        Assert.Equal(660D, d(5).Valor)
        Assert.False(d.ContainsKey(4))
        Assert.Equal(742D, d(501).Valor)
        Assert.Equal(5D, d(502).Horas) : Assert.Equal(718.72D, d(502).Valor)
        ' The employer values (FGTS 8 % of the FGTS base) and the movement of type 10.
        Dim fgts = Dapper.SqlMapper.Query(Of Decimal)((New Connection).banco, "SELECT FGTS FROM VALORES WHERE CHAPA = 1").Single()
        Assert.Equal(141.44D, fgts)
        ' Both pension bases are the sum of the INSS-incident earnings, each counted once.
        Assert.Equal(1768D, Valor(Of Decimal)("SELECT BASEPREV FROM VALORES WHERE CODEMP = 43 AND CHAPA = 1"))
        Assert.Equal(1768D, Valor(Of Decimal)("SELECT BasePrevFunc FROM VALORES WHERE CODEMP = 43 AND CHAPA = 1"))
        Assert.Equal(1, Dapper.SqlMapper.Query(Of Integer)((New Connection).banco, "SELECT COUNT(*) FROM MOVIMENTO WHERE IDTipoCalculo = 10 AND Trabalhadores = 2").Single())
        ' The family allowance paid (table 03) is summed for the session's firm alone, however many
        ' firms the company has, and the firm read for the calculation stays in place.
        Using f As New CalculoForm
            Dim firma = (New FirmaBusiness).GetFirma
            GetType(CalculoForm).GetField("firma", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, firma)
            GetType(CalculoForm).GetField("itemList", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, New List(Of Item) From {New Item With {.Codigo = 4, .CodigoTabela = "03"}})
            f.SalarioFamilia(New Funcionario With {.Codigo = 1}, Nothing)
            Dim umaFirma = CDec(X(f, "SalarioF"))
            Assert.True(umaFirma > 0)
            Executa("INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA) VALUES (@e, 2, @a, @m, 'CAMARA')", P)
            f.SalarioFamilia(New Funcionario With {.Codigo = 1}, Nothing)
            Assert.Equal(umaFirma, CDec(X(f, "SalarioF")))
            Assert.Same(firma, X(f, "firma"))
        End Using
        ' Recalculated for another screen (as Estágio Probatório's back pay does), an item whose base
        ' names an item missing from the competence is reported, not posted on a partial base.
        Executa("INSERT INTO AFPAI50 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, Item, Proporcional) VALUES (@e, @f, @a, @m, 5, 7, 0)", P)
        Using f As New CalculoForm
            f.tipoCalculoTextBox.Text = "10"
            Dialogos.Capturar(Sub() f.calcular(2026, 6, 1))
            Assert.Contains("item 5:", f.calculoTextBox.Text)
        End Using
        ' The statutory family allowance reports its failure (here a base naming a missing item)
        ' in the calculation text instead of leaving the allowance out unseen.
        Executa("INSERT INTO AFPAI50 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, Item, Proporcional) VALUES (@e, @f, @a, @m, 4, 7, 0)", P)
        Using f As New CalculoForm
            f.empresa = New Empresa With {.SalarioFamiliaEstatutario1 = 5000, .ReferenciaSalarioFamilia = 50}
            f.baseCalculoList = (New BaseCalculoreciBusiness).List
            GetType(CalculoForm).GetField("itemList", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, (New ItemBusiness).List())
            f.SalarioFamiliaEstatuto(New Funcionario With {.Codigo = 1, .Nome = "ANA"}, New Item With {.Codigo = 4, .CodigoTabela = "03"})
            Assert.Contains("item 4:", f.calculoTextBox.Text)
        End Using
        ' A dependant registered without a birth date is not counted by age, and the child born in
        ' 2020 still is: one share of 50,00.
        Executa("INSERT INTO AFPAI08 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Codigo, NOMDEP, SEXO, DEPENIR, DEPENSF, TipoDependente) VALUES (@e, @f, @a, @m, 1, 1, 2, 'CAIO', 'M', 'S', 'S', 3)", P)
        Using f As New CalculoForm
            f.empresa = New Empresa With {.ReferenciaSalarioFamilia = 50}
            f.SalarioFamiliaEstatuto(New Funcionario With {.Codigo = 1, .Digito = 1, .Nome = "ANA", .VinculoRAIS = 30}, New Item With {.Codigo = 4, .CodigoTabela = "03", .Proporcional = 1})
            Assert.Equal("", f.calculoTextBox.Text)
            Assert.Equal(1D, Calculados(1)(4).Horas) : Assert.Equal(50D, Calculados(1)(4).Valor)
        End Using
        ' The vacation paid in June averages the hours items of the acquisition period 10/01/2025
        ' to 09/01/2026: item 2's 12 hours of March 2025, at 1300 / 200 an hour, add 6,50.
        Executa("DELETE FROM MovimentoCadastro WHERE CODEMP = 43")
        Executa("DELETE FROM TbControleFeriasLancamento WHERE CODEMP = 43")
        Executa("INSERT INTO MovimentoCadastro (CODEMP, CODFIRMA, ANO, MES, MOVIMENTO, DESCRICAO) VALUES (@e, @f, @a, @m, 99, 'MENSAL')", P)
        Executa("INSERT INTO TbControleFeriasLancamento (CODEMP, CODFIRMA, CHAPA, DIGITO, AquisitivoInicial, Aquisitivofinal, DataPagamento) VALUES (@e, @f, 1, 1, '2025-01-10', '2026-01-09', '2026-06-20')", P)
        For Each i In {2, 3}
            Executa("INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES) VALUES (43, 1, 2025, 3, 99, 1, 1, @i, 12, 100)", New With {i})
        Next
        Using f As New CalculoForm
            f.empresa = New Empresa With {.HorasMensais = 200}
            f.baseCalculoList = (New BaseCalculoreciBusiness).List
            Dim itens As New List(Of Item) From {New Item With {.Codigo = 1, .IncideINSS = "S"}, New Item With {.Codigo = 2, .VariavelFerias = "H", .Divisor = "M"}}
            GetType(CalculoForm).GetField("itemList", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, itens)
            Dim funcionario = (New FuncionarioBusiness).GetFuncionario("1")
            f.ValoresMediosFerias(funcionario, New Item With {.Codigo = 9})
            Assert.Equal(6.5D, CDec(X(f, "ValorMediaFerias")))
            ' Item 3 has hours but no divisor: it adds nothing, not item 2's 6,50 again.
            itens.Add(New Item With {.Codigo = 3, .VariavelFerias = "H"})
            f.ValoresMediosFerias(funcionario, New Item With {.Codigo = 9})
            Assert.Equal(6.5D, CDec(X(f, "ValorMediaFerias")))
        End Using
        ' The absence returning on 15/06/2026 is found for its own firm, not for firm 2's employee 1.
        Dim afastamento As Afastamento = Nothing
        Assert.Empty(Dialogos.Capturar(Sub() afastamento = (New AfastamentoBusiness).VerificaAfastamentoData(1, #6/15/2026#)))
        Assert.Equal(#6/11/2026#, afastamento.Inicio)
        Call New Utils().AlimentaShared(43, 2, 2026, 6, "BW", False, 99)
        Assert.Null((New AfastamentoBusiness).VerificaAfastamentoData(1, #6/15/2026#))
    End Sub

    ''' <summary>
    ''' The termination as CalculoRescisaoForm's Calcular runs it once its checks pass: employee 2
    ''' dismissed on 20/06/2026, with proportional 13th, proportional vacation and its third marked.
    ''' </summary>
    <Fact>
    Public Sub RescisaoCalculaAsParcelasMarcadas()
        Prepara()
        Executa("UPDATE AFPAI07 SET ATIVID = 1, DTDEMISSAO = '2026-06-20' WHERE CHAPA = 2")
        ' The indemnified parcels bear no monthly INSS or IRRF.
        Item(10, "13 SALARIO PROPORCIONAL", "82", "F", "V", "S", incide:="N")
        Item(11, "FERIAS PROPORCIONAIS", "32", "F", "V", "S", incide:="N")
        Item(12, "1/3 FERIAS PROPORCIONAIS", "35", "F", "V", "S", incide:="N")
        Dim funcionario = (New FuncionarioBusiness).GetFuncionario("2")
        Using f As New CalculoForm
            f.TipoCalc = "REC"
            f.IdTipoCalculo = 30
            f.empresa = (New EmpresaBusiness).GetLast
            f.lancamentoMensalList = (New LancamentoMensalBusiness).ListFuncionario(funcionario)
            f.lancamentoFixoList = (New LancamentoFixoBusiness).ListFuncionario(2)
            f.afastamentoList = (New AfastamentoBusiness).List(2)
            f.advertenciasList = (New AdvertenciasBusiness).List(2)
            f.bloqueioList = (New BloqueioBusiness).List
            f.baseCalculoList = (New BaseCalculoreciBusiness).List
            f.secaoList = (New SecaoBusiness).List
            f.funcaoList = (New FuncaoBusiness).List
            f.faixaSalarialList = (New FaixaSalarialBusiness).List
            f.CalculoRescisaoForm = New MarcacaoCalculoRescisorio With {.Codigo = 2, .SalarioProporcional = 1, .FeriasProporcionais = 1, .SobreFeriasProp = 1,
                .BaseCalculoFinsResc = 6000, .BaseCalculoFeriasProp = 6000, .BaseCalculo13 = 6000}
            Assert.Empty(Dialogos.Capturar(Sub() Assert.True(f.Calculo(funcionario))))
        End Using
        Dim r = (New CalculoBusiness).GetCalculoRescisorio(2, Nothing).ToDictionary(Function(x) x.Item)
        Assert.Equal(19D, r(1).Horas) : Assert.Equal(3800D, r(1).Valor)
        Assert.Equal(418D, r(5).Valor)
        Assert.Equal(6D, r(10).Horas) : Assert.Equal(3000D, r(10).Valor)
        Assert.Equal(12.5D, r(11).Horas) : Assert.Equal(2500D, r(11).Valor)
        Assert.Equal(833.33D, r(12).Valor)
        Assert.Equal(400.12D, r(501).Valor)
        Assert.Equal(4D, r(502).Horas) : Assert.Equal(183.53D, r(502).Valor)
        Assert.Empty((New CalculoBusiness).GetCalculoMensal(2, Nothing, True, True, 0, 0, 0, Nothing, Nothing))
    End Sub

    ''' <summary>The rules the items rest on that need no run: vacation days, competences, the final check.</summary>
    <Fact>
    Public Sub RegrasDoCalculo()
        Using f As New CalculoForm
            ' Admitted 10/01/2015, dismissed 20/06/2026: period from 10/01/2026, 5 months and 11 days, 5/12 of 30 days.
            Dim funcionario As New Funcionario With {.DataAdmissao = #1/10/2015#, .DataDemissao = #6/20/2026#}
            Assert.Equal(12.5D, f.RescisaoHorasFeriasProporcionais(funcionario, Nothing))
            ' 15 days or more in the last month count as a month.
            funcionario.DataDemissao = #6/24/2026#
            Assert.Equal(15D, f.RescisaoHorasFeriasProporcionais(funcionario, Nothing))
        End Using
        Assert.Equal(#6/1/2026#, "06/2026".PrimeiraDataCompetencia())
        Assert.Equal(#6/1/2026#, "202606".PrimeiraDataCompetencia())
        Assert.Equal(Date.MinValue, "".PrimeiraDataCompetencia())
        ' An INSS employee with no contribution item (table 11) fails the final check.
        Dim itens As New List(Of Item) From {New Item With {.Codigo = 1, .CodigoTabela = "01"}}
        Assert.False(Utils.PrevidenciaVerifica(New Funcionario With {.Codigo = 1, .TipoPrevidencia = TipoPrevidencia.INSS}, 0, Nothing, "", itens))
        Assert.Contains("tabela 11", VariaveisGlobais.PrevVerificaErro)
        itens.Add(New Item With {.Codigo = 501, .CodigoTabela = "11"})
        Assert.True(Utils.PrevidenciaVerifica(New Funcionario With {.Codigo = 1, .TipoPrevidencia = TipoPrevidencia.INSS}, 0, Nothing, "", itens))
    End Sub

    ''' <summary>
    ''' The 13th salary (type 20): the band salary for 12 months with its additional, and only the 13th's
    ''' contribution (table 23) and tax (table 21); the monthly ones and the family allowance stay out.
    ''' </summary>
    <Fact>
    Public Sub DecimoTerceiroTemContribuicaoEImpostoProprios()
        Prepara()
        Item(503, "INSS 13", "23", "F", "D", "S", incide:="N")
        Item(504, "IRRF 13", "21", "F", "D", "S", incide:="N")
        ' Item 6 (table 42) is 10 % of its base, the salary's 13th taken for 12 months: employee 3,
        ' hired on 10/03/2026, has 10 months (5000), counted as 6000.
        Item(6, "13 SALARIO INTEGRAL", "42", "F", "D", "S", incide:="N")
        Executa("INSERT INTO AFWAI09 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, OPERADOR, QTD, PORC) VALUES (@e, @f, @a, @m, 6, '2', 'V', 10)", P)
        Executa("INSERT INTO AFPAI50 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, Item, Proporcional) VALUES (@e, @f, @a, @m, 6, 1, 0)", P)
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, DTNASC, Qualificacao, SEXO) VALUES (@e, @f, 3, 3, 'CAIO', '1990-01-01', 1, 'M')", P)
        Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, ATIVID, DTAADMISSAO, CGFUNCAO, FUNCDESCR, FXSAL, SALARIO, TipSal, JORESP, CATEGORIA, TIPOPREV, CALCULO, CALC_AFAST, VINCRAIS, DTFGTS) " &
                "VALUES (@e, @f, @a, @m, 3, 3, 0, '2026-03-10', '12', 'PROFESSOR', '61', 6000, '1', 200, '01', 1, 'S', 'S', 10, '2026-03-10')", P)
        Using f As New CalculoForm
            f.Show()
            f.tipoCalculoTextBox.Text = "20"
            f.dataPagamentoTextBox.Text = "30/06/2026"
            f.dataFechamentoTextBox.Text = "30/06/2026"
            Dim botao = CType(X(f, "calcularButton"), ToolStripButton)
            Dialogos.Capturar(Sub() botao.PerformClick())
        End Using
        Dim d = (New CalculoBusiness).GetCalculo13(2, Nothing).ToDictionary(Function(x) x.Item)
        Assert.Equal(12D, d(1).Horas) : Assert.Equal(6000D, d(1).Valor)
        Assert.Equal(660D, d(5).Valor)
        Assert.Equal(742D, d(503).Valor)
        Assert.Equal(718.72D, d(504).Valor)
        Assert.False(d.ContainsKey(501) Or d.ContainsKey(502))
        Assert.False((New CalculoBusiness).GetCalculo13(1, Nothing).Any(Function(x) x.Item = 4))
        Dim e = (New CalculoBusiness).GetCalculo13(3, Nothing).ToDictionary(Function(x) x.Item)
        Assert.Equal(5000D, e(1).Valor)
        Assert.Equal(600D, e(6).Valor)
    End Sub

    ''' <summary>
    ''' The vacation control's absences: unjustified absences (type 2) and leaves that count against the
    ''' vacation, each within the acquisition period 10/01/2025 to 09/01/2026.
    ''' </summary>
    <Fact>
    Public Sub AusenciasEntramNoPeriodoAquisitivo()
        Prepara()
        Executa("INSERT INTO ControleFerias (CODEMP, CODFIRMA, CHAPA, DIGITO, AquisitivoInicial, Aquisitivofinal, Saldo) VALUES (43, 1, 1, 1, '2025-01-10', '2026-01-09', 30)")
        For Each falta In {New With {.i = "2025-03-10", .d = 2}, New With {.i = "2025-04-01", .d = 1}, New With {.i = "2026-02-01", .d = 3}}
            Executa("INSERT INTO Faltas (CODEMP, CODFIRMA, CHAPA, DIGITO, INICIO, DIAS, TIPOFALTA) VALUES (43, 1, 1, 1, @i, @d, 2)", falta)
        Next
        Executa("INSERT INTO AFPAI99 (CODEMP, CODFIRMA, CHAPA, DIGITO, Codigo, CODMOT, INICIO, retorno, Tipo, FERIAS) VALUES (43, 1, 1, 1, 2, '40', '2025-06-01', '2025-06-10', 2, 2)")
        Executa("INSERT INTO AFPAI99 (CODEMP, CODFIRMA, CHAPA, DIGITO, Codigo, CODMOT, INICIO, retorno, Tipo, FERIAS) VALUES (43, 1, 1, 1, 3, '15', '2025-12-25', '2026-01-20', 2, 2)")
        Using f As New ControleFeriasForm
            f.ATUALIZA_FALTAS(1, True)
        End Using
        Dim periodo = (New ControleFeriasBusiness).GetControleFerias(1).Single()
        Assert.Equal(3, periodo.FaltasInjustificadas)
        Assert.Equal(26, periodo.Afastado)
    End Sub

    <Fact>
    Public Sub ConsultaMostraOCalculo()
        Prepara()
        Calcula()
        Using f As New ConsultaCalculoForm
            Dialogos.Capturar(Sub()
                                  CType(X(f, "codigoTextBox"), TextBox).Text = "1"
                                  f.ATUALIZA()
                              End Sub)
            Dim linhas = CType(f.consultaGridControl.DataSource, List(Of ConsultaCalculo))
            Assert.Equal("1 - SALARIO", linhas(0).Descricao)
            Assert.Equal("TOTAL", linhas.Last().Descricao)
            Assert.Equal(FormatNumber(1687.98D, 2), linhas.Last().Liquido)
        End Using
    End Sub

    ''' <summary>
    ''' The average of a termination item marked "M": the six months before the competence in
    ''' AFPAI12_calcular (made by the program's gera_tab), from September and from January.
    ''' </summary>
    <Fact>
    Public Sub MediaSomaOsSeisMesesAnteriores()
        Call New Utils().AlimentaShared(300, 1, 2026, 9, "BW", False, 99)
        Call New CalculoBusiness().gera_tab("2026", "9")
        For Each ano In {2025, 2026}
            For mes = 1 To 12
                Executa("INSERT INTO AFPAI12_calcular (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, CODVENDES, VALVENDES) VALUES (300, 1, @a, @m, 99, 1, 7, @v)", New With {.a = ano, .m = mes, .v = If(ano = 2025, 1000, 10) * mes})
            Next
        Next
        Dim media As Decimal?
        ' March to August of 2026.
        Assert.Empty(Dialogos.Capturar(Sub() media = (New CalculoBusiness).GetCalculoMensalCalcularMedia(1, 7)))
        Assert.Equal(330D, media.Value)
        ' From January: July to December of 2025.
        Call New Utils().AlimentaShared(300, 1, 2026, 1, "BW", False, 99)
        Assert.Empty(Dialogos.Capturar(Sub() media = (New CalculoBusiness).GetCalculoMensalCalcularMedia(1, 7)))
        Assert.Equal(57000D, media.Value)
    End Sub

    ''' <summary>
    ''' The old band's pay for Estágio Probatório's back pay: the months from the progression
    ''' (11/2025) up to the one before the competence (02/2026), across the turn of the year.
    ''' </summary>
    <Fact>
    Public Sub RemuneracaoDaProgressaoAtravessaOAno()
        Call New Utils().AlimentaShared(301, 1, 2026, 2, "BW", False, 99)
        For Each t In {"AFPAI03", "AFPAI12"}
            Executa("DELETE FROM " & t & " WHERE CODEMP = 301")
        Next
        Executa("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESRES, CodTab, incrpps) VALUES (301, 1, 2026, 2, 1, 'SALARIO', '01', 'N')")
        For Each r In {New With {.a = 2025, .m = 10, .v = 100}, New With {.a = 2025, .m = 11, .v = 200}, New With {.a = 2025, .m = 12, .v = 300},
                       New With {.a = 2026, .m = 1, .v = 400}, New With {.a = 2026, .m = 2, .v = 800}}
            Executa("INSERT INTO AFPAI12 (CODEMP, CODFIRMA, ANO, MES, MOVTO, CHAPA, CODVENDES, VALVENDES, CodTab) VALUES (301, 1, @a, @m, 99, 1, 1, @v, '01')", r)
        Next
        Assert.Equal(900D, (New CalculoBusiness).RemuneracaoAFPAI12("1", " AND A3.incrpps = 'N'", "2025", "11"))
    End Sub

    ''' <summary>The 13th salary's complementary pension keeps the employee's value apart from the employer's base.</summary>
    <Fact>
    Public Sub Valores13GravaAPrevidenciaComplementarDoFuncionario()
        Contexto(402, 2026, 12)
        Assert.True((New Valores13Business).Insert(New Valores13 With {.Funcionario = 4020, .Digito = 1, .BasePrevComplementarFunc = 3000, .BaseprevComplementarPatro = 3000, .ValorPrevComplementarFunc = 225, .ValorPrevComplementarPatro = 240}))
        Assert.Equal(225D, Valor(Of Decimal)("SELECT ValorPrevComplFunc FROM valores_13 WHERE CODEMP = 402 AND CHAPA = 4020"))
    End Sub
End Class

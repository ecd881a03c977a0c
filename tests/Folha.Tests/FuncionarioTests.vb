Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The employee screens and those that hang on an employee, opened as the launcher opens them:
''' each is driven through its buttons and what it saved is read back through its Business class.
''' </summary>
<Collection("Banco")>
Public Class FuncionarioTests
    ' The screens read and write dates as dd/MM/yyyy.
    ''' <summary>An employee of the [Shared] period (AFPAI09 and AFPAI07), as the admission screens leave it.</summary>
    Private Shared Sub CriaFuncionario(chapa As Integer, nome As String, Optional cpf As String = "", Optional admissao As Date = #1/10/2015#, Optional demissao As Date? = Nothing)
        ' The period and firm come from [Shared], so each test calls Contexto first and the rows
        ' belong to the period the screen opens in. The anonymous object carries every parameter
        ' the two inserts use.
        Dim p = New With {.e = [Shared].Empresa, .f = [Shared].Firma, .a = [Shared].Ano, .m = [Shared].Mes, .c = chapa, .n = nome, .cpf = cpf, .adm = admissao, .dem = demissao}
        ' No existence check precedes this insert, so each chapa is created once per test. CPF
        ' stays empty unless a test passes one, as the time-count test does to join two records of
        ' one person.
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME, CPF, DTNASC) VALUES (@e, @f, @c, 1, @n, @cpf, '1980-05-01')", p)
        ' FXSAL 'A1' with SALARIO 2500 matches the A1 band the activity test registers, so the
        ' screen starts from a consistent band and salary.
        Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, DTAADMISSAO, DTDEMISSAO, CGFUNCAO, FUNCDESCR, FXSAL, ATIVID, SALARIO) VALUES (@e, @f, @a, @m, @c, 1, @adm, @dem, 12, 'PROFESSOR', 'A1', 0, 2500)", p)
    End Sub

    <Fact>
    Public Sub FuncionarioAlteraAtividadeEFaixa()
        ' Company 16 is also used by other tests, but each uses a different month, so their rows
        ' don't meet.
        Contexto(16, 2023, 8)
        ' Two active bands: A1 is the employee's current one and B2 the one the test switches to,
        ' worth 3100.
        Executa("INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, VALOR, FAIXAATIVA) VALUES (16, 1, 2023, 8, 'A1', 2500, 1)")
        Executa("INSERT INTO AFPAI19 (CODEMP, CODFIRMA, ANO, MES, FAIXA, VALOR, FAIXAATIVA) VALUES (16, 1, 2023, 8, 'B2', 3100, 1)")
        CriaFuncionario(99001, "Leo Cadastro")
        ' On opening, the screen shows the employee just created; the first two assertions check
        ' that before any editing.
        Using f As New FPPE45
            f.Show()
            Assert.Equal("99001", f.codigoTextBox.Text)
            Assert.Equal("Leo Cadastro", f.nomeTextBox.Text)
            f.alterarButton.PerformClick()
            ' ZZ has no AFPAI19 row in this period, so saving must be refused with the band
            ' message.
            f.faixaTextBox.Text = "ZZ"
            Assert.Contains("Faixa Salarial não cadastrada!", Clicar(f.salvarButton))
            f.atividadeComboBox.SelectedIndex = 2
            ' Typing a registered band fills the salary from that band's value. Here 3100 comes
            ' back in the comma-decimal form the screens use.
            f.faixaTextBox.Text = "B2"
            Assert.Equal("3100,00", f.salarioTextBox.Text)
            f.previdenciaComplementarCheckBox.Checked = True
            Assert.Empty(Clicar(f.salvarButton))
        End Using
        Dim salvo = (New FuncionarioBusiness).GetFuncionario("99001")
        Assert.Equal(2, salvo.Atividade)
        Assert.Equal("B2", salvo.FxsAL)
        ' The salary comes back as text with a comma, and Val reads only a dot as the decimal
        ' point. So "3100,00" becomes "3100.00" and then 3100.0.
        Assert.Equal(3100.0, Val(Replace(salvo.Salario, ",", ".")))
        Assert.Equal(1, salvo.PrevidenciaComplementar)
        ' The full register of one employee carries the SEFIP category.
        Executa("UPDATE AFPAI07 SET CATEGORIA = 13 WHERE CODEMP = 16 AND CHAPA = 99001")
        Dim registro As Funcionario = Nothing
        Assert.Empty(Capturar(Sub() registro = (New FuncionarioBusiness).GetFunc("99001")))
        Assert.Equal("13", registro.Categoria)
        ' The MANAD list reads the function of the employee's own company, where another company shares its code.
        Executa("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, CBO) VALUES (16, 1, 2023, 8, 12, 'PROFESSOR', '231205'), (17, 1, 2023, 8, 12, 'MOTORISTA', '782305')")
        Assert.Equal("231205", (New FuncionarioBusiness).GetFuncionarioManad(1, 2023, 8).Single(Function(m) m.Codigo = 99001).CBO)
    End Sub

    <Fact>
    Public Sub INSSGravaVinculoERecusaRepetido()
        Contexto(21, 2025, 12)
        CriaFuncionario(1095, "Carlos Vinculo")
        Using f As New INSSForm
            ' The chapa is set before Show so the screen loads that employee's name and links on
            ' opening.
            f.chapaAtual = 1095
            f.Show()
            Assert.Equal("Carlos Vinculo", f.nomeTextBox.Text)
            f.novoButton.PerformClick()
            ' For an employee with no links yet, the new record is offered link number 1.
            Assert.Equal("1", f.vinculoTextBox.Text)
            f.cnpjTextBox.Text = "11222333000181"
            f.razaoTextBox.Text = "Outra Empresa"
            f.categoriaTextBox.Text = "101"
            f.baseTextBox.Text = "3000,00"
            f.valorTextBox.Text = "330,00"
            f.indMVComboBox.SelectedIndex = 0
            Assert.Empty(Clicar(f.salvarButton))

            ' The same link in the same period is refused.
            f.novoButton.PerformClick()
            ' This reuses link 1 with other amounts. Refusal depends on the link in the period,
            ' not on the values, and the list afterwards still holds the first row with its 3000
            ' base.
            f.vinculoTextBox.Text = "1"
            f.cnpjTextBox.Text = "11222333000181"
            f.razaoTextBox.Text = "Outra Empresa"
            f.categoriaTextBox.Text = "101"
            f.baseTextBox.Text = "100"
            f.valorTextBox.Text = "11"
            Assert.Contains("Vínculo já cadastrado nesta competência!", Clicar(f.salvarButton))
        End Using
        ' Only one row should exist, and it carries the first save's values, including IndMV 1
        ' from the combo's first entry.
        Dim lista = (New INSSBusiness).List(1095, "")
        Assert.Single(lista)
        Assert.Equal("Outra Empresa", lista(0).RAZAO)
        Assert.Equal(Of Decimal)(3000D, lista(0).BaseINSS.Value)
        Assert.Equal(1, lista(0).IndMV.Value)
    End Sub

    <Fact>
    Public Sub TempoAnteriorGravaPeriodoERecusaSobreposto()
        Contexto(16, 2023, 1)
        CriaFuncionario(5210, "Dora Tempo")
        Using f As New TempoAnteriorForm
            f.Codigo = 5210
            f.Show()
            f.novoButton.PerformClick()
            ' The first period runs from 1 Feb 2010 to 31 Jan 2015 (dd/MM/yyyy). Combo index 3 is
            ' read back as the description "RPPS".
            f.inicioTextBox.Text = "01/02/2010"
            f.fimTextBox.Text = "31/01/2015"
            f.anoTextBox.Text = "5"
            f.previdenciaComboBox.SelectedIndex = 3
            f.quinquenioCheckBox.Checked = True
            Assert.Empty(Clicar(f.salvarButton))

            f.novoButton.PerformClick()
            ' 2012 lies entirely inside the saved period, so this overlapping one is refused and
            ' only the first remains.
            f.inicioTextBox.Text = "01/01/2012"
            f.fimTextBox.Text = "31/12/2012"
            Assert.Contains("Período já cadastrado para este funcionário!", Clicar(f.salvarButton))
        End Using
        Dim periodo = Assert.Single((New TempoAnteriorBusiness).ListTempoAnterior(5210))
        Assert.Equal(#2/1/2010#, periodo.Inicio.Value)
        Assert.Equal(5, periodo.Ano.Value)
        Assert.Equal("RPPS", periodo.PrevidenciaDescricao)
        Assert.Equal("S", periodo.QuinquenioDescricao)
    End Sub

    <Fact>
    Public Sub ClonarFuncionarioCopiaParaNovoCodigo()
        Contexto(22, 2023, 2)
        CriaFuncionario(5794, "Eva Clone")
        Dim novo As Integer
        Using f As New ClonarFuncionarioForm
            f.Codigo = 5794
            f.Show()
            ' The next free code of the firm is offered.
            novo = CInt(f.novoCodigoTextBox.Text)
            Assert.True(novo > 5794)
            Assert.Contains("Funcionário clonado com sucesso!", Dialogos.Capturar(Sub() f.clonarButton.PerformClick()))
            ' The code just used is taken now.
            f.novoCodigoTextBox.Text = novo
            Assert.Contains("Código Já existente!", Dialogos.Capturar(Sub() f.clonarButton.PerformClick()))
        End Using
        ' The clone exists under the new code and keeps the source employee's name.
        Assert.Equal(1, (New FuncionarioBusiness).VerificaExisteFuncionario(1, novo))
        Assert.Equal("Eva Clone", (New FuncionarioBusiness).GetNome(novo))
    End Sub

    <Fact>
    Public Sub BeneficioPrevidenciarioGravaERecusaSemNumero()
        Contexto(20, 2025, 10)
        CriaFuncionario(142, "Gil Pensao")
        Using f As New TrabalhadorBeneficioPrevidenciarioForm
            f.Codigo = 142
            f.Show()
            f.novoButton.PerformClick()
            f.tipoTextBox.Text = "0101"
            ' A type alone isn't enough; the benefit number is required before anything is saved.
            Assert.Contains("Campo Nº Benefício obrigatorio em branco!", Clicar(f.salvarButton))
            f.numeroTextBox.Text = "1234567890"
            f.pensionistaTextBox.Text = "Helena"
            ' Typed as dd/MM/yyyy, this is 10 March 1975, which the VB literal #3/10/1975# checks.
            f.nascimentoTextBox.Text = "10/03/1975"
            f.paridadeCheckBox.Checked = True
            Assert.Empty(Clicar(f.salvarButton))
        End Using
        Dim salvo = (New TrabalhadorBeneficioPrevBusiness).GetTrabalhadorBeneficio("142")
        Assert.Equal("1234567890", salvo.NumeroBeneficio)
        Assert.Equal(#3/10/1975#, salvo.DataNascimento.Value)
        Assert.True(salvo.Paridade)
    End Sub

    <Fact>
    Public Sub TempoCovidGravaPeriodoEMarcaFuncionario()
        Contexto(15, 2026, 5)
        CriaFuncionario(5360, "Ivo Covid", admissao:=#8/1/2020#)
        Using f As New TempoCovidForm
            f.chapaAtual = 5360
            f.Show()
            ' Admitted after the law began: the period starts at the admission.
            Assert.Equal("01/08/2020", f.dataIniTextBox.Text)
            f.alterarButton.PerformClick()
            f.leiCheckBox.Checked = True
            ' An empty end is refused once the law box is ticked; the later save stores end 31 Dec
            ' 2021 and Lei191 as 1.
            f.dataFimTextBox.Text = ""
            Assert.Contains("Campo Fim obrigatorio em branco!", Clicar(f.salvarButton))
            f.dataFimTextBox.Text = "31/12/2021"
            Assert.Empty(Clicar(f.salvarButton))
        End Using
        Dim salvo = (New TempoCovidBusiness).BuscaDados(5360)
        Assert.Equal(1, salvo.Lei191)
        Assert.Equal(#8/1/2020#, salvo.DataIni.Value)
        Assert.Equal(#12/31/2021#, salvo.DataFim.Value)
    End Sub

    <Fact>
    Public Sub FichaContagemTempoSomaVinculoAnterior()
        Contexto(16, 2022, 9)
        ' The same person had a closed link before the current one.
        CriaFuncionario(7001, "Joana Ficha", "52998224725", #3/1/2021#)
        ' VB date literals are month/day, so this link runs from 1 Jan to 10 Jan 2020: 10 days
        ' counted inclusively, the DIAS_ANT expected below.
        CriaFuncionario(7002, "Joana Ficha", "52998224725", #1/1/2020#, #1/10/2020#)
        Using f As New FichaContagemTempoForm
            f.Show()
            f.dataBaseTextBox.Text = "31/03/2021"
            ' With base 31 Mar 2021 and admission 1 Mar 2021, the current link counts 31 days.
            ' Added to the 10 earlier ones, that gives TOTAL 41.
            Assert.Empty(Dialogos.Capturar(Sub() f.processarButton.PerformClick()))
            ' Clearing the base date after the successful run checks that the date is required;
            ' the row already written stays.
            f.dataBaseTextBox.Text = ""
            Assert.Contains("Campo Data Base obrigatorio em branco!", Dialogos.Capturar(Sub() f.processarButton.PerformClick()))
        End Using
        Assert.Equal(1, (New FichaContagemTempoBusiness).VerificaCodigo("7001"))
        ' The counts are read straight from TBAtribuicaoAula with Dapper, since the test asserts
        ' on columns the screen writes there.
        Dim ficha = Dapper.SqlMapper.Query(Of FichaContagemTempo)((New Connection).banco, "SELECT DIAS_ANT, DIAS_ATUAL, TOTAL FROM TBAtribuicaoAula WHERE CODEMP = 16 AND CHAPA = 7001").Single
        Assert.Equal(10, ficha.DIAS_ANT)
        Assert.Equal(31, ficha.DIAS_ATUAL)
        Assert.Equal(Of Decimal)(41D, ficha.TOTAL)
    End Sub

    <Fact>
    Public Sub ItemeSocialGravaTipoERecusaRepetido()
        Contexto(16, 2022, 7)
        Executa("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESDET) VALUES (16, 1, 2022, 7, 1, 'SALARIO BASE')")
        Using f As New ItemeSocialForm
            f.item = 1
            f.Show()
            Assert.Equal("SALARIO BASE", f.descricaoItemTextBox.Text)
            ' The same type is saved twice. The first pass is only checked for the absence of the
            ' error message, so other notices don't fail it. The second must be refused as a
            ' repeat.
            For vez As Integer = 1 To 2
                f.novoButton.PerformClick()
                f.tipoCalculoTextBox.Text = "11"
                f.naturezaTextBox.Text = "1000"
                f.cpTextBox.Text = "11"
                f.irrfTextBox.Text = "11"
                f.fgtsTextBox.Text = "11"
                Dim msgs = Clicar(f.salvarButton)
                If vez = 1 Then Assert.DoesNotContain("Erro ao salvar!", msgs) Else Assert.Contains("Tipo de Cálculo já cadastrado para este item!", msgs)
            Next
        End Using
        Dim salvo = Assert.Single((New ItemeSocialBusiness).ListItem(1))
        Assert.Equal(11, salvo.IdTipoCalculo)
        Assert.Equal("1000", salvo.NatRubr)
    End Sub

    <Fact>
    Public Sub LancamentosVariaveisGravaItemERecusaRepetido()
        Contexto(100, 2020, 6)
        CriaFuncionario(12, "Nina Lanc")
        Executa("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESDET) VALUES (100, 1, 2020, 6, 15, 'HORA EXTRA')")
        Using f As New LancamentosVariaveisForm
            ' TipoCalc and chapa are set before Show because the screen loads the employee and its
            ' entries when it opens.
            f.TipoCalc = ""
            f.chapa = 12
            f.Show()
            Assert.Equal("Nina Lanc", f.nomeTextBox.Text)
            For vez As Integer = 1 To 2
                f.novoButton.PerformClick()
                f.itemTextBox.Text = "15"
                f.horasTextBox.Text = "10"
                ' Entered with a comma, this is read back as "150,50" and compared as 150.5 after
                ' the dot replacement.
                f.valorTextBox.Text = "150,50"
                Dim msgs = Clicar(f.salvarButton)
                If vez = 1 Then Assert.Empty(msgs) Else Assert.Contains("Item já lançado para este funcionário!", msgs)
            Next
        End Using
        Dim lancamento = Assert.Single((New LancamentosVariaveisBusiness).GetFuncionario(12, "M"))
        Assert.Equal(15, lancamento.Item)
        Assert.Equal(150.5, Val(Replace(lancamento.Valor, ",", ".")))
    End Sub

    <Fact>
    Public Sub BloqueioItemGravaERecusaRepetido()
        Contexto(46, 2023, 1)
        CriaFuncionario(300, "Otto Bloq")
        Executa("INSERT INTO AFPAI03 (CODEMP, CODFIRMA, ANO, MES, CODVENDES, DESDET) VALUES (46, 1, 2023, 1, 20, 'VALE')")
        Using f As New BloqueioItemForm
            f.Show()
            For vez As Integer = 1 To 2
                f.novoButton.PerformClick()
                f.codigoTextBox.Text = "300"
                ' Typing the code fills the name, and typing the item fills "20 - VALE", before
                ' any save.
                Assert.Equal("Otto Bloq", f.nomeTextBox.Text)
                f.itemTextBox.Text = "20"
                Assert.Equal("20 - VALE", f.descricaoItemTextBox.Text)
                f.quantidadeTextBox.Text = "2"
                f.parcelaTextBox.Text = "3"
                Dim msgs = Clicar(f.salvarButton)
                If vez = 1 Then Assert.Empty(msgs) Else Assert.Contains("Item já bloqueado para este funcionário!", msgs)
            Next
        End Using
        ' After two attempts exactly one block exists for item 20 of employee 300.
        Assert.Equal(1, (New BloqueioItemBusiness).VerificaItem("300", 20))
    End Sub

    <Fact>
    Public Sub TrabalhadorEstagioGravaUmPorTrabalhador()
        ' This test calls Contexto with a fourth argument. CriaFuncionario takes the firm from
        ' [Shared], so the employee is created in whatever firm that call sets.
        Contexto(18, 2020, 4, 7)
        CriaFuncionario(400, "Pia Estagio")
        Using f As New TrabalhadorEstagioForm
            f.Show()
            f.codigoTextBox.Text = "400"
            Assert.Equal("Pia Estagio", f.nomeTextBox.Text)
            f.novoButton.PerformClick()
            ' Combo index 1 is read back as "N", and nivelComboBox index 3 as "4".
            f.naturezaComboBox.SelectedIndex = 1
            f.nivelComboBox.SelectedIndex = 3
            Assert.Contains("Campo Previsão Término obrigatorio em branco!", Clicar(f.salvarButton))
            f.dataPrevTermTextBox.Text = "30/06/2021"
            f.razaoEnsTextBox.Text = "Escola Tecnica"
            f.codMunAgTextBox.Text = "3550308"
            Assert.Empty(Clicar(f.salvarButton))
            ' A worker has one internship record.
            Assert.Contains("Código Já existente!", Clicar(f.novoButton))
        End Using
        Dim salvo = (New TrabalhadorEstagioBusiness).GetLast(400)
        Assert.Equal("N", salvo.NaturezaEst)
        Assert.Equal("4", salvo.NivelEst)
        Assert.Equal("Escola Tecnica", salvo.RazaoEns)
        Assert.Equal(3550308, salvo.CodMunAg)
    End Sub

    <Fact>
    Public Sub TrabalhadorReintegracaoExigeProcessoJudicial()
        Contexto(20, 2020, 9)
        CriaFuncionario(700, "Rui Volta")
        Using f As New TrabalhadorReintegracaoForm
            f.Chapa = 700
            f.Show()
            Assert.Equal("Rui Volta", f.nomeTextBox.Text)
            f.novoButton.PerformClick()
            ' Index 0 of the type combo is saved as TpReint "1". The reintegration date typed as
            ' 01/09/2020 is 1 Sep 2020.
            f.tipoComboBox.SelectedIndex = 0
            f.dataTextBox.Text = "01/09/2020"
            ' Type and date alone are refused; the court case number is required.
            Assert.Contains("Campo Nº Processo Judicial obrigatorio em branco!", Clicar(f.salvarButton))
            f.processoTextBox.Text = "12345"
            Assert.Empty(Clicar(f.salvarButton))
        End Using
        Dim salvo = (New TrabalhadorReintegracaoBusiness).GetLast(700)
        Assert.Equal("1", salvo.TpReint)
        Assert.Equal("12345", salvo.NrProcJud)
        Assert.Equal(#9/1/2020#, salvo.DataReintegracao.Value)
    End Sub
End Class

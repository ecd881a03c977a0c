Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The general register screens, opened as their launcher buttons open them: a record typed in and
''' saved is read back through the screen's Business class.
''' </summary>
<Collection("Banco")>
Public Class RegistrosGeraisTests

    ''' <summary>Sections live in AFPAI35, which no screen of this group writes.</summary>
    Private Shared Sub CriaSecao(secao As Integer, descricao As String)
        ' Sections are written straight to the main database, using the company, firm, year and
        ' month held in [Shared]. Callers run this after Contexto, so the screens can find section
        ' 7 and the others.
        Dapper.SqlMapper.Execute((New Connection).banco, "INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (@e, @f, @a, @m, @s, @d)",
                                 New With {.e = [Shared].Empresa, .f = [Shared].Firma, .a = [Shared].Ano, .m = [Shared].Mes, .s = secao, .d = descricao})
    End Sub

    <Fact>
    Public Sub DepartamentoGravaComSecao()
        Contexto(13, 2018, 12)
        CriaSecao(7, "OBRAS")
        Using f As New DepartamentoForm
            f.Show()
            f.novoButton.PerformClick()
            f.descricaoTextBox.Text = "Almoxarifado"
            f.secaoTextBox.Text = "7"
            ' The section description is filled as soon as the code is typed, before saving.
            Assert.Equal("OBRAS", f.secaoDescricaoTextBox.Text)
            Assert.Empty(Clicar(f.salvarButton))
            Dim d = (New DepartamentoBusiness).GetDepartamento(CInt(f.codigoTextBox.Text))
            Assert.Equal("Almoxarifado", d.Descricao)
            ' SecaoDescricao comes back from the AFPAI35 row created above, not from anything
            ' typed into the screen.
            Assert.Equal("OBRAS", d.SecaoDescricao)
        End Using
    End Sub

    <Fact>
    Public Sub SecretariaGravaSuasSecoes()
        Contexto(16, 2020, 10)
        CriaSecao(3, "ESCOLA A")
        CriaSecao(4, "ESCOLA B")
        Using f As New SecretariaForm
            f.Show()
            f.novoButton.PerformClick()
            f.descricaoTextBox.Text = "Educação"
            For Each s In {"3", "4"}
                f.secaoTextBox.Text = s
                ' Each include click must raise no dialog. The two sections only go to the grid
                ' here, and the links are read after the save click.
                Assert.Empty(Dialogos.Capturar(Sub() f.incluirSecaoButton.PerformClick()))
            Next
            Assert.Empty(Clicar(f.salvarButton))
            Dim codigo = CInt(f.codigoTextBox.Text)
            Assert.Equal("Educação", (New SecretariaBusiness).GetSecretaria(codigo).Descricao)
            ' The codes are ordered before comparing, so the test does not depend on the order in
            ' which List returns the links.
            Assert.Equal({3, 4}, (New SecretariaSecaoBusiness).List(codigo).Select(Function(s) s.CODIGO).OrderBy(Function(x) x))

            ' Removing a section on alteration removes its link.
            f.alterarButton.PerformClick()
            ' The first grid row is made current so that the remove button acts on that row.
            f.secoesDataGridView.CurrentCell = f.secoesDataGridView.Rows(0).Cells(0)
            f.removerSecaoButton.PerformClick()
            Assert.Empty(Clicar(f.salvarButton))
            ' After the altered record is saved, exactly one of the two links remains.
            Assert.Single((New SecretariaSecaoBusiness).List(codigo))
        End Using
    End Sub

    <Fact>
    Public Sub LocalTrabalhoGravaComSegmento()
        Contexto(43, 2021, 4)
        Using f As New LocalTrabalhoForm
            f.Show()
            f.novoButton.PerformClick()
            f.descricaoTextBox.Text = "EMEF Centro"
            f.codigoINEPTextBox.Text = "35123456"
            ' Index 2 is read back as SegmentoAtuacao 3.
            f.segmentoComboBox.SelectedIndex = 2
            Assert.Empty(Clicar(f.salvarButton))
            Dim l = (New LocalTrabalhoBusiness).GetLocalTrabalho(CInt(f.codigoTextBox.Text))
            Assert.Equal("EMEF Centro", l.Descricao)
            Assert.Equal(3, l.SegmentoAtuacao)
            ' The INEP code is kept and compared as text.
            Assert.Equal("35123456", l.CodigoINEP)
        End Using
    End Sub

    <Fact>
    Public Sub RHResponsavelGravaEAltera()
        Contexto(22, 2021, 2)
        Using f As New RHResponsavelForm
            f.Show()
            f.novoButton.PerformClick()
            f.descricaoTextBox.Text = "Recursos Humanos"
            f.responsavelTextBox.Text = "Ana"
            Assert.Empty(Clicar(f.salvarButton))
            f.alterarButton.PerformClick()
            ' Only the responsible person changes on alteration; the description read back must be
            ' the original one.
            f.responsavelTextBox.Text = "Bia"
            Assert.Empty(Clicar(f.salvarButton))
            Dim r = (New RHResponsavelBusiness).GetRHResponsavel(CInt(f.codigoTextBox.Text))
            Assert.Equal("Recursos Humanos", r.Descricao)
            Assert.Equal("Bia", r.Responsavel)
        End Using
    End Sub

    <Fact>
    Public Sub RHControleGravaEExclui()
        Contexto(95, 2018, 12)
        Using f As New RHControleForm
            f.Show()
            f.novoButton.PerformClick()
            f.descricaoTextBox.Text = "Controle Central"
            Assert.Empty(Clicar(f.salvarButton))
            Dim codigo = CInt(f.codigoTextBox.Text)
            Assert.Equal("Controle Central", (New RHControleBusiness).GetRHControle(codigo).Descricao)
            ' The delete click must raise exactly one dialog. Afterwards GetRHControle returns
            ' Nothing for that code.
            Assert.Single(Clicar(f.excluirButton))
            Assert.Null((New RHControleBusiness).GetRHControle(codigo))
        End Using
    End Sub

    <Fact>
    Public Sub SindicatoGrava()
        Contexto(16, 2019, 5)
        Using f As New SindicatoForm
            f.Show()
            f.novoButton.PerformClick()
            f.nomeTextBox.Text = "Sindicato dos Servidores"
            f.cnpjTextBox.Text = "11222333000181"
            ' The UF is set through the combo's Text, not its index.
            f.ufComboBox.Text = "SP"
            Assert.Empty(Clicar(f.salvarButton))
            ' GetLast must return the union just saved, so its code has to equal the one shown on
            ' screen.
            Dim s = (New SindicatoBusiness).GetLast
            Assert.Equal(CInt(f.codigoTextBox.Text), s.Codigo)
            Assert.Equal("Sindicato dos Servidores", s.Nome)
            Assert.Equal("SP", s.UF)
        End Using
    End Sub

    <Fact>
    Public Sub CarreirasPublicasGravaEExclui()
        Contexto(16, 2019, 5)
        Using f As New CarreirasPublicasForm
            f.Show()
            f.novoButton.PerformClick()
            f.descricaoTextBox.Text = "Magistério"
            Assert.Empty(Clicar(f.salvarButton))
            Dim codigo = CInt(f.codigoTextBox.Text)
            Assert.Equal("Magistério", (New CarreirasPublicasBusiness).GetCarreirasPublicas(codigo).Descricao)

            ' The law that created the career is linked while it is altered.
            Assert.True((New AtoNormativoBusiness).Insert(New AtoNormativo With {.Tipo = "6", .Numero = "120", .Ano = "2019", .Descricao = "Plano de carreira", .DataVigencia = #5/2/2019#}))
            f.alterarButton.PerformClick()
            f.atoTextBox.Text = (New AtoNormativoBusiness).GetLast.ID
            ' The act's description is expected to start with its type code and label, then
            ' number/year: "6 - Lei 120/2019".
            Assert.StartsWith("6 - Lei 120/2019", f.atoDescricaoTextBox.Text)
            f.situacaoComboBox.SelectedIndex = 0
            Assert.Empty(Dialogos.Capturar(Sub() f.incluirAtoButton.PerformClick()))
            ' The link is listed right after the include click, with no save click, and situation
            ' index 0 reads "1 - Criação".
            Assert.Equal("1 - Criação", Assert.Single((New CarreirasPublicasLegialacaoBusiness).List(codigo)).Situacao)
            f.cancelarButton.PerformClick()

            ' Deleting only marks the row, so its code stays taken.
            Assert.Single(Clicar(f.excluirButton))
            Assert.Null((New CarreirasPublicasBusiness).GetCarreirasPublicas(codigo))
            ' After the delete, GetCarreirasPublicas returns Nothing, yet VerificaRegistro still
            ' returns 1 for the code.
            Assert.Equal(1, (New CarreirasPublicasBusiness).VerificaRegistro(codigo))
        End Using
    End Sub

    <Fact>
    Public Sub CarreirasPublicasReincluiAtoRemovido()
        Contexto(320, 2019, 5)
        Using f As New CarreirasPublicasForm
            f.Show()
            f.novoButton.PerformClick()
            f.descricaoTextBox.Text = "Saúde"
            Assert.Empty(Clicar(f.salvarButton))
            Dim codigo = CInt(f.codigoTextBox.Text)
            Assert.True((New AtoNormativoBusiness).Insert(New AtoNormativo With {.Tipo = "6", .Numero = "77", .Ano = "2019", .Descricao = "Plano da saúde", .DataVigencia = #5/2/2019#}))
            Dim ato = (New AtoNormativoBusiness).GetLast.ID
            f.alterarButton.PerformClick()
            f.atoTextBox.Text = ato
            f.situacaoComboBox.SelectedIndex = 0
            Assert.Empty(Dialogos.Capturar(Sub() f.incluirAtoButton.PerformClick()))
            ' The remove click must raise one dialog, and the link list is empty right afterwards,
            ' again without any save click.
            Assert.Single(Dialogos.Capturar(Sub() f.removerAtoButton.PerformClick()))
            Assert.Empty((New CarreirasPublicasLegialacaoBusiness).List(codigo))

            ' The act removed by mistake is linked again.
            f.atoTextBox.Text = ato
            ' The situation is chosen again, alongside the act code, before the act is included a
            ' second time.
            f.situacaoComboBox.SelectedIndex = 0
            Assert.Empty(Dialogos.Capturar(Sub() f.incluirAtoButton.PerformClick()))
            ' Exactly one link is expected, so the removed link does not come back beside the new
            ' one.
            Assert.Equal("1 - Criação", Assert.Single((New CarreirasPublicasLegialacaoBusiness).List(codigo)).Situacao)
        End Using
    End Sub

    <Fact>
    Public Sub JornadaTrabalhoGravaComCodigoDoBanco()
        Contexto(96, 2021, 12)
        Using f As New JornadaTrabalhoForm
            f.Show()
            f.novoButton.PerformClick()
            f.descricaoTextBox.Text = "Plantão 12x36"
            ' Index 0 is read back as TipoJornada "2".
            f.tipoJornadaComboBox.SelectedIndex = 0
            f.horNoturnoCheckBox.Checked = True
            Assert.Empty(Clicar(f.salvarButton))
            Dim j = (New JornadaTrabalhoBusiness).GetJornadaTrabalho(CInt(f.codigoTextBox.Text))
            Assert.Equal("Plantão 12x36", j.Descricao)
            Assert.Equal("2", j.TipoJornada)
            Assert.True(j.HorNoturno)

            ' A day schedule is linked to the stored shift while it is altered.
            Assert.True((New HorarioBusiness).Insert(New Horario With {.ID = "71", .Descricao = "Noite", .Entrada = "19:00", .Saida = "07:00", .Duracao = "720"}))
            f.alterarButton.PerformClick()
            f.diaComboBox.SelectedIndex = 1
            ' Schedule 71 is the Horario inserted just above. The day row's Entrada "19:00" must
            ' come from it.
            f.horarioTextBox.Text = "71"
            Assert.Empty(Dialogos.Capturar(Sub() f.incluirHorarioButton.PerformClick()))
            Dim dias = (New JornadaHorarioBusiness).List(CInt(f.codigoTextBox.Text))
            Assert.Equal("2", Assert.Single(dias).Dia)
            Assert.Equal("19:00", dias(0).Entrada)
        End Using
    End Sub

    <Fact>
    Public Sub HorarioGravaComHorasFormatadas()
        Contexto(95, 2018, 12)
        Using f As New HorarioForm
            f.Show()
            f.novoButton.PerformClick()
            f.descricaoTextBox.Text = "Comercial"
            ' The times are typed without a colon and read back as "08:00" and "17:00".
            f.entradaTextBox.Text = "0800"
            f.saidaTextBox.Text = "1700"
            f.duracaoTextBox.Text = "480"
            f.tipoIntervaloComboBox.SelectedIndex = 0
            f.inicioIntervaloTextBox.Text = "1200"
            f.fimIntervaloTextBox.Text = "1300"
            f.duracaoIntervaloTextBox.Text = "60"
            Assert.Empty(Clicar(f.salvarButton))
            ' The Horario is fetched by the screen code as text.
            Dim h As Horario = (New HorarioBusiness).Get(f.codigoTextBox.Text)
            Assert.Equal("08:00", h.Entrada)
            Assert.Equal("17:00", h.Saida)
            Assert.Equal("1", h.TipoIntervalo)
        End Using
    End Sub

    <Fact>
    Public Sub CampoObrigatorioEmBrancoNaoGrava()
        Contexto(22, 2021, 2)
        Using f As New RHResponsavelForm
            f.Show()
            f.novoButton.PerformClick()
            ' The code shown after Novo is taken before the refused save. VerificaCodigo must then
            ' find 0 records with it.
            Dim codigo = CInt(f.codigoTextBox.Text)
            Assert.Equal({"Campo Nome obrigatório em branco!"}, Clicar(f.salvarButton))
            Assert.Equal(0, (New RHResponsavelBusiness).VerificaCodigo(codigo))
        End Using
    End Sub

    <Fact>
    Public Sub CodigoRepetidoNaoGrava()
        Contexto(95, 2018, 12)
        Using f As New RHControleForm
            f.Show()
            f.novoButton.PerformClick()
            f.descricaoTextBox.Text = "Primeiro"
            Assert.Empty(Clicar(f.salvarButton))
            ' The code is kept as text and typed into the next new record to force the duplicate
            ' check.
            Dim codigo = f.codigoTextBox.Text
            f.novoButton.PerformClick()
            f.codigoTextBox.Text = codigo
            f.descricaoTextBox.Text = "Segundo"
            Assert.Equal({"Código já existente!"}, Clicar(f.salvarButton))
            ' The refused save must leave the first record's description untouched.
            Assert.Equal("Primeiro", (New RHControleBusiness).GetRHControle(CInt(codigo)).Descricao)
        End Using
    End Sub
End Class

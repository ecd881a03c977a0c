Imports System.Globalization
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The second group of general register screens, opened as their launcher buttons open them: a
''' record typed in and saved is read back through the screen's Business class.
''' </summary>
<Collection("Banco")>
Public Class RegistrosGerais2Tests

    ''' <summary>An employee of the [Shared] period (AFPAI09 and AFPAI07) in section 7.</summary>
    Private Shared Sub CriaFuncionario(chapa As Integer, nome As String)
        ' The anonymous object feeds the named parameters of both inserts below. Company, firm,
        ' year and month are read from [Shared] when this helper runs, so the employee belongs to
        ' whatever period [Shared] holds then. Every caller runs this helper after Contexto.
        Dim p = New With {.e = [Shared].Empresa, .f = [Shared].Firma, .a = [Shared].Ano, .m = [Shared].Mes, .c = chapa, .n = nome}
        ' The employee row is keyed by company, firm and chapa, with check digit 1; the period row
        ' that follows uses the same chapa and digit.
        Executa("INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, DIGITO, NOME) VALUES (@e, @f, @c, 1, @n)", p)
        ' The period row puts the employee in section 7 with activity 0 and salary 2500. The
        ' BaseEncargo test expects "7" in its section box, so changing this section breaks that
        ' assertion.
        Executa("INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, SECAO, ATIVID, SALARIO) VALUES (@e, @f, @a, @m, @c, 1, 7, 0, 2500)", p)
    End Sub

    <Fact>
    Public Sub ProcessoJudicialGravaComMunicipio()
        Contexto(22, 2021, 1)
        ' The city row goes to the auxiliary database through bancoAuxiliar, not the main one.
        ' Typing 3550308 later is expected to fill the UF box with "SP" from this row.
        Dapper.SqlMapper.Execute((New Connection).bancoAuxiliar, "INSERT INTO CidadeIBGE (CIDADE, CodigoIBGECidade, Estado) VALUES ('SAO PAULO', 3550308, 'SP')")
        Using f As New ProcessoForm
            f.Show()
            f.novoButton.PerformClick()
            ' Combo positions are not the stored codes. Here index 1 is read back as TipoProcesso
            ' "2", and index 8 of the matter combo as IndMateria "99".
            f.tipoProcessoComboBox.SelectedIndex = 1
            f.numeroProcessoTextBox.Text = "4455"
            f.indAutoriaComboBox.SelectedIndex = 0
            f.indMateriaComboBox.SelectedIndex = 8
            ' The UF box is checked right after the municipality code is typed and before any
            ' save, so the lookup happens as the code is entered.
            f.codigoMunicipioTextBox.Text = "3550308"
            Assert.Equal("SP", f.ufTextBox.Text)
            ' Every other required field is filled at this point, so the click must report exactly
            ' this one message about the vara.
            Assert.Equal({"Campo Vara obrigatório em branco!"}, Clicar(f.salvarButton))
            f.idVaraTextBox.Text = "12"
            Assert.Empty(Clicar(f.salvarButton))
            ' The record is read back by the code the screen shows after saving.
            Dim p = (New ProcessoBusiness).GetProcesso(CInt(f.codigoTextBox.Text))
            Assert.Equal("2", p.TipoProcesso)
            Assert.Equal("99", p.IndMateria)
            Assert.Equal("3550308", p.CodigoMunicipio)

            ' The same number is refused for a second process.
            f.novoButton.PerformClick()
            ' The second process differs in type and matter but reuses the number 4455, so it is
            ' refused on the number alone.
            f.tipoProcessoComboBox.SelectedIndex = 0
            f.numeroProcessoTextBox.Text = "4455"
            f.indAutoriaComboBox.SelectedIndex = 0
            f.indMateriaComboBox.SelectedIndex = 0
            Assert.Equal({"Número de Processo já existente!"}, Clicar(f.salvarButton))
            ' A judicial number has twenty digits, and is found as it is kept.
            Executa("INSERT INTO PROCESSO (CODEMP, CODFIRMA, TipoProcesso, NumeroProcesso, IndAutoria, IndMateria, UF, CodigoMunicipio, IdVara, MAQUINA, USUARIO) VALUES (22, 1, 2, '00012345620218260100', 1, 99, 'SP', 3550308, 12, 'M', 'U')")
            ' The twenty-digit number, leading zeros included, was stored by the raw insert above
            ' under company 22. Typing it unchanged must hit the duplicate check, so the check
            ' compares the number as stored.
            f.numeroProcessoTextBox.Text = "00012345620218260100"
            Assert.Equal({"Número de Processo já existente!"}, Clicar(f.salvarButton))
        End Using
    End Sub

    <Fact>
    Public Sub ConcursoGravaDatasEVagas()
        Contexto(90, 2026, 1)
        Using f As New ConcursoForm
            f.Show()
            f.novoButton.PerformClick()
            ' On a blank new record, the first required field reported is Número.
            Assert.Equal({"Campo Número obrigatório em branco!"}, Clicar(f.salvarButton))
            f.numeroTextBox.Text = "3"
            f.tipoComboBox.SelectedIndex = 0
            f.descricaoTextBox.Text = "Professores"
            ' The date is typed as bare digits. It is expected to read "02/01/2026" afterwards,
            ' while the other two dates are typed already formatted.
            f.dataTextBox.Text = "02012026"
            f.homologadoTextBox.Text = "01/06/2026"
            f.validadeTextBox.Text = "01/06/2028"
            f.vagasAfroTextBox.Text = "2"
            Assert.Equal("02/01/2026", f.dataTextBox.Text)
            Assert.Empty(Clicar(f.salvarButton))
            Dim c = (New ConcursoBusiness).GetConcurso(CInt(f.codigoTextBox.Text))
            Assert.Equal("Professores", c.Descricao)
            ' No year field is typed, yet Ano reads "2026". That is the year of the typed date and
            ' also the year passed to Contexto.
            Assert.Equal("2026", c.Ano)
            ' VB date literals are month/day/year, so #6/1/2026# is 1 June 2026, matching
            ' "01/06/2026" typed day first.
            Assert.Equal(#6/1/2026#, c.Homologado)
            Assert.Equal(2, c.VagasEspeciaisAfro.Value)
            ' Only the Afro vacancies are typed, so the disability count stays Nothing rather than
            ' zero.
            Assert.Null(c.VagasEspeciaisDef)
        End Using
    End Sub

    <Fact>
    Public Sub ContasEntidadeGravaPelaAgencia()
        Contexto(98, 2026, 2)
        Dapper.SqlMapper.Execute((New Connection).bancoAuxiliar, "INSERT INTO Bancos (ID, NOME) VALUES (901, 'BANCO TESTE')")
        ' This row maps local bank code '7' to COD_BANCO '901' and agency '1234' for company '98',
        ' all stored as text. Bank 901 takes its name from the Bancos row above.
        Executa("INSERT INTO AFPAI04 (CODEMPRESA, COD_BANCO, CODBANCO, NOMBCO, COD_AGENCIA) VALUES ('98', '901', '7', 'AGENCIA CENTRO', '1234')")
        Using f As New ContasEntidadeForm
            f.Show()
            f.novoButton.PerformClick()
            ' No AFPAI04 row has code 8, so no agency is found and the save is refused for the
            ' agency.
            f.codBancoTextBox.Text = "8"
            f.contaTextBox.Text = "12345"
            f.contaDVTextBox.Text = "6"
            Assert.Equal({"Campo Agência inválido!"}, Clicar(f.salvarButton))
            ' Code 7 finds the agency row above, and its COD_BANCO 901 then leads to "BANCO TESTE"
            ' in Bancos.
            f.codBancoTextBox.Text = "7"
            Assert.Equal("1234", f.agenciaTextBox.Text)
            Assert.Equal("BANCO TESTE", f.nomeBancoTextBox.Text)
            Assert.Empty(Clicar(f.salvarButton))
            ' This Get takes the screen code as text, unlike the CInt keys used by the other
            ' screens.
            Dim c = (New ContasEntidadeBusiness).GetContasEntidade(f.codigoTextBox.Text)
            Assert.Equal("12345", c.Conta)
            Assert.Equal("BANCO TESTE", c.NomeBanco)
            ' The account is saved under the firm as well as the company.
            Assert.Equal(New Integer?(1), Valor(Of Integer?)("SELECT CODFIRMA FROM ContasEntidade WHERE ID = " & c.Id))
        End Using
    End Sub

    <Fact>
    Public Sub BaseEncargoGravaSalarioERecusaRepetido()
        ' CriaFuncionario reads its period from [Shared], so here it is called after Contexto.
        Contexto(95, 2018, 12)
        CriaFuncionario(40, "Ana Base")
        Using f As New BaseEncargoForm
            f.Show()
            f.novoButton.PerformClick()
            f.codigoTextBox.Text = "40"
            ' Typing chapa 40 fills the name from AFPAI09 and the section from the AFPAI07 row
            ' that the helper created.
            Assert.Equal("Ana Base", f.funcionarioTextBox.Text)
            Assert.Equal("7", f.secaoTextBox.Text)
            f.salarioTextBox.Text = "3100,50"
            Assert.Empty(Clicar(f.salvarButton))
            Dim b = (New BaseEncargoBusiness).GetBaseEncargo(40)
            ' The salary comes back as text. Its comma is turned into a point and parsed with the
            ' invariant culture, so "3100,50" becomes "3100.50" and then 3100.5.
            Assert.Equal(3100.5D, Decimal.Parse(b.Salario.Replace(",", "."), CultureInfo.InvariantCulture))

            f.novoButton.PerformClick()
            f.codigoTextBox.Text = "40"
            ' A new record for the same chapa 40 is refused, so the screen keeps one base per
            ' employee code.
            Assert.Equal({"Código já existente!"}, Clicar(f.salvarButton))
        End Using
    End Sub

    <Fact>
    Public Sub AdvertenciaGravaEExclui()
        Contexto(15, 2026, 4)
        CriaFuncionario(21, "Bruno Adv")
        Using f As New AdvertenciasForm
            f.Show()
            f.novoButton.PerformClick()
            f.codigoTextBox.Text = "21"
            ' Index 1 is read back with a joined code and description, "2 - Suspensão".
            f.tipoComboBox.SelectedIndex = 1
            f.dataTextBox.Text = "10/04/2026"
            f.dataFinalTextBox.Text = "12/04/2026"
            f.tempoServicoComboBox.SelectedIndex = 0
            Assert.Empty(Clicar(f.salvarButton))
            Dim a = Assert.Single((New AdvertenciasBusiness).ListAdvertencia(21))
            Assert.Equal("2 - Suspensão", a.TipoDescricao)
            Assert.Equal(1, a.TempoServico.Value)
            ' Month/day literal: 12 April 2026, matching "12/04/2026" as typed.
            Assert.Equal(#4/12/2026#, a.DataFinal.Value)

            ' A second warning of the type on the same day is refused.
            f.novoButton.PerformClick()
            ' Only the type and the date are set, and both match the warning just saved.
            f.tipoComboBox.SelectedIndex = 1
            f.dataTextBox.Text = "10/04/2026"
            Assert.Equal({"Advertência já cadastrada para esta data!"}, Clicar(f.salvarButton))
            ' Cancelling drops the refused entry. The delete that follows then removes the stored
            ' warning, and employee 21's list becomes empty.
            f.cancelarButton.PerformClick()

            Assert.Single(Clicar(f.excluirButton))
            Assert.Empty((New AdvertenciasBusiness).ListAdvertencia(21))
        End Using
    End Sub

    <Fact>
    Public Sub BancoHorasSomaLancamentos()
        Contexto(24, 2022, 1)
        CriaFuncionario(31, "Carla Horas")
        Using f As New BancoHorasForm
            f.Show()
            ' Two entries, +2h30 and -1h00. The expected balance is 2:30 − 1:00 = "1:30", read
            ' from the screen rather than from the database.
            For Each lancamento In {({"2", "30"}), ({"-1", "0"})}
                f.novoButton.PerformClick()
                f.codigoTextBox.Text = "31"
                f.horasTextBox.Text = lancamento(0)
                f.minutosTextBox.Text = lancamento(1)
                Assert.Empty(Clicar(f.salvarButton))
            Next
            Assert.Equal(2, (New BancoHorasBusiness).List(31).Count)
            Assert.Equal("1:30", f.saldoTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DedicacaoExclusivaGravaEAlteraExercicio()
        Contexto(16, 2020, 11)
        CriaFuncionario(51, "Davi Dedicado")
        Using f As New DedicacaoExclusivaForm
            f.Show()
            f.novoButton.PerformClick()
            f.codigoTextBox.Text = "51"
            f.exercicioTextBox.Text = "2020"
            Assert.Empty(Clicar(f.salvarButton))

            f.novoButton.PerformClick()
            ' The same year 2020 for the same employee is refused.
            f.exercicioTextBox.Text = "2020"
            Assert.Equal({"Exercício já cadastrado para este funcionário!"}, Clicar(f.salvarButton))
            f.cancelarButton.PerformClick()

            ' After cancelling, Alterar edits the stored record. The final single result with 2021
            ' shows the change updated that record instead of adding a second one.
            f.alterarButton.PerformClick()
            f.exercicioTextBox.Text = "2021"
            Assert.Empty(Clicar(f.salvarButton))
            Assert.Equal(2021, Assert.Single((New DedicacaoExclusivaBusiness).GetDedicacaoExclusiva(51)).Exercicio)
        End Using
    End Sub
End Class

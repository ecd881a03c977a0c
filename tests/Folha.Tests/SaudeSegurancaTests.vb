Imports System.Data.SqlClient
Imports System.Threading
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The health and safety register screens, opened as their launcher buttons open them: each one
''' is driven through its buttons and what it saved is read back through its Business class.
''' </summary>
<Collection("Banco")>
Public Class SaudeSegurancaTests
    ' The screens read and write dates as dd/MM/yyyy, as on the machines they were made for.
    Private Shared Function NovoProfissional(nome As String) As Integer
        ' Every professional made here gets the same CPF.
        ' MonitoracaoBiologicaAlteraSoOResponsavelEscolhido calls this twice with Insert asserted
        ' True, so a repeated CPF is accepted. GetLast().ID is relied on to be the row just
        ' inserted.
        Dim negocio As New ProfissionalSaudeBusiness
        Assert.True(negocio.Insert(New ProfissionalSaude With {.TIPO = "0", .NOME = nome, .CPF = "52998224725", .ORGAOCLASSE = "1", .UF = "SP", .NUMEROINSCRICAO = "123"}))
        Return negocio.GetLast().ID
    End Function

    <Fact>
    Public Sub ProfissionalSaudeIncluiPelaTela()
        Contexto(20, 2023, 4)
        Using f As New ProfissionalSaudeForm
            f.Show()
            f.novoButton.PerformClick()
            f.tipoComboBox.SelectedIndex = 0
            f.nomeTextBox.Text = "Ana Medica"
            f.cpfTextBox.Text = "52998224725"
            ' Index 1 of the council list is saved as "4", as asserted below: the stored code is
            ' not the index.
            f.orgaoClasseComboBox.SelectedIndex = 1
            ' The state is chosen by its text, not by an index.
            f.ufComboBox.Text = "PR"
            f.numeroInscricaoTextBox.Text = "4455"
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
        End Using
        ' GetLast is relied on to return this screen's save.
        Dim salvo = (New ProfissionalSaudeBusiness).GetLast()
        Assert.Equal("Ana Medica", salvo.NOME)
        Assert.Equal("4", salvo.ORGAOCLASSE)
        Assert.Equal("PR", salvo.UF)
    End Sub

    <Fact>
    Public Sub ProfissionalSaudeRecusaNomeEmBranco()
        Contexto(20, 2023, 4)
        ' ProfissionalSaudeIncluiPelaTela saves under the same Contexto, so the count is taken
        ' first and compared afterwards instead of against a fixed number.
        Dim antes = (New ProfissionalSaudeBusiness).List().Count
        Using f As New ProfissionalSaudeForm
            f.Show()
            f.novoButton.PerformClick()
            f.tipoComboBox.SelectedIndex = 0
            f.cpfTextBox.Text = "52998224725"
            ' The name box is left empty while type and CPF are filled, so only the name check can
            ' refuse.
            Dim msgs = Dialogos.Capturar(Sub() f.salvarButton.PerformClick())
            Assert.Contains("Campo Nome obrigatorio em branco!", msgs)
        End Using
        ' An unchanged count proves the refused save wrote nothing.
        Assert.Equal(antes, (New ProfissionalSaudeBusiness).List().Count)
    End Sub

    <Fact>
    Public Sub ServicoSaudeIncluiPelaTela()
        Contexto(16, 2019, 5)
        Using f As New ServicoSaudeForm
            f.Show()
            f.novoButton.PerformClick()
            f.nomeTextBox.Text = "Clinica Centro"
            f.cnpjTextBox.Text = "11222333000181"
            f.cnesTextBox.Text = "1234567"
            f.formaContratoTextBox.Text = "Contratado"
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
        End Using
        ' GetLast is relied on to return the service this screen just saved.
        Dim salvo = (New ServicoSaudeBusiness).GetLast()
        Assert.Equal("Clinica Centro", salvo.NOME)
        Assert.Equal("1234567", salvo.CNES)
    End Sub

    <Fact>
    Public Sub MonitoracaoBiologicaLigaServicoEProfissional()
        Contexto(16, 2018, 5)
        Dim servico As New ServicoSaudeBusiness
        ' The service table is created by its own screen; this test may run first.
        servico.CreateTableProfissional()
        ' The service goes in through ServicoSaudeBusiness. Its ID is what the service box takes
        ' below.
        Assert.True(servico.Insert(New ServicoSaude With {.NOME = "Laboratorio Sul", .CNPJ = "11222333000181", .CNES = "7654321", .FORMACONTRATO = "Proprio"}))
        Dim idServico = servico.GetLast().ID
        ' NovoProfissional returns the new professional's ID, which the screen takes as typed
        ' text.
        Dim idProfissional = NovoProfissional("Bruno Biologo")
        Using f As New ResponsavelMonitoracaoBiologicaForm
            f.Show()
            f.novoButton.PerformClick()
            f.servicoTextBox.Text = idServico
            f.profissionalTextBox.Text = idProfissional
            ' Typing the ID fills the professional's name before any save.
            Assert.Equal("Bruno Biologo", f.profissionalDescricaoTextBox.Text)
            f.dataInicioTextBox.Text = "01/02/2018"
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
        End Using
        Dim lista = (New ResponsavelMonitoracaoBiologicaBusiness).List()
        ' NomeProfissionalSaude joins the ID and the name with " - ", so the expected text is
        ' built from idProfissional. The start date "01/02/2018" was read day first.
        Assert.Contains(lista, Function(x) x.NomeProfissionalSaude = idProfissional & " - Bruno Biologo" And x.DataInicio = #2/1/2018#)
    End Sub

    <Fact>
    Public Sub ResponsavelInformacoesEletronicaIncluiPelaTela()
        Contexto(16, 2022, 3)
        Using f As New ResponsavelInformacoesEletronicaForm
            f.Show()
            f.novoButton.PerformClick()
            f.nomeTextBox.Text = "Carla Contadora"
            f.dataNascimentoTextBox.Text = "10/05/1980"
            ' The type list index comes from the TipoDescricao enum, so the CPF item is picked by
            ' the enum's value.
            f.tipoComboBox.SelectedIndex = ResponsavelInformacoesEletronica.TipoDescricao.CPF
            f.numeroDocumentoTextBox.Text = "52998224725"
            f.cpfTextBox.Text = "52998224725"
            f.emailTextBox.Text = "carla@exemplo.com"
            f.dddCelularTextBox.Text = "41"
            f.celularTextBox.Text = "999887766"
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
        End Using
        Dim salvo = (New ResponsavelInformacoesEletronicaBusiness).GetLast()
        Assert.Equal("Carla Contadora", salvo.NomeResponsavel)
        ' The birth date was typed day first, so "10/05/1980" is day 10 of month 5.
        Assert.Equal(#5/10/1980#, salvo.DataNascimento)
        ' The mobile number typed as text is stored as a number.
        Assert.Equal(999887766, salvo.Celular)
    End Sub

    <Fact>
    Public Sub CadastroLaboratorioRecusaCNPJRepetido()
        Contexto(22, 2021, 2)
        Using f As New CadastroLaboratorioForm
            f.Show()
            ' Both passes use the same CNPJ under two company names.
            For Each nome In {"Lab Um", "Lab Dois"}
                f.novoButton.PerformClick()
                f.cnpjTextBox.Text = "04252011000110"
                f.razaoSocialTextBox.Text = nome
                Dim msgs = Dialogos.Capturar(Sub() f.salvarButton.PerformClick())
                ' The first must save cleanly; the second is refused because the CNPJ repeats.
                If nome = "Lab Um" Then Assert.Empty(msgs) Else Assert.Contains("CNPJ Já existente!", msgs)
            Next
        End Using
        ' GetLaboratorio finds the laboratory by CNPJ. It still holds the first name, so the
        ' refused save changed nothing.
        Assert.Equal("Lab Um", (New CadastroLaboratorioBusiness).GetLaboratorio("04252011000110").RazaoSocial)
    End Sub

    <Fact>
    Public Sub CadastroExameIncluiComCodigoGerado()
        Contexto(16, 2021, 1)
        Dim codigo As Integer
        Using f As New CadastroExameForm
            f.Show()
            f.novoButton.PerformClick()
            ' The new button fills the code box with a generated code. It is read before saving so
            ' the row can be found afterwards.
            codigo = CInt(f.codigoTextBox.Text)
            f.nomeTextBox.Text = "Audiometria"
            f.tipoComboBox.SelectedIndex = 1
            f.motivoTextBox.Text = "Ruido"
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
        End Using
        Dim salvo = (New CadastroExameBusiness).GetCadastroExame(codigo)
        Assert.Equal("Audiometria", salvo.Nome)
        ' Index 1 of the type list is stored as the number 1.
        Assert.Equal(1, salvo.Tipo)
    End Sub

    <Fact>
    Public Sub ExameMedicosMostraOVencimento()
        Contexto(20, 2021, 1)
        ' The rows are written with a plain SqlCommand so the exam date goes in as a typed
        ' parameter. The parameter is added to both commands, but only the first one uses it.
        Using banco = (New Connection).banco
            banco.Open()
            ' AFPAI07 gets the exam date and a validity of 12. AFPAI09 gets the name the grid
            ' shows.
            For Each comando In {"INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, DtExameMedico, ValExameMedico) VALUES (20, 1, 2021, 1, 77, 3, @data, 12)",
                             "INSERT INTO AFPAI09 (CODEMP, CODFIRMA, CHAPA, NOME) VALUES (20, 1, 77, 'Davi')"}
                Using cmd As New SqlCommand(comando, banco)
                    cmd.Parameters.AddWithValue("@data", #3/15/2020#)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Using f As New ExameMedicosForm
            ' Opening the screen fills the grid by itself; no button is pressed.
            f.Show()
            Dim linha As ExameMedicos = f.exameGridView.GetRow(0)
            Assert.Equal("Davi", linha.NomeFuncionario)
            ' The due date is the exam date moved forward by the 12 months in ValExameMedico:
            ' 15/3/2020 becomes 15/3/2021.
            Assert.Equal(#3/15/2021#, linha.DataVencimento.Value)
        End Using
    End Sub

    <Fact>
    Public Sub RespRegAmbIncluiNoGrid()
        Contexto(16, 2019, 5)
        Dim idProfissional = NovoProfissional("Eva Engenheira")
        Using f As New RespRegAmbForm
            f.Show()
            f.novoButton.PerformClick()
            f.profissionalTextBox.Text = idProfissional
            f.dataInicioTextBox.Text = "01/03/2019"
            f.dataTerminoTextBox.Text = "31/12/2019"
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
            ' The saved assignment shows in the grid at once, without reopening the screen.
            Assert.Equal(1, f.responsavelGridView.DataRowCount)
        End Using
        Dim salvo = (New RespRegAmbBusiness).List().Single()
        ' The end date was typed day first, so "31/12/2019" is day 31 of month 12.
        Assert.Equal(#12/31/2019#, salvo.DataTermino.Value)
    End Sub

    <Fact>
    Public Sub RespPCMSOIncluiSemTermino()
        Contexto(16, 2019, 5)
        Dim idProfissional = NovoProfissional("Fabio Medico")
        Using f As New RespPCMSOForm
            f.Show()
            f.novoButton.PerformClick()
            f.profissionalTextBox.Text = idProfissional
            f.dataInicioTextBox.Text = "01/04/2019"
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
        End Using
        Dim salvo = (New RespPCMSOBusiness).List().Single()
        Assert.Equal(idProfissional & " - Fabio Medico", salvo.NomeProfissionalSaude)
        ' No end date was typed, so DataTermino stays Nothing rather than taking a default date.
        Assert.Null(salvo.DataTermino)
    End Sub

    ''' <summary>Changing the professional of one assignment leaves the service's other assignments as they were.</summary>
    <Fact>
    Public Sub MonitoracaoBiologicaAlteraSoOResponsavelEscolhido()
        Contexto(400, 2026, 3)
        Dim servico As New ServicoSaudeBusiness
        servico.CreateTableProfissional()
        Assert.True(servico.Insert(New ServicoSaude With {.NOME = "Laboratorio Norte", .CNPJ = "11222333000181", .CNES = "4000400", .FORMACONTRATO = "Proprio"}))
        Dim idServico = servico.GetLast().ID
        Dim primeiro = NovoProfissional("Lia Primeira"), segundo = NovoProfissional("Caio Segundo")
        ' The first assignment is inserted directly, with DataFim as text. The service therefore
        ' already has one assignment of primeiro before the screen saves another.
        Assert.True((New ResponsavelMonitoracaoBiologicaBusiness).Insert(New ResponsavelMonitoracaoBiologica With {.IdServicoSaude = idServico, .IdProfissionalSaude = primeiro, .DataInicio = #1/1/2026#, .DataFim = "28/02/2026"}))
        Using f As New ResponsavelMonitoracaoBiologicaForm
            f.Show()
            f.novoButton.PerformClick()
            f.servicoTextBox.Text = idServico
            f.profissionalTextBox.Text = primeiro
            f.dataInicioTextBox.Text = "01/03/2026"
            ' The screen saves a second assignment for the same service and the same professional.
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
            ' Alter works on the record the screen is showing, the one just saved; the new
            ' professional is then saved over it.
            f.alterarButton.PerformClick()
            f.profissionalTextBox.Text = segundo
            Assert.Empty(Dialogos.Capturar(Sub() f.salvarButton.PerformClick()))
        End Using
        ' servicoSql closes the subquery's parenthesis. Each query below thus reads the row with
        ' the smallest or the largest ID of this service.
        Dim servicoSql = " FROM MonitoracaoBiologica WHERE IDServicoSaude = " & idServico & ")"
        ' The older row, inserted before the screen opened, still has primeiro. Only the row being
        ' altered changed.
        Assert.Equal(primeiro, Valor(Of Integer)("SELECT IDProfissionalSaude FROM MonitoracaoBiologica WHERE ID = (SELECT MIN(ID)" & servicoSql))
        ' The newer row, saved and then altered on the screen, now has segundo.
        Assert.Equal(segundo, Valor(Of Integer)("SELECT IDProfissionalSaude FROM MonitoracaoBiologica WHERE ID = (SELECT MAX(ID)" & servicoSql))
    End Sub

    ''' <summary>The worker's environments are those of the company open, not those of the same code in another company.</summary>
    <Fact>
    Public Sub TrabAmbTrabListaSoAEmpresaAberta()
        Contexto(401, 2026, 3)
        ' Chapa 4010 gets one environment in company 401 and another in company 402.
        Executa("INSERT INTO TrabalhadorAmbienteTrabalho (CODEMP, CODFIRMA, CHAPA, IDAmbienteTrabalho, DescricaoAtividades) VALUES (401, 1, 4010, 1, 'Solda')")
        Executa("INSERT INTO TrabalhadorAmbienteTrabalho (CODEMP, CODFIRMA, CHAPA, IDAmbienteTrabalho, DescricaoAtividades) VALUES (402, 1, 4010, 2, 'Pintura')")
        ' CHAPA is set in the initializer before Show, so the list is read for that worker when
        ' the screen opens.
        Using f As New TrabAmbTrabForm With {.CHAPA = 4010}
            f.Show()
            ' Only "Solda", the row of company 401 given to Contexto, is listed; the row of
            ' company 402 is not.
            Assert.Equal({"Solda"}, CType(f.ambienteGridControl.DataSource, List(Of TrabAmbTrab)).Select(Function(t) t.DescricaoAtividades))
        End Using
    End Sub
End Class

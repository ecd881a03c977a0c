Imports System.Data.SqlClient
Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The entity's settings screen, opened as its launcher button opens it (company 61, August 2026),
''' changed through Alterar and Salvar; what it saved is read back through the Business classes.
''' </summary>
<Collection("Banco")>
Public Class EventosEntidadeTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this reset runs before every Fact. The
    ''' period's entity, health plan and manager rows are deleted, and the entity is reinserted with
    ''' HOLERITH 2 and an exemption ceiling of 1903.98.
    ''' </summary>
    Public Sub New()
        Call New Utils().AlimentaShared(61, 1, 2026, 8, "BW", False, 99)
        Using banco = (New Connection).banco
            banco.Open()
            For Each comando In {"DELETE FROM AFPAI01 WHERE CODEMP = 61 AND ANO = 2026 AND MES = 8",
                                 "DELETE FROM TbPlanoSaude WHERE CODEMP = 61 AND ANO = 2026 AND MES = 8",
                                 "DELETE FROM CadGestores WHERE CODEMP = 61 AND ANO = 2026 AND MES = 8",
                                 "INSERT INTO AFPAI01 (CODEMP, ANO, MES, NOMEMP, CNPJ, HOLERITH, Rescisao, TETOIR) VALUES (61, 2026, 8, 'PREFEITURA TESTE', '12345678000199', 2, 'S - Sim', 1903.98)"}
                Using cmd As New SqlCommand(comando, banco)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub EntidadeAlteraESalvaParametrosPlanoEGestores()
        Using f As New EntidadeForm
            f.Show()
            Assert.Equal("PREFEITURA TESTE", f.razaoSocialTextBox.Text)
            ' The stored 1903.98 is shown with a decimal comma, so the assertions expect a comma
            ' culture.
            Assert.Equal("1903,98", f.tetoIsencaoTextBox.Text)
            ' HOLERITH 2 shows as index 1, and index 3 chosen below is stored as 4, an offset of
            ' one.
            Assert.Equal(1, f.hollerithComboBox.SelectedIndex)
            Assert.Equal("S - Sim", f.incorporarRescisaoComboBox.Text)

            Clicar(f, "alterarButton")
            f.razaoSocialTextBox.Text = "PREFEITURA NOVA"
            f.tetoIsencaoTextBox.Text = "2259,20"
            f.salMinFederalTextBox.Text = "1518,00"
            f.sobrepoeAdicionalComboBox.SelectedIndex = 1
            f.hollerithComboBox.SelectedIndex = 3
            f.calAuxilioDoencaCheckBox.Checked = True
            f.TabControl.SelectedTab = f.planoSaudeTabPage
            f.planoIndividualTextBox.Text = "350"
            f.plaIndPorc1TextBox.Text = "20"
            ' 20 % of 350 gives 70, which the screen shows as "70,00" and the plan stores as
            ' DeduInd1.
            Dialogos.Capturar(Sub() f.calcularValoresButton.PerformClick())
            Assert.Equal("70,00", f.plaIndividual1TextBox.Text)
            f.prefeitoTextBox.Text = "JOAO PREFEITO"
            f.documentoPrefeitoTextBox.Text = "11144477735"

            f.TabControl.SelectedTab = f.gestoresTabPage
            ' A manager needs a name before it goes to the grid.
            Assert.Equal({"Campo Nome Obrigatório em branco!"}, Dialogos.Capturar(Sub() f.incluirButton.PerformClick()))
            f.nomeTextBox.Text = "MARIA CONTADORA"
            f.documentoTextBox.Text = "CRC123"
            f.cargoComboBox.SelectedIndex = 1
            ' The filled manager goes to the grid, and it is saved by Salvar together with the
            ' rest of the screen.
            Dialogos.Capturar(Sub() f.incluirButton.PerformClick())

            Assert.Equal({"Registro salvo com sucesso!"}, Clicar(f, "salvarButton"))
        End Using

        Dim salvo = (New EntidadeBusiness).GetLast()
        Assert.Equal("PREFEITURA NOVA", salvo.NOMEMP)
        Assert.Equal(2259.2D, salvo.TETOIR.Value)
        Assert.Equal(1518D, salvo.SALMIN.Value)
        Assert.Equal("N - Não", salvo.ADIC_SOB)
        Assert.Equal("S - Sim", salvo.RESCISAO)
        Assert.Equal(4, salvo.HOLERITH.Value)
        Assert.Equal("Sim", salvo.AuxDoenca)
        Dim plano = (New PlanoSaudeBusiness).Get()
        Assert.Equal(350D, plano.PlanoIndividual)
        Assert.Equal(70D, plano.DeduInd1)
        Dim gestores = (New CadastroGestoresBusiness).GetRelatorio()
        ' The mayor typed on the first tab is stored as manager code 1. The manager added in the
        ' grid gets code 3, and its cargo index 1 is stored as 2.
        Assert.Equal({"1 JOAO PREFEITO", "3 MARIA CONTADORA"}, gestores.Select(Function(g) g.Codigo & " " & g.Nome).ToArray())
        Assert.Equal(2, gestores.Single(Function(g) g.Codigo = 3).Cargo)

        ' Reopened, the screen shows what was stored.
        Using f As New EntidadeForm
            f.Show()
            Assert.Equal("PREFEITURA NOVA", f.razaoSocialTextBox.Text)
            Assert.Equal("N - Não", f.sobrepoeAdicionalComboBox.Text)
            Assert.Equal("350,00", f.planoIndividualTextBox.Text)
            Assert.Equal("JOAO PREFEITO", f.prefeitoTextBox.Text)
            ' Only the manager added through the grid appears in the grid; the mayor is shown in
            ' its own field.
            Assert.Equal(1, f.gestoresGridView.RowCount)
        End Using
    End Sub
End Class

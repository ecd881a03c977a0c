Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The positions/functions and self-employed registers, opened as their launcher buttons open them
''' and driven through the handlers joined for them; what they saved is read back through their
''' Business classes.
''' </summary>
<Collection("Banco")>
Public Class EventosCargosAutonomoTests

    ''' <summary>
    ''' pares alternates control name and text: Digitar(f, "a", "1", "b", "2") sets a to "1" and b
    ''' to "2". The pairs must be complete, because pares(i + 1) is read for every even i.
    ''' </summary>
    Private Shared Sub Digitar(f As Form, ParamArray pares As String())
        For i = 0 To pares.Length - 1 Step 2
            ' Setting Text raises the control's TextChanged handlers, which is what fills the
            ' lookups and formats the dates checked afterwards.
            C(Of Control)(f, pares(i)).Text = pares(i + 1)
        Next
    End Sub

    <Fact>
    Public Sub AutonomoIncluiPelaTelaERecusaSemCPF()
        Contexto(56, 2026, 7)
        ' Section 7 "Obras" and city 3303302 in RJ are inserted so the section and city lookups
        ' have something to find.
        Executar("INSERT INTO AFPAI35 (CODEMP, CODFIRMA, ANO, MES, SECAO, DESCRICAO) VALUES (56, 1, 2026, 7, 7, 'Obras')",
                 "INSERT INTO [FolhaAuxiliar].[dbo].CidadeIBGE (CIDADE, CodigoIBGECidade, Estado) VALUES ('Niterói', 3303302, 'RJ')")
        Using f As New CadastroAutonomoForm
            f.Show()
            Clicar(f, "novoButton")
            ' The code the form proposed on Novo is kept so the record can be read back.
            Dim codigo As Integer = CInt(C(Of TextBox)(f, "codigoTextBox").Text)
            ' The birth date is typed as bare digits, "10051980"; the form shows it as
            ' "10/05/1980".
            Digitar(f, "nomeTextBox", "Pedro Pintor", "dataNascimentoTextBox", "10051980", "dataInicioAtividadeTextBox", "01/07/2026",
                    "codigoPaisTextBox", "105", "CEPTextBox", "24000", "codigoCidadeEnderecoTextBox", "3303302",
                    "numeroInscricaoTextBox", "12345678901", "secaoTextBox", "7", "ISSTextBox", "5")
            Assert.Equal("10/05/1980", C(Of TextBox)(f, "dataNascimentoTextBox").Text)
            Assert.Equal("RJ", C(Of TextBox)(f, "ufEnderecoTextBox").Text)
            Assert.Equal("Obras", C(Of TextBox)(f, "descricaoSecaoTextBox").Text)
            ' The combos are set by index. Traced through the read-back: sex index 1 is stored as
            ' "M", instruction index 6 as "07", and nationality index 0 as 10.
            f.sexoComboBox.SelectedIndex = 1
            f.corComboBox.SelectedIndex = 1
            f.tipoInstrucaoComboBox.SelectedIndex = 6
            f.nacionalidadeComboBox.SelectedIndex = 0
            ' The CPF is required and must be a valid one.
            Assert.Equal({"Campo CPF Obrigatório!"}, Clicar(f, "salvarButton"))
            ' The first save was refused for the missing CPF. This valid CPF lets the second save
            ' go through.
            Digitar(f, "CPFTextBox", "52998224725")
            Assert.Equal({"Registro salvo com sucesso!"}, Clicar(f, "salvarButton"))
            ' The record is read through the Business class using the code kept at Novo.
            Dim salvo = (New CadastroAutonomoBusiness).GetAutonomo(codigo)
            Assert.Equal("Pedro Pintor", salvo.NOME)
            Assert.Equal(New Date(1980, 5, 10), salvo.DTNASC.Value)
            Assert.Equal("M", salvo.SEXO)
            Assert.Equal("07", salvo.INSTRAIS)
            Assert.Equal(10, salvo.NACRAIS)
            Assert.Equal("3303302", salvo.CodigoCidade)
            Assert.Equal(7, salvo.Secao)
            Assert.Equal(5D, salvo.PorcISS.Value)
            ' The Dirf revenue code was never typed, so this value comes from what the form or
            ' Business sets by default.
            Assert.Equal("0588", salvo.CodigoReceitaDirf)

            ' Changed through Alterar and read back.
            Clicar(f, "alterarButton")
            ' Only the name changes in this edit. The read-back proves the change updated the same
            ' code instead of inserting a new one.
            Digitar(f, "nomeTextBox", "Pedro Pintor Silva")
            Assert.Equal({"Registro salvo com sucesso!"}, Clicar(f, "salvarButton"))
            Assert.Equal("Pedro Pintor Silva", (New CadastroAutonomoBusiness).GetAutonomo(codigo).NOME)
        End Using
    End Sub

    <Fact>
    Public Sub CargoIncluiComProgressaoSecretariaEHistorico()
        Contexto(116, 2025, 5)
        ' Department 3 "Saúde" exists so the department lookup can fill its description.
        Executar("INSERT INTO Secretaria (CODEMP, CODFIRMA, ANO, MES, SECRETARIA, DESCRICAO) VALUES (116, 1, 2025, 5, 3, 'Saúde')")
        Using f As New CadastroCargosFuncoesForm
            f.Show()
            Clicar(f, "novoButton")
            Dim codigo As Integer = CInt(C(Of TextBox)(f, "codigoTextBox").Text)
            ' The bare date "01052025" is shown as "01/05/2025"; bands A1, A2 and H2 are stored as
            ' typed.
            Digitar(f, "descricaoTextBox", "Enfermeiro", "faixaIniTextBox", "A1", "cboTextBox", "223505",
                    "ano1ProgFaixaTextBox", "3", "faixa1ProgFaixaTextBox", "A2", "ano2ProgHorTextBox", "5", "faixa2ProgHorTextBox", "H2",
                    "vagasTextBox", "10", "dataVigenciaTextBox", "01052025")
            Assert.Equal("01/05/2025", C(Of TextBox)(f, "dataVigenciaTextBox").Text)
            ' Index 1 of the provision combo is saved as "2", and index 0 of the anuênio combo as
            ' "S".
            C(Of System.Windows.Forms.ComboBox)(f, "formaProvimentoComboBox").SelectedIndex = 1
            C(Of System.Windows.Forms.ComboBox)(f, "anuenioComboBox").SelectedIndex = 0
            ' The legal regime is required.
            Assert.Equal({"Campo Regime Jurídico Obrigatório!"}, Clicar(f, "salvarButton"))
            ' The statutory choice is stored as Regime 2.
            C(Of RadioButton)(f, "estatutarioRadioButton").Checked = True
            Assert.Equal({"Registro salvo com sucesso!"}, Clicar(f, "salvarButton"))
            Dim salvo = (New CargosFuncoesBusiness).GetCargosFuncoes(codigo)
            Assert.Equal("Enfermeiro", salvo.DESCRICAO)
            Assert.Equal("2", salvo.PROVIMENTO)
            Assert.Equal("S", salvo.Anuenio)
            Assert.Equal(3, salvo.ANO1)
            Assert.Equal("A2", salvo.Faixa1)
            Assert.Equal(5, salvo.PHAno2)
            Assert.Equal("H2", salvo.PHFX2)
            Assert.Equal(2, salvo.Regime)
            Assert.Equal(New Date(2025, 5, 1), salvo.DtVigencia.Value)

            ' A department takes part of the vacancies.
            Digitar(f, "codigoSecretariaTextBox", "3", "vagasFuncaoSecTextBox", "4")
            Assert.Equal("Saúde", C(Of TextBox)(f, "descricaoSecretariaTextBox").Text)
            ' The department save's messages are captured but not checked. The read-back of 4
            ' vacancies is what counts.
            Dialogos.Capturar(Sub() C(Of Button)(f, "salvarFuncaoSecretariaButton").PerformClick())
            Assert.Equal(4, (New FuncaoSecretariaBusiness).GetFuncaoSecretaria(codigo).Single().VAGAS)

            ' A vacancy history entry without a legal act: the position's vacancies follow it.
            Dim tab = C(Of TabControl)(f, "TabPrincipal")
            ' The third tab is selected first, as a user would before reaching the history
            ' buttons.
            tab.SelectedIndex = 2
            Clicar(f, "novoHistoricoButton", "historicoToolStrip")
            C(Of System.Windows.Forms.ComboBox)(f, "tipoAlteracaoComboBox").SelectedIndex = 0
            Digitar(f, "vagaAlteracaoTextBox", "12", "dataHistoricoTextBox", "02/05/2025")
            Assert.Empty(Clicar(f, "salvarHistoricoButton", "historicoToolStrip"))
            ' The history keeps one entry with 12 vacancies.
            Assert.Equal(12, (New HistoricoVagasBusiness).ListHistorico(codigo).Single().Vagas)
            ' The position's vacancies box changed from the 10 typed earlier to the history's 12.
            Assert.Equal("12", C(Of TextBox)(f, "vagasTextBox").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CargoComFuncionarioAtivoNaoSeExclui()
        Contexto(116, 2025, 5)
        ' Positions 900 and 901 are both active. Employee 7001 holds 900, and nobody holds 901.
        Executar("INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, FuncaoAtiva, PROVIMENTO, FXINI) VALUES (116, 1, 2025, 5, 900, 'Motorista', 1, 2, 'A1')",
                 "INSERT INTO AFPAI06 (CODEMP, CODFIRMA, ANO, MES, CODFUN, DESCRICAO, FuncaoAtiva, PROVIMENTO, FXINI) VALUES (116, 1, 2025, 5, 901, 'Vigia', 1, 2, 'A1')",
                 "INSERT INTO AFPAI07 (CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CGFUNCAO, ATIVID) VALUES (116, 1, 2025, 5, 7001, 1, 900, 0)")
        Using f As New CadastroCargosFuncoesForm
            f.Show()
            ' Carregar puts the record on the form directly, with no browsing needed.
            f.Carregar((New CargosFuncoesBusiness).GetCargosFuncoes(900))
            Assert.Equal({"Existem funcionários ativos cadastrados nesta função, exclusão não permitida!"}, Clicar(f, "excluirButton"))
            ' After the refusal, position 900 is still stored.
            Assert.NotNull((New CargosFuncoesBusiness).GetCargosFuncoes(900))
            ' A position nobody holds goes after the confirmation.
            f.Carregar((New CargosFuncoesBusiness).GetCargosFuncoes(901))
            ' The messages are not checked; the position being gone shows the delete went through.
            Clicar(f, "excluirButton")
            Assert.Null((New CargosFuncoesBusiness).GetCargosFuncoes(901))
        End Using
    End Sub

End Class

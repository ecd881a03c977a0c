Imports Business
Imports FolhaPagamento
Imports Xunit

''' <summary>
''' The firm register (launcher button FIRMA), opened as the launcher opens it and driven through the
''' handlers joined for it; what it saved is read back through FirmaBusiness.
''' </summary>
<Collection("Banco")>
Public Class EventosFirmaTests

    ''' <summary>A firm of company <paramref name="empresa"/> for April 2026, with the codes its lookups read.</summary>
    Private Shared Sub Firma(empresa As Integer)
        ' Each test calls this with a different company (71, 72, 74, 600), so one test's firm row
        ' never touches another's. Every firm row of the company is deleted, and a single one is
        ' inserted with the codes the description lookups resolve.
        Dim u As New Utils
        u.AlimentaShared(empresa, 1, 2026, 4, "BW", False, 99)
        Executar("DELETE FROM AFPAI02 WHERE CODEMP = " & empresa,
                 "INSERT INTO AFPAI02 (CODEMP, CODFIRMA, ANO, MES, NOMFIRMA, CGC, EMail, TpLogradouro, ENDER, Numero, BAIRRO, CodigoCidadeIBGE, CEP, DDD, DDDFONE, " &
                 "MesFechamento13, LotacaoTributaria, CODFPAS, ATECONPR, ALIQSAT, FAP, RATAjustado, INSS, ADMINIST, PERCFPAS, ApenasIRRF13ad, DiferencaComplementar) VALUES (" & empresa & ", 1, 2026, 4, 'PREFEITURA DE VALINHOS', " &
                 "'11222333000181', 'rh@valinhos.sp.gov.br', 71, 'Rua Sete', '100', 'Centro', '3556206', '13270000', '19', '38492000', 3, 71, 582, 8411600, 2, 1.5, 3, 20, 0, 0, 0, 0)",
                 "INSERT INTO [FolhaAuxiliar].[dbo].CidadeIBGE (CIDADE, CodigoIBGECidade, Estado) VALUES ('Valinhos', 3556206, 'SP')",
                 "INSERT INTO [FolhaAuxiliar].[dbo].Tabela20 (Codigo, DESCRICAO) VALUES (71, 'Rua')",
                 "INSERT INTO [FolhaAuxiliar].[dbo].Tabela10 (Codigo, DESCRICAO) VALUES (71, 'Estabelecimento do próprio contribuinte')",
                 "INSERT INTO [FolhaAuxiliar].[dbo].Tabela04 (CodigoFPAS, DESCRICAO) VALUES (582, 'Órgãos do poder público')",
                 "INSERT INTO [FolhaAuxiliar].[dbo].CNAE (CodigoCNAE, DescricaoCNAE) VALUES (8411600, 'Administração pública em geral')")
    End Sub

    <Fact>
    Public Sub FirmaAlteraPelaTelaGravaEImprime()
        Firma(71)
        Using f As New FirmaForm
            f.Show()
            ' The lookups fill the descriptions of the stored codes.
            Assert.Equal("PREFEITURA DE VALINHOS", f.nomeFirmaTextBox.Text)
            Assert.Equal("Valinhos", f.cidadeTextBox.Text)
            Assert.Equal("SP", f.ufTextBox.Text)
            Assert.Equal("Rua", C(Of TextBox)(f, "descricaoLogadouroTextBox").Text)
            Assert.Equal("Administração pública em geral", f.descricaoCNAETextBox.Text)
            Assert.Equal("Órgãos do poder público", f.descricaoFPASTextBox.Text)
            Assert.Equal("Estabelecimento do próprio contribuinte", f.descricaoLotacaoTributariaTextBox.Text)
            ' The stored month 3 is shown as the value "03".
            Assert.Equal("03", f.mesFechamentoComboBox.SelectedValue)
            Assert.Equal({"2,00", "1,5000", "3,0000"}, {f.aliquotaRATTextBox.Text, f.fapTextBox.Text, C(Of TextBox)(f, "ratAjustadoTextBox").Text})

            ' Entering edit mode shows no dialog.
            Assert.Empty(Clicar(f, "alterarButton"))
            f.nomeFirmaTextBox.Text = "PREFEITURA MUNICIPAL DE VALINHOS"
            f.aliquotaRATTextBox.Text = "3,00"
            f.fapTextBox.Text = "0,5000"
            Assert.Equal("1,5000", C(Of TextBox)(f, "ratAjustadoTextBox").Text)
            f.DataComplementarTextBox.Text = "01042026"
            ' The typed digits are masked as day/month/year and stored as 1 April 2026.
            Assert.Equal("01/04/2026", f.DataComplementarTextBox.Text)
            f.mesFechamentoComboBox.SelectedValue = "12"
            ' "20,5" is read back as 20.5 and shown again as "20,50" after reopening.
            f.INSSPorcentagemPatronalTextBox.Text = "20,5"
            f.RPPSPorcentagemPatronalTextBox.Text = "14,00"
            f.RPPSdeficitAtuarialTextBox.Text = "3,50"
            f.RPPStaxaAdministrativaTextBox.Text = "1,50"
            f.pescentucalFPASTextBox.Text = "5,800"
            f.RPPSdeficitAtuarialValorTextBox.Text = "2,5000"
            f.quinquenioTextBox.Text = "5,00"
            ' The service-time bonus: 5,5 % from 5 years.
            C(Of TextBox)(f, "ano1TextBox").Text = "5"
            C(Of TextBox)(f, "porcentagem1TextBox").Text = "5,5"
            f.dataInicioContagemTextBox.Text = "15/03/2020"
            ' Saving and printing raise no dialog; printing writes the relatorio_Firma.txt checked
            ' at the end of the test.
            Assert.Empty(Clicar(f, "salvarButton"))
            Assert.Empty(Clicar(f, "imprimirButton"))
        End Using
        Dim salvo = (New FirmaBusiness).GetLast()
        Assert.Equal("PREFEITURA MUNICIPAL DE VALINHOS", salvo.Nome)
        Assert.True(salvo.AliquotaRAT.Value = 3D)
        Assert.True(salvo.RATAjustado = 1.5D)
        Assert.Equal(12, salvo.MesFechamento13.Value)
        ' The second argument puts the stored value into the failure message.
        Assert.True(salvo.INSSPorcentagemPatronal.Value = 20.5D, salvo.INSSPorcentagemPatronal.ToString)
        Assert.Equal(New Date(2026, 4, 1), salvo.DataComplementar.Value)
        ' Opened again, the screen shows what was saved.
        Using f As New FirmaForm
            f.Show()
            ' After reopening, the fields show their own number of decimals: two for percentages,
            ' four for FAP and the deficit value, three for the FPAS percentage.
            Assert.Equal({"0,5000", "20,50", "14,00", "3,50", "2,5000", "1,50", "5,800", "5,00", "15/03/2020", "12"},
                         {f.fapTextBox.Text, f.INSSPorcentagemPatronalTextBox.Text, f.RPPSPorcentagemPatronalTextBox.Text, f.RPPSdeficitAtuarialTextBox.Text,
                          f.RPPSdeficitAtuarialValorTextBox.Text, f.RPPStaxaAdministrativaTextBox.Text, f.pescentucalFPASTextBox.Text, f.quinquenioTextBox.Text, f.dataInicioContagemTextBox.Text, f.mesFechamentoComboBox.SelectedValue})
            Assert.Equal({"5", "5,5"}, {C(Of TextBox)(f, "ano1TextBox").Text, C(Of TextBox)(f, "porcentagem1TextBox").Text})
        End Using
        Assert.Contains("PREFEITURA MUNICIPAL DE VALINHOS", IO.File.ReadAllText(IO.Path.Combine(Ambiente.Dados, "relatorio_Firma.txt")))
    End Sub

    <Fact>
    Public Sub FirmaRecusaCnpjInvalidoELotacaoDesconhecidaECancelaAlteracao()
        Firma(72)
        Using f As New FirmaForm
            f.Show()
            Clicar(f, "alterarButton")
            f.nomeFirmaTextBox.Text = "OUTRO NOME"
            ' This CNPJ differs from the stored one only in its last check digit and is refused.
            f.cnpjTextBox.Text = "11222333000180"
            Assert.Equal({"Campo CNPJ invalido!"}, Clicar(f, "salvarButton"))
            f.cnpjTextBox.Text = "11222333000181"
            ' A code with no description in the table is refused.
            f.lotacaoTributariaTextBox.Text = "99"
            Assert.Equal("", f.descricaoLotacaoTributariaTextBox.Text)
            Assert.Equal({"Campo Lotação Tributária obrigatório em branco!"}, Clicar(f, "salvarButton"))
            ' Cancelar brings the stored record back.
            Assert.Empty(Clicar(f, "cancelarButton"))
            Assert.Equal("PREFEITURA DE VALINHOS", f.nomeFirmaTextBox.Text)
            Assert.Equal("71", f.lotacaoTributariaTextBox.Text)
        End Using
        ' No save succeeded, so the stored name is unchanged.
        Assert.Equal("PREFEITURA DE VALINHOS", (New FirmaBusiness).GetLast().Nome)
    End Sub

    ''' <summary>Enter in the last field of a tab opens the next tab at its first field; RPPS value against percentage.</summary>
    <Fact>
    Public Sub FirmaEnterPassaDeAbaEValorRppsZeraPercentual()
        Firma(74)
        Using f As New FirmaForm
            f.Show()
            Clicar(f, "alterarButton")
            ' OnKeyDown is protected, so it is invoked through reflection to deliver Enter as if
            ' typed in the control.
            Dim enter = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' Focus is set first so the move can be checked through ActiveControl.
            f.controlePontoComboBox.Focus()
            enter.Invoke(f.controlePontoComboBox, {New KeyEventArgs(Keys.Enter)})
            ' Enter in the combo box opened the second tab with its first year field active.
            Assert.Equal(1, f.TabPrincipal.SelectedIndex)
            Assert.Same(f.ano1TextBox, f.ActiveControl)
            enter.Invoke(f.ano1TextBox, {New KeyEventArgs(Keys.Enter)})
            Assert.Same(f.ano2TextBox, f.ActiveControl)
            ' The employer RPPS share is a percentage or a fixed value: a value zeroes the percentage.
            f.RPPSPorcentagemPatronalTextBox.Text = "11,00"
            f.RPPSPatronalValorTextBox.Text = "1500"
            ' Leave and Validating are raised by hand, as leaving the field would raise them. The
            ' value is then reformatted to "1.500,00" and the percentage is zeroed.
            GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.RPPSPatronalValorTextBox, {EventArgs.Empty})
            GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.RPPSPatronalValorTextBox, {New ComponentModel.CancelEventArgs})
            Assert.Equal({"1.500,00", "0,00"}, {f.RPPSPatronalValorTextBox.Text, f.RPPSPorcentagemPatronalTextBox.Text})
        End Using
    End Sub

    ''' <summary>The firm's flags show what is stored (1 or 0), so a save keeps them.</summary>
    <Fact>
    Public Sub FirmaMostraEGuardaOsIndicadoresComoGravados()
        Firma(600)
        ' The flags are set to 1, 0, '1' and 1; the third column is given as text.
        Executar("UPDATE AFPAI02 SET feriasaut = 1, ferias_prescrita = 0, retencao_obrigacao = '1', Faltas = 1 WHERE CODEMP = 600")
        Using f As New FirmaForm
            f.Show()
            Assert.Equal({True, False, True, True}, {f.feriasAutomaticaCheckBox.Checked, f.lancamentoPeriodoPrescritoCheckBox.Checked, f.gerarObrigacoesPatronaisCheckBox.Checked, f.faltaMesCorrenteCheckBox.Checked})
            Clicar(f, "alterarButton")
            Assert.Empty(Clicar(f, "salvarButton"))
        End Using
        Dim salvo = (New FirmaBusiness).GetLast()
        ' A save with no edits keeps the same 1, 0, 1, 1 the screen loaded.
        Assert.Equal({1, 0, 1, 1}, {salvo.FeriasAutomatica.Value, salvo.LancamentoPeriodoPrescrito.Value, salvo.gerarObrigacoesPatronais.Value, salvo.FaltaMesCorrente.Value})
    End Sub

End Class

Imports Business

''' <summary>
''' The firm register's toolbar (cancel, print), its code lookups (CNAE, street type, city, tax
''' lotação, FPAS), the adjusted RAT, the number masks and formats, and the Enter chain through the
''' six tabs.
''' </summary>
Partial Public Class FirmaForm

    ''' <summary>
    ''' Throws away the edits by reloading the stored record for the code in the code box. It then
    ''' sets the 13th-salary closing month, clears operacao and returns the buttons to Inicio mode,
    ''' in which Trava shows the frames again and leaves the code box writable and white. Last, it
    ''' selects the first tab and the Alterar button.
    ''' </summary>
    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        ' The stored record comes back over whatever was typed.
        firma = New FirmaBusiness().GetFirmaCancelar(codigoFirmaTextBox.Text)
        Carregar(firma)
        ' The Nothing test comes first and AndAlso short-circuits, so a missing record never
        ' reaches MesFechamento13. Format pads the month to two digits, so 3 becomes "03" before
        ' it goes to SelectedValue.
        If Not firma Is Nothing AndAlso firma.MesFechamento13.HasValue Then mesFechamentoComboBox.SelectedValue = Format(firma.MesFechamento13, "00")
        ' This is cleared before Trava, which ignores operacao outside Editar mode. Alterar sets
        ' operacao again before its own Trava call.
        operacao = EnumHelper.OperacaoNet.Nenhum
        Trava(EnumHelper.Botoes.Inicio)
        TabPrincipal.SelectTab(0)
        ' A toolstrip item is not a control, so the strip takes focus first and Select then
        ' highlights Alterar inside it. ProximoCampo uses the same pair for Salvar.
        botoesToolStrip.Focus()
        alterarButton.Select()
    End Sub

    ''' <summary>
    ''' Loads the report template from a fixed path and clears the databases stored in it, so the
    ''' report reads only the data registered here. It sets the usuario variable, registers the firm
    ''' list under the name "Firma", then compiles and shows the report.
    ''' </summary>
    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        Dim relatorio As New Stimulsoft.Report.StiReport
        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Firma.mrt")
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", New FirmaBusiness().RelatorioList())
        relatorio.Compile()
        relatorio.Show()
    End Sub

    ''' <summary>
    ''' The search opens modally. A Nothing codigo leaves the box as it was. Otherwise, assigning
    ''' the text fires codigoCNAETextBox_TextChanged, which fills in the description. The dialog is
    ''' disposed only after codigo has been read, because a form shown with ShowDialog is not
    ''' disposed when it closes.
    ''' </summary>
    Private Sub pesquisaCNAEButton_Click(sender As Object, e As EventArgs) Handles pesquisaCNAEButton.Click
        Dim f As New PesquisaCNAEForm
        f.ShowDialog()
        If f.codigo IsNot Nothing Then codigoCNAETextBox.Text = f.codigo
        f.Dispose()
        codigoCNAETextBox.Focus()
    End Sub

#Region "Descrições"

    Private Sub codigoCNAETextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoCNAETextBox.TextChanged
        ' This runs on every keystroke, so each typed character costs one lookup. An empty code
        ' blanks the description without calling the business layer. salvarButton treats a blank
        ' description as a bad code, so the save checks depend on handlers like this one.
        descricaoCNAETextBox.Text = If(codigoCNAETextBox.Text = "", "", New CNAEBusiness().GetNome(codigoCNAETextBox.Text))
    End Sub

    Private Sub codigoLogadouroTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoLogadouroTextBox.TextChanged
        descricaoLogadouroTextBox.Text = If(codigoLogadouroTextBox.Text = "", "", New TipoLogradouroBusiness().GetNome(codigoLogadouroTextBox.Text))
    End Sub

    Private Sub codigoCidadeEnderecoTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoCidadeEnderecoTextBox.TextChanged
        Dim cidade As CidadesIBGE = Nothing
        ' Nothing, from an empty box or from no match, blanks both city and UF. salvarButton then
        ' rejects the record with the missing-city message and sends focus back to this code box.
        If codigoCidadeEnderecoTextBox.Text <> "" Then cidade = New CidadesIBGEBusiness().GetCodigo(codigoCidadeEnderecoTextBox.Text)
        cidadeTextBox.Text = If(cidade Is Nothing, "", cidade.Cidade)
        ufTextBox.Text = If(cidade Is Nothing, "", cidade.Estado)
    End Sub

    Private Sub lotacaoTributariaTextBox_TextChanged(sender As Object, e As EventArgs) Handles lotacaoTributariaTextBox.TextChanged
        descricaoLotacaoTributariaTextBox.Text = If(lotacaoTributariaTextBox.Text = "", "", New LotacaoTributariaBusiness().GetNome(lotacaoTributariaTextBox.Text))
    End Sub

    ''' <summary>Both FPAS codes are read from the same table.</summary>
    Private Sub codigoFPASTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoFPASTextBox.TextChanged, codigoFPASTerceirosTextBox.TextChanged
        Dim codigo As TextBox = sender
        ' The sender picks the target box: any sender other than the main FPAS box writes to the
        ' third-party description.
        Dim descricao As TextBox = If(codigo Is codigoFPASTextBox, descricaoFPASTextBox, descricaoFPASTerceirosTextBox)
        descricao.Text = If(codigo.Text = "", "", New FPASBusiness().GetNome(codigo.Text))
    End Sub

    ''' <summary>The court process of the apprentice and PCD quotas: its register code shows the process number.</summary>
    Private Sub numeroProcessoTextBox_TextChanged(sender As Object, e As EventArgs) Handles numeroProcessoTextBox.TextChanged, numeroProcessoDeficienciaTextBox.TextChanged
        Dim codigo As TextBox = sender
        ' The same sender test picks the description box. On save, a typed process number whose
        ' description stays blank is rejected as invalid.
        Dim descricao As TextBox = If(codigo Is numeroProcessoTextBox, descricaoProcessoTextBox, descricaoProcessoDefienciaTextBox)
        descricao.Text = If(codigo.Text = "", "", New ProcessoBusiness().GetNumeroProcesso(codigo.Text))
    End Sub

    ''' <summary>The process is asked only for option 1, dispensed by a court process.</summary>
    Private Sub contratacao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles contratacaoAprendizComboBox.SelectedIndexChanged, indicativoContratacaoDeficienciaComboBox.SelectedIndexChanged
        ' Both boxes are recomputed whichever combo fired, so each always matches its own combo.
        ' salvarButton requires the number by reading the first character of the combo text
        ' instead of the index. The two tests agree only while the text of item 1 starts with "1".
        numeroProcessoTextBox.Enabled = contratacaoAprendizComboBox.SelectedIndex = 1
        numeroProcessoDeficienciaTextBox.Enabled = indicativoContratacaoDeficienciaComboBox.SelectedIndex = 1
    End Sub

    ''' <summary>The adjusted RAT is the RAT rate times the FAP.</summary>
    Private Sub ratFap_TextChanged(sender As Object, e As EventArgs) Handles aliquotaRATTextBox.TextChanged, fapTextBox.TextChanged
        ' If either box is not numeric, the adjusted value is left as it was. Example: RAT 2 and
        ' FAP 1.5 multiply to 3, which is passed to FormatDecimal with 4 places. When
        ' valores_Validating rewrites fapTextBox, this handler fires again and recomputes the
        ' adjusted value.
        If IsNumeric(aliquotaRATTextBox.Text) And IsNumeric(fapTextBox.Text) Then
            ratAjustadoTextBox.Text = FormatDecimal(CDec(aliquotaRATTextBox.Text) * CDec(fapTextBox.Text), 4)
        End If
    End Sub

    Private Sub DataComplementarTextBox_TextChanged(sender As Object, e As EventArgs) Handles DataComplementarTextBox.TextChanged
        Utils.TextBoxData(sender)
    End Sub

#End Region

#Region "Valores"

    Private Sub numeros_KeyPress(sender As Object, e As KeyPressEventArgs) Handles FolhaMensalTextBox.KeyPress, rescisaoTextBox.KeyPress, decimoTerceiroTextBox.KeyPress,
            RPPSsalarioFamiliaTextBox.KeyPress, ano1TextBox.KeyPress, ano2TextBox.KeyPress, ano3TextBox.KeyPress, ano4TextBox.KeyPress, ano5TextBox.KeyPress, ano6TextBox.KeyPress,
            ano7TextBox.KeyPress, ano8TextBox.KeyPress, ano9TextBox.KeyPress, ano10TextBox.KeyPress, ano11TextBox.KeyPress, ano12TextBox.KeyPress, ano13TextBox.KeyPress,
            ano14TextBox.KeyPress, ano15TextBox.KeyPress, anoLicencaPremioTextBox.KeyPress, diaLicencaPremioTextBox.KeyPress, faltaPermitidaTextBox.KeyPress,
            arredondamentoTextBox.KeyPress, tipoIdentificacaoTextBox.KeyPress, codigoRETextBox.KeyPress, codigoCNAETextBox.KeyPress, inscricaoEstadualTextBox.KeyPress,
            codigoCEITextBox.KeyPress, codigoSATTextBox.KeyPress, quantProprietarioTextBox.KeyPress, codigoPrevFederalTextBox.KeyPress, cnpjTextBox.KeyPress,
            cnpjSindicalTextBox.KeyPress, numeroTextBox.KeyPress, codigoCidadeEnderecoTextBox.KeyPress, cepTextBox.KeyPress, dddTextBox.KeyPress, telefoneTextBox.KeyPress,
            lotacaoTributariaTextBox.KeyPress, codigoFPASTextBox.KeyPress, codigoFPASTerceirosTextBox.KeyPress, codigoEstabelecimentoTextBox.KeyPress
        ' A return of 0 from SoNumeros rejects the key. Setting e.Handled in KeyPress stops the
        ' character from reaching the box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub decimais_KeyPress(sender As Object, e As KeyPressEventArgs) Handles porcentagem1TextBox.KeyPress, porcentagem2TextBox.KeyPress, porcentagem3TextBox.KeyPress,
            porcentagem4TextBox.KeyPress, porcentagem5TextBox.KeyPress, porcentagem6TextBox.KeyPress, porcentagem7TextBox.KeyPress, porcentagem8TextBox.KeyPress,
            porcentagem9TextBox.KeyPress, porcentagem10TextBox.KeyPress, porcentagem11TextBox.KeyPress, porcentagem12TextBox.KeyPress, porcentagem13TextBox.KeyPress,
            porcentagem14TextBox.KeyPress, porcentagem15TextBox.KeyPress, smarPorcentagemTextBox.KeyPress, INSSPorcentagemPatronalTextBox.KeyPress, aliquotaRATTextBox.KeyPress,
            fapTextBox.KeyPress, ratAjustadoTextBox.KeyPress, RPPSPorcentagemPatronalTextBox.KeyPress, RPPSPatronalValorTextBox.KeyPress, RPPStaxaAdministrativaTextBox.KeyPress,
            RPPSdeficitAtuarialTextBox.KeyPress, RPPSdeficitAtuarialValorTextBox.KeyPress, PatronalComplementarTextBox.KeyPress, FuncionalComplementarTextBox.KeyPress,
            pescentucalFPASTextBox.KeyPress
        ' Same rule as numeros_KeyPress, but SoDecimal also receives the box itself.
        If Utils.SoDecimal(Asc(e.KeyChar), sender) = 0 Then e.Handled = True
    End Sub

    Private Sub dataInicioContagemTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataInicioContagemTextBox.KeyPress
        If Utils.SoData(sender, Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    ''' <summary>Each amount is written back with the places the screen shows it with on loading.</summary>
    Private Sub valores_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles INSSPorcentagemPatronalTextBox.Validating, aliquotaRATTextBox.Validating,
            RPPSPorcentagemPatronalTextBox.Validating, RPPSPatronalValorTextBox.Validating, RPPStaxaAdministrativaTextBox.Validating, RPPSdeficitAtuarialTextBox.Validating,
            RPPSdeficitAtuarialValorTextBox.Validating, pescentucalFPASTextBox.Validating, fapTextBox.Validating, ratAjustadoTextBox.Validating,
            PatronalComplementarTextBox.Validating, FuncionalComplementarTextBox.Validating
        Dim caixa As TextBox = sender
        ' Non-numeric text is left untouched, and e.Cancel is never set, so focus can still leave
        ' the box.
        If Not IsNumeric(caixa.Text) Then Exit Sub
        ' Example: fapTextBox holding 1.2 is rewritten with four places. The new text fires
        ' ratFap_TextChanged, which recomputes the adjusted RAT.
        If caixa Is fapTextBox Or caixa Is ratAjustadoTextBox Then
            caixa.Text = FormatDecimal(caixa.Text, 4)
        ElseIf caixa Is PatronalComplementarTextBox Or caixa Is FuncionalComplementarTextBox Then
            caixa.Text = FormatDecimal(caixa.Text, 2)
        ElseIf caixa Is RPPSdeficitAtuarialValorTextBox Then
            ' FormatNumber uses the current culture's separators and grouping, so 1234.5 becomes
            ' "1.234,5000" under pt-BR. IsNumeric accepts that grouped text, so the next
            ' validation still formats it.
            caixa.Text = FormatNumber(CDec(caixa.Text), 4)
        ElseIf caixa Is pescentucalFPASTextBox Then
            ' Example: 2.5 becomes "2.500" here, with three places, unlike every other box.
            caixa.Text = FormatNumber(CDec(caixa.Text), 3)
        Else
            caixa.Text = FormatNumber(CDec(caixa.Text), 2)
        End If
    End Sub

    ''' <summary>
    ''' The employer RPPS share and the actuarial deficit are each a percentage or a fixed value (the
    ''' calculation takes the value first): filling one zeroes its pair.
    ''' </summary>
    Private Sub rppsPar_Leave(sender As Object, e As EventArgs) Handles RPPSPorcentagemPatronalTextBox.Leave, RPPSPatronalValorTextBox.Leave,
            RPPSdeficitAtuarialTextBox.Leave, RPPSdeficitAtuarialValorTextBox.Leave
        Dim caixa As TextBox = sender
        ' Zero or non-numeric text leaves the pair alone, so leaving a field at 0 never clears the
        ' other one. Example: typing 5 in RPPSPorcentagemPatronalTextBox and leaving it sets
        ' RPPSPatronalValorTextBox to zero with two places.
        If Not IsNumeric(caixa.Text) OrElse CDec(caixa.Text) = 0 Then Exit Sub
        If caixa Is RPPSPorcentagemPatronalTextBox Then
            RPPSPatronalValorTextBox.Text = FormatNumber(0, 2)
        ElseIf caixa Is RPPSPatronalValorTextBox Then
            RPPSPorcentagemPatronalTextBox.Text = FormatNumber(0, 2)
        ElseIf caixa Is RPPSdeficitAtuarialTextBox Then
            ' The deficit value box gets four places, the same places valores_Validating gives it.
            RPPSdeficitAtuarialValorTextBox.Text = FormatNumber(0, 4)
        Else
            RPPSdeficitAtuarialTextBox.Text = FormatNumber(0, 2)
        End If
    End Sub

#End Region

#Region "Enter"

    ''' <summary>
    ''' Enter moves on in the tab order of the open tab; from its last field to the first field of
    ''' the next tab, and from the last tab to Salvar.
    ''' </summary>
    Private Sub proximoCampo_KeyDown(sender As Object, e As KeyEventArgs) Handles nomeFirmaTextBox.KeyDown, cnpjTextBox.KeyDown, arredondamentoTextBox.KeyDown,
            tipoIdentificacaoTextBox.KeyDown, codigoRETextBox.KeyDown, inscricaoEstadualTextBox.KeyDown, codigoCEITextBox.KeyDown, codigoSATTextBox.KeyDown,
            quantProprietarioTextBox.KeyDown, codigoPrevFederalTextBox.KeyDown, emailFirmaTextBox.KeyDown, codigoLogadouroTextBox.KeyDown, enderecoTextBox.KeyDown,
            numeroTextBox.KeyDown, bairroTextBox.KeyDown, complementoTextBox.KeyDown, cepTextBox.KeyDown, dddTextBox.KeyDown, telefoneTextBox.KeyDown, cidadeTextBox.KeyDown,
            ufTextBox.KeyDown, controlePontoComboBox.KeyDown, ano1TextBox.KeyDown, ano2TextBox.KeyDown, ano3TextBox.KeyDown, ano4TextBox.KeyDown, ano5TextBox.KeyDown,
            ano6TextBox.KeyDown, ano7TextBox.KeyDown, ano8TextBox.KeyDown, ano9TextBox.KeyDown, ano10TextBox.KeyDown, ano11TextBox.KeyDown, ano12TextBox.KeyDown,
            ano13TextBox.KeyDown, ano14TextBox.KeyDown, ano15TextBox.KeyDown, porcentagem1TextBox.KeyDown, porcentagem2TextBox.KeyDown, porcentagem3TextBox.KeyDown,
            porcentagem4TextBox.KeyDown, porcentagem5TextBox.KeyDown, porcentagem6TextBox.KeyDown, porcentagem7TextBox.KeyDown, porcentagem8TextBox.KeyDown,
            porcentagem9TextBox.KeyDown, porcentagem10TextBox.KeyDown, porcentagem11TextBox.KeyDown, porcentagem12TextBox.KeyDown, porcentagem13TextBox.KeyDown,
            porcentagem14TextBox.KeyDown, porcentagem15TextBox.KeyDown, mensagemHollerithTextBox.KeyDown, anoLicencaPremioTextBox.KeyDown, diaLicencaPremioTextBox.KeyDown,
            faltaPermitidaTextBox.KeyDown, lancamentoAutomaticoCheckBox.KeyDown, periodoMomentoExcedeFaltaCheckBox.KeyDown, dataInicioContagemTextBox.KeyDown,
            brutoRadioButton.KeyDown, liquidoRadioButton.KeyDown, smarPorcentagemTextBox.KeyDown, FolhaMensalTextBox.KeyDown, rescisaoTextBox.KeyDown,
            decimoTerceiroTextBox.KeyDown, backupDiarioAutomaticoCheckBox.KeyDown, cnpjSindicalTextBox.KeyDown, feriasAutomaticaCheckBox.KeyDown,
            lancamentoPeriodoPrescritoCheckBox.KeyDown, faltaFinalSemanaCheckBox.KeyDown, faltaMesCorrenteCheckBox.KeyDown, tipoPrevidenciaComboBox.KeyDown,
            INSSPorcentagemPatronalTextBox.KeyDown, INSSIsencaoPatronalComboBox.KeyDown, INSSGeraSalarioFamiliaSEFIPComboBox.KeyDown, INSSDedusSalarioFamiliaComboBox.KeyDown,
            INSSPatronalAdiantamentoComboBox.KeyDown, aliquotaRATTextBox.KeyDown, fapTextBox.KeyDown, deducoesSEFIPComboBox.KeyDown, RPPSPorcentagemPatronalTextBox.KeyDown,
            RPPSPatronalValorTextBox.KeyDown, RPPStaxaAdministrativaTextBox.KeyDown, RPPSdeficitAtuarialTextBox.KeyDown, RPPSdeficitAtuarialValorTextBox.KeyDown,
            RPPSDeduzSalarioFamiliaComboBox.KeyDown, RPPSDeduzSalarioMaternidadeComboBox.KeyDown, RPPSInsencaoPatronalComboBox.KeyDown, RPPSrecolherFGTSComboBox.KeyDown,
            RPPSsalarioFamiliaTextBox.KeyDown, RPPScalculaMaternidadeComboBox.KeyDown, calculaProrrogSalMaternidadeComboBox.KeyDown, RPPSPatronalAdiantamentoComboBox.KeyDown,
            RPPSBaseApenasIncidenteCheckBox.KeyDown, PatronalComplementarTextBox.KeyDown, FuncionalComplementarTextBox.KeyDown, obgPatronalCheckBox.KeyDown,
            adiantamentoCheckBox.KeyDown, mesFechamentoComboBox.KeyDown, quinquenioTextBox.KeyDown, quinquenioPosteriorCheckBox.KeyDown, faixaPosteriorCheckBox.KeyDown,
            lotacaoTributariaTextBox.KeyDown, codigoFPASTextBox.KeyDown, codigoFPASTerceirosTextBox.KeyDown, pescentucalFPASTextBox.KeyDown
        ' Only Enter is handled, and every other key reaches the control unchanged.
        If e.KeyCode = Keys.Enter Then ProximoCampo(sender)
    End Sub

    ''' <summary>Enter on an empty CNAE or city code opens its search; then the cursor moves on.</summary>
    Private Sub pesquisaCampo_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoCNAETextBox.KeyDown, codigoCidadeEnderecoTextBox.KeyDown
        ' The CNAE and city code boxes are not in proximoCampo_KeyDown's list, so this handler
        ' alone moves the cursor on from them. A code that is already filled skips the search and
        ' just moves on.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If codigoCNAETextBox Is sender And codigoCNAETextBox.Text = "" Then
            ' This reuses the button's path, which ends by focusing the CNAE box. ProximoCampo
            ' then moves on from there.
            pesquisaCNAEButton.PerformClick()
        ElseIf codigoCidadeEnderecoTextBox Is sender And codigoCidadeEnderecoTextBox.Text = "" Then
            ' The city search is opened inline. Assigning the chosen code fires the city
            ' TextChanged handler, which fills in both city and UF.
            Dim f As New PesquisaCidadesIBGEForm
            f.ShowDialog()
            If f.Codigo IsNot Nothing Then codigoCidadeEnderecoTextBox.Text = f.Codigo
            f.Dispose()
        End If
        ProximoCampo(sender)
    End Sub

    ''' <summary>
    ''' Uses SelectNextControl with forward order, tab stops only, nested controls and no wrap, so
    ''' it returns False once no later field is left. A False return moves the cursor to the next
    ''' tab, or from the last tab to Salvar.
    ''' </summary>
    Private Sub ProximoCampo(ByVal campo As Control)
        Dim pagina As TabPage = TabPrincipal.SelectedTab
        ' Fields inside GroupBox19 move only within that group box. cnpjTextBox is the exception:
        ' it skips both the page search and the tab change and falls through to the final line,
        ' which selects the first field of the current tab.
        If GroupBox19.Contains(campo) Then
            If campo IsNot cnpjTextBox Then
                ' The result is ignored here, so Enter on the group's last field leaves the cursor
                ' where it is.
                GroupBox19.SelectNextControl(campo, True, True, True, False)
                Exit Sub
            End If
        ElseIf pagina.SelectNextControl(campo, True, True, True, False) Then
            Exit Sub
        ElseIf TabPrincipal.SelectedIndex = TabPrincipal.TabCount - 1 Then
            botoesToolStrip.Focus()
            salvarButton.Select()
            Exit Sub
        Else
            ' After the index moves, the final line picks the first tab-stop field of the newly
            ' shown tab, because passing Nothing starts the search before the first control.
            TabPrincipal.SelectedIndex += 1
        End If
        TabPrincipal.SelectedTab.SelectNextControl(Nothing, True, True, True, False)
    End Sub

#End Region

End Class

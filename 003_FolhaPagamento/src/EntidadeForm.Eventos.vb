Imports Business

Partial Public Class EntidadeForm
    Inherits System.Windows.Forms.Form

    Private Sub alterarButton_Click(sender As System.Object, e As System.EventArgs) Handles alterarButton.Click
        ' The mode is set here and put back to Nenhum at the end of salvarButton_Click, so each
        ' edit session lasts for one save.
        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
        razaoSocialTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Writes the entity's settings of the period, its health plan, the mayor and deputy (codes 1
    ''' and 2) and the managers of the grid, then shows what was stored.
    ''' </summary>
    Private Sub salvarButton_Click(sender As System.Object, e As System.EventArgs) Handles salvarButton.Click
        ' Update's result starts the success flag. Every later step is joined with And, which does
        ' not short-circuit, so every write below is still attempted after an earlier one fails
        ' and only the final message reflects the failure.
        Dim ok As Boolean = New EntidadeBusiness().Update(AlimentaEntidade())

        Dim planoBus As New PlanoSaudeBusiness
        ' The built plan is kept in the form's plano field, not a local, so it stays on the form
        ' after the save.
        plano = AlimentaPlano()
        ' VerificaPlanoSaude decides between changing and adding: any count above zero means a
        ' plan row exists and is updated, and zero means a new one is inserted.
        ok = ok And If(planoBus.VerificaPlanoSaude() > 0, planoBus.Update(plano), planoBus.Insert(plano))

        ' One business object serves both the mayor and deputy rows and the grid rows below.
        Dim gestorBus As New CadastroGestoresBusiness
        ' The mayor and deputy are written before the grid rows. If the grid also holds codes 1 or
        ' 2 and they are now stored, the insert filter below skips them.
        ok = ok And SalvarChefe(gestorBus, 1, prefeitoTextBox.Text, documentoPrefeitoTextBox.Text)
        ok = ok And SalvarChefe(gestorBus, 2, vicePrefeitoTextBox.Text, documentoVicePrefeitoTextBox.Text)
        ' With no data source bound, gestoresList keeps whatever it held before.
        If gestoresGridControl.DataSource IsNot Nothing Then gestoresList = gestoresGridControl.DataSource
        ' Rows collected in gestoresUpDateList are written as updates before any new rows are
        ' inserted.
        For Each g In gestoresUpDateList
            ok = ok And gestorBus.Update(g)
        Next
        ' ToList runs every VerificaGestores check before the first insert. Two grid rows with the
        ' same unstored code both pass the filter and are both inserted.
        For Each g In gestoresList.Where(Function(x) gestorBus.VerificaGestores(x.Codigo) = 0).ToList()
            ok = ok And gestorBus.Insert(g)
        Next
        ' Emptying the list stops the next save from sending the same updates again.
        gestoresUpDateList.Clear()

        If ok Then
            MsgBox("Registro salvo com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        End If
        operacao = EnumHelper.OperacaoNet.Nenhum
        ' The form is reloaded from GetLast rather than from the typed values, so the screen shows
        ' what the database returned after the writes.
        entidade = New EntidadeBusiness().GetLast()
        Carregar(entidade)
        LIMPAR()
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>The mayor (1) and deputy (2) rows: changed when stored, added when named.</summary>
    Private Function SalvarChefe(bus As CadastroGestoresBusiness, cod As Integer, nome As String, documento As String) As Boolean
        ' A stored row is always updated, even when the name box is empty. Both codes are written
        ' with Cargo and CargoAnterior equal to 1.
        If bus.VerificaGestores(cod) > 0 Then
            Return bus.Update(New CadastroGestores With {.Codigo = cod, .Cargo = 1, .CargoAnterior = 1, .Nome = nome, .Documento = documento})
        ElseIf nome = "" Then
            ' Nothing is stored and nothing is written, and this counts as success. Only exactly
            ' empty text takes this path, so a name of only spaces is inserted.
            Return True
        ElseIf cod = 1 Then
            ' New rows for codes 1 and 2 go through separate insert methods. The generic Update is
            ' used only for rows that already exist.
            Return bus.InsertPrefeito(nome, documento)
        Else
            Return bus.InsertVicePrefeito(nome, documento)
        End If
    End Function

    ''' <summary>
    ''' The reverse of Carregar: blank boxes are stored as NULL, flags kept as text as "Sim"/"Não",
    ''' the coded options as the text shown.
    ''' </summary>
    Public Function AlimentaEntidade() As Entidade
        ' Blank text becomes Nothing, not zero. Any other text goes to CDec in the current
        ' culture, so "1.234,50" under pt-BR gives 1234.50, and text CDec cannot convert throws. A
        ' box whose Validating handler has run holds "0,00" rather than blank, so it is stored as
        ' 0.
        Dim valor = Function(t As TextBox) If(Trim(t.Text) = "", CType(Nothing, Decimal?), CDec(t.Text))
        Dim numero = Function(t As TextBox) If(Trim(t.Text) = "", CType(Nothing, Integer?), CInt(t.Text))
        ' Unlike valor and numero, text that is not a date yields Nothing instead of throwing.
        Dim data = Function(t As TextBox) If(IsDate(t.Text), CDate(t.Text), CType(Nothing, Date?))
        Dim simNao = Function(c As CheckBox) If(c.Checked, "Sim", "Não")
        ' HOLERITH stores the combo's position plus one, so the first item saves as 1 and no
        ' selection saves as Nothing. DATA becomes Nothing when [Shared].Data equals the default
        ' Date.
        Dim d As New Entidade With {
            .CODEMP = [Shared].Empresa, .NOMEMP = razaoSocialTextBox.Text, .CNPJ = cnpjTextBox.Text,
            .SMTAB_01 = valor(tabPrevRenda1TextBox), .SMTAB_02 = valor(tabPrevRenda2TextBox), .SMTAB_03 = valor(tabPrevRenda3TextBox), .SMTAB_04 = valor(tabPrevRenda4TextBox),
            .ALIQTAB_01 = valor(tabPrevAliq1TextBox), .ALIQTAB_02 = valor(tabPrevAliq2TextBox), .ALIQTAB_03 = valor(tabPrevAliq3TextBox), .ALIQTAB_04 = valor(tabPrevAliq4TextBox),
            .DeduINSS_01 = valor(tabPrevDed1TextBox), .DeduINSS_02 = valor(tabPrevDed2TextBox), .DeduINSS_03 = valor(tabPrevDed3TextBox), .DeduINSS_04 = valor(tabPrevDed4TextBox),
            .FXSALFAM_01 = valor(salFamRenda1INSSTextBox), .FXSALFAM_02 = valor(salFamRenda2INSSTextBox),
            .SALFAM_01 = valor(salFamValor1INSSTextBox), .SALFAM_02 = valor(salFamValor2INSSTextBox),
            .REFER = valor(salFamRenda1RPPSTextBox), .REFER2 = valor(salFamRenda2RPPSTextBox),
            .SALFAM_EST1 = valor(salFamValor1RPPSTextBox), .SALFAM_EST2 = valor(salFamValor2RPPSTextBox),
            .TETO_FMSS = valor(tetoFMSSTextBox), .PERC_FMSS = valor(percFMSSTextBox),
            .RPPSAcimaTeto = simNao(RPPSAcimaTetoCheckBox), .TetoFMSINSS = tetoINSSCheckBox.Checked, .DataTetoFMSINSS = data(dataTetoFMSInssTextBox),
            .FXIRRF_01 = valor(tabIRRFRenda1TextBox), .FXIRRF_02 = valor(tabIRRFRenda2TextBox), .FXIRRF_03 = valor(tabIRRFRenda3TextBox), .FXIRRF_04 = valor(tabIRRFRenda4TextBox),
            .ALIQIRRF_01 = valor(tabIRRFAliq1TextBox), .ALIQIRRF_02 = valor(tabIRRFAliq2TextBox), .ALIQIRRF_03 = valor(tabIRRFAliq3TextBox), .ALIQIRRF_04 = valor(tabIRRFAliq4TextBox),
            .DEDIRRF_01 = valor(tabIRRFDed1TextBox), .DEDIRRF_02 = valor(tabIRRFDed2TextBox), .DEDIRRF_03 = valor(tabIRRFDed3TextBox), .DEDIRRF_04 = valor(tabIRRFDed4TextBox),
            .TETOIR = valor(tetoIsencaoTextBox), .MINIR = valor(descAcima65TextBox), .MINIMO_IR = valor(valorMinimoTextBox), .DEDIRDEP = valor(deducaoDependenteTextBox),
            .SALMIN = valor(salMinFederalTextBox), .SAL_ESPOSA = valor(salarioEsposaTextBox), .PISO = valor(pisoSalarialTextBox), .HMES = numero(horasMesTextBox),
            .TetoConstitucional = valor(tetoConstitucionalTextBox), .RESCISAO = incorporarRescisaoComboBox.Text, .INITEMPSERV = numero(inicioTempoServicoTextBox),
            .ADIC_SOB = sobrepoeAdicionalComboBox.Text, .FimTempServ = numero(limiteAnosTextBox), .Recibo = reciboComboBox.Text,
            .HOLERITH = If(hollerithComboBox.SelectedIndex = -1, CType(Nothing, Integer?), hollerithComboBox.SelectedIndex + 1),
            .Assinatura = simNao(assinaturaCheckBox), .DataAssinatura = dataAssinaturaCheckBox.Checked,
            .Dt_Nasc_Carga_Horaria_Mensal = dataNascCarHorMenCheckBox.Checked, .FaixaSalarial = faixaSalarialCheckBox.Checked,
            .PARTE6 = numero(sextaParteQuantAnosTextBox), .PorcSextaParte = valor(sextaPartePorcTextBox), .ANUENIO = valor(porcAnuenioTextBox),
            .AnuenioTempAnt = anuCalTempoAnteriorComboBox.Text, .LimiteAnuenio = numero(anuenioLimiteAnosTextBox), .AnuenioFaltas = numero(anuenioLimiteFaltasTextBox),
            .DiasAuxDoencaRPPS = numero(diasAuxilioDoencaRPPSTextBox), .DiasAuxDoencaRGPS = numero(diasAuxilioDoencaRGPSTextBox),
            .AuxDoenca = simNao(calAuxilioDoencaCheckBox), .Prim15DiaNaoTrib = prim15DiaNaoTribCheckBox.Checked, .AuxDoencaIntegral = simNao(calAuxilioDoencaIntegralCheckBox),
            .Licenca_Saude = calLicencaSaudeCheckBox.Checked, .Dias_Trabalhados = calDiasTrabalhadoCheckBox.Checked,
            .TOPO = valor(topoTextBox), .MARG = valor(esquerdaTextBox),
            .Vrp = valor(verbaPrefeitoTextBox), .Vrvp = valor(verbaVicePrefeitoTextBox), .Vrpc = valor(verbaPresidenteCamaraTextBox), .Vrv = valor(verbaVereadorTextBox),
            .CalcFcProp = calcPropFuncComCheckBox.Checked, .CargaHorariaDiferente = calcDiferCargaHorariaCheckBox.Checked,
            .MsgSaldoNegativo = simNao(geraSaldoNegativoCheckBox), .MsgLancFixo = simNao(relTerminoLancFixoCheckBox),
            .DevolverINSS13 = devolverINSSCheckBox.Checked, .QtdQuinquenio = qtdQuinquenioCheckBox.Checked,
            .DataSegregacao = data(DtSegregacaoTextBox), .DATA = If([Shared].Data = Nothing, CType(Nothing, Date?), [Shared].Data)}
        Return d
    End Function

    ''' <summary>The health plan and the mayor and deputy of the period, which Salvar writes back.</summary>
    Private Sub CarregarPlanoChefes()
        ' When Get returns Nothing, every plan and age box is blanked instead of filled.
        Dim p = New PlanoSaudeBusiness().Get()
        ' This array and the space-separated property names below are paired by position, 22 each.
        ' Inserting a box means inserting its property name at the same index.
        Dim caixas = {plaIndRenda1TextBox, plaIndRenda2TextBox, plaIndRenda3TextBox, plaIndRenda4TextBox, plaIndPorc1TextBox, plaIndPorc2TextBox, plaIndPorc3TextBox, plaIndPorc4TextBox,
                      plaIndividual1TextBox, plaIndividual2TextBox, plaIndividual3TextBox, plaIndividual4TextBox, plaFamiliar1TextBox, plaFamiliar2TextBox, plaFamiliar3TextBox, plaFamiliar4TextBox,
                      planoIndividualTextBox, planoFamiliarTextBox, deducaoIdade1TextBox, deducaoIdade2TextBox, deducaoIdade3TextBox, deducaoIdade4TextBox}
        For i = 0 To caixas.Length - 1
            ' CallByName reads the property late-bound by the name at index i. A misspelled name
            ' fails only when this line runs. The value then goes to Utils.FormatDecimal with 2.
            caixas(i).Text = If(p Is Nothing, "", Utils.FormatDecimal(CallByName(p, Split("FXP1 FXP2 FXP3 FXP4 Aliq1 Aliq2 Aliq3 Aliq4 DeduInd1 DeduInd2 DeduInd3 DeduInd4 DeduFami1 DeduFami2 DeduFami3 DeduFami4 PlanoIndividual PlanoFamiliar Deduidade1 Deduidade2 Deduidade3 Deduidade4")(i), CallType.Get), 2))
        Next
        Dim idades = {idade1TextBox, idade2TextBox, idade3TextBox, idade4TextBox}
        For i = 0 To 3
            ' The age properties are looked up as Idade1 to Idade4 and shown as whole numbers.
            idades(i).Text = If(p Is Nothing, "", CStr(CInt(CallByName(p, "Idade" & (i + 1), CallType.Get))))
        Next
        Dim chefes = New CadastroGestoresBusiness().ListCadGestores()
        ' Codes 1 and 2 are the same codes SalvarChefe writes. The ?. operators leave both results
        ' Nothing when the list itself is Nothing.
        Dim pref = chefes?.FirstOrDefault(Function(g) g.Codigo = 1)
        Dim vice = chefes?.FirstOrDefault(Function(g) g.Codigo = 2)
        ' A missing row or a Nothing name or document shows as an empty box.
        prefeitoTextBox.Text = If(pref?.Nome, "") : documentoPrefeitoTextBox.Text = If(pref?.Documento, "")
        vicePrefeitoTextBox.Text = If(vice?.Nome, "") : documentoVicePrefeitoTextBox.Text = If(vice?.Documento, "")
    End Sub

    ''' <summary>Enter moves to the next field in tab order.</summary>
    Private Sub proximoCampo_KeyDown(sender As Object, e As KeyEventArgs) Handles anuCalTempoAnteriorComboBox.KeyDown, anuenioLimiteAnosTextBox.KeyDown,
            assinaturaCheckBox.KeyDown, calAuxilioDoencaCheckBox.KeyDown, calAuxilioDoencaIntegralCheckBox.KeyDown, calDiasTrabalhadoCheckBox.KeyDown,
            calLicencaSaudeCheckBox.KeyDown, calcDiferCargaHorariaCheckBox.KeyDown, calcPropFuncComCheckBox.KeyDown, calcularValoresButton.KeyDown,
            cargoComboBox.KeyDown, dataAssinaturaCheckBox.KeyDown, dataNascCarHorMenCheckBox.KeyDown, deducaoIdade1TextBox.KeyDown, deducaoIdade2TextBox.KeyDown,
            deducaoIdade3TextBox.KeyDown, devolverINSSCheckBox.KeyDown, diasAuxilioDoencaRGPSTextBox.KeyDown, diasAuxilioDoencaRPPSTextBox.KeyDown,
            documentoPrefeitoTextBox.KeyDown, documentoTextBox.KeyDown, documentoVicePrefeitoTextBox.KeyDown, esquerdaTextBox.KeyDown, faixaSalarialCheckBox.KeyDown,
            geraSaldoNegativoCheckBox.KeyDown, hollerithComboBox.KeyDown, horasMesTextBox.KeyDown, idade1TextBox.KeyDown, idade2TextBox.KeyDown, idade3TextBox.KeyDown,
            idade4TextBox.KeyDown, incorporarRescisaoComboBox.KeyDown, inicioTempoServicoTextBox.KeyDown, nomeTextBox.KeyDown, pisoSalarialTextBox.KeyDown,
            plaFamiliar1TextBox.KeyDown, plaFamiliar2TextBox.KeyDown, plaFamiliar3TextBox.KeyDown, plaFamiliar4TextBox.KeyDown, plaIndPorc1TextBox.KeyDown,
            plaIndPorc2TextBox.KeyDown, plaIndPorc3TextBox.KeyDown, plaIndPorc4TextBox.KeyDown, plaIndRenda1TextBox.KeyDown, plaIndRenda2TextBox.KeyDown,
            plaIndRenda3TextBox.KeyDown, plaIndRenda4TextBox.KeyDown, plaIndividual1TextBox.KeyDown, plaIndividual2TextBox.KeyDown, plaIndividual3TextBox.KeyDown,
            plaIndividual4TextBox.KeyDown, planoFamiliarTextBox.KeyDown, planoIndividualTextBox.KeyDown, prefeitoTextBox.KeyDown, prim15DiaNaoTribCheckBox.KeyDown,
            reajustaFGTSCheckBox.KeyDown, reajustaINSSCheckBox.KeyDown, reajustaRPPSCheckBox.KeyDown, reciboComboBox.KeyDown, relTerminoLancFixoCheckBox.KeyDown,
            salMinFederalTextBox.KeyDown, salarioEsposaTextBox.KeyDown, sextaPartePorcTextBox.KeyDown, sextaParteQuantAnosTextBox.KeyDown,
            sobrepoeAdicionalComboBox.KeyDown, topoTextBox.KeyDown, verbaPrefeitoTextBox.KeyDown, verbaPresidenteCamaraTextBox.KeyDown,
            verbaVereadorTextBox.KeyDown, verbaVicePrefeitoTextBox.KeyDown, vicePrefeitoTextBox.KeyDown
        ' The arguments move forward through tab stops only, include nested containers and wrap
        ' around, so Enter on the last tab stop goes back to the first. e.Handled is not set, so
        ' the control still receives the key.
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End Sub

    ''' <summary>Blank or non-numeric text becomes zero, then the amount is shown with two decimals.</summary>
    Private Sub formataValor_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles deducaoDependenteTextBox.Validating,
            descAcima65TextBox.Validating, esquerdaTextBox.Validating, pisoSalarialTextBox.Validating, plaIndPorc1TextBox.Validating, plaIndRenda1TextBox.Validating,
            plaIndividual1TextBox.Validating, porcAnuenioTextBox.Validating, salMinFederalTextBox.Validating, salarioEsposaTextBox.Validating,
            sextaPartePorcTextBox.Validating, tabIRRFDed4TextBox.Validating, tetoConstitucionalTextBox.Validating, tetoIsencaoTextBox.Validating,
            topoTextBox.Validating, valorMinimoTextBox.Validating, verbaPrefeitoTextBox.Validating, verbaPresidenteCamaraTextBox.Validating,
            verbaVereadorTextBox.Validating, verbaVicePrefeitoTextBox.Validating
        ' Every control wired to this handler must be a TextBox, or this cast throws.
        Dim caixa = CType(sender, TextBox)
        If Not IsNumeric(caixa.Text) Then caixa.Text = 0
        ' After this runs, the box never holds blank text, so AlimentaEntidade stores a visited
        ' empty box as 0 rather than NULL.
        caixa.Text = FormatNumber(caixa.Text, 2)
    End Sub

    ''' <summary>The payslip model is picked by its number.</summary>
    Private Sub hollerithComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles hollerithComboBox.KeyPress
        ' When Utils.SoNumeros returns 0 for the typed character's code, setting Handled keeps
        ' that character out of the combo box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

End Class

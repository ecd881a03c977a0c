' Builds a new Firma from the current contents of the company registration form, reading each text
' box, check box, radio button and combo box once and copying its value into the matching
' property. Blank text generally becomes Nothing, zero or an empty string. Check boxes become 1/0
' flags or Booleans, and combo box selections become short codes such as "S"/"N" or "P"/"O"/"N".
' The form's controls are the only input and are never modified, so the function can be called at
' any time. It returns the filled object to the caller, which does the saving.
Imports Business
Imports FolhaPagamento.Classes
Partial Public Class FirmaForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The function has no As clause, so its declared return type is Object and callers must cast
    ''' the result to Firma. Each call creates a fresh Firma, so edits to one returned object never
    ''' affect another.
    ''' </summary>
    Public Function AlimentaObjeto()
        Dim dadosFirma As New Firma
        ' Identity, address and contact fields are copied as typed, with no blank check. An empty
        ' box stores "" here rather than Nothing, unlike the optional fields below.
        dadosFirma.CODFIRMA = codigoFirmaTextBox.Text
        dadosFirma.Nome = nomeFirmaTextBox.Text
        dadosFirma.CNPJ = cnpjTextBox.Text
        ' The same pattern repeats for each optional field: text that is exactly "" maps to
        ' Nothing, and anything else is assigned as is. A box holding only spaces is not treated
        ' as blank by this test and is passed through. In Visual Basic, Nothing assigned to a
        ' value-type property stores that type's default, such as 0, False or Date.MinValue, not a
        ' null.
        If arredondamentoTextBox.Text = "" Then
            dadosFirma.Arredondamento = Nothing
        Else
            ' If the property is not a String, Visual Basic converts the text implicitly. Text
            ' that cannot be converted throws at this line, and the object is never returned.
            dadosFirma.Arredondamento = arredondamentoTextBox.Text
        End If
        If tipoIdentificacaoTextBox.Text = "" Then
            dadosFirma.TipoIdentificacao = Nothing
        Else
            dadosFirma.TipoIdentificacao = tipoIdentificacaoTextBox.Text
        End If
        If codigoRETextBox.Text = "" Then
            dadosFirma.CodigoRE = Nothing
        Else
            dadosFirma.CodigoRE = codigoRETextBox.Text
        End If
        dadosFirma.CodigoCNAE = codigoCNAETextBox.Text
        If inscricaoEstadualTextBox.Text = "" Then
            dadosFirma.InscricaoESTADUAL = Nothing
        Else
            dadosFirma.InscricaoESTADUAL = inscricaoEstadualTextBox.Text
        End If
        If codigoCEITextBox.Text = "" Then
            dadosFirma.CodigoEmpresaCEI = Nothing
        Else
            dadosFirma.CodigoEmpresaCEI = codigoCEITextBox.Text
        End If
        If codigoSATTextBox.Text = "" Then
            dadosFirma.CodigoEmpresaSAT = Nothing
        Else
            dadosFirma.CodigoEmpresaSAT = codigoSATTextBox.Text
        End If
        If quantProprietarioTextBox.Text = "" Then
            dadosFirma.QuantidadeProprietario = Nothing
        Else
            dadosFirma.QuantidadeProprietario = quantProprietarioTextBox.Text
        End If
        ' Address fields go straight across. The logradouro type code is read from a text box, not
        ' a combo.
        dadosFirma.EMail = emailFirmaTextBox.Text
        dadosFirma.TpLogradouro = codigoLogadouroTextBox.Text
        dadosFirma.Endereco = enderecoTextBox.Text
        dadosFirma.Numero = numeroTextBox.Text
        dadosFirma.Bairro = bairroTextBox.Text
        dadosFirma.Complemento = complementoTextBox.Text
        dadosFirma.CodigoCidadeIBGE = codigoCidadeEnderecoTextBox.Text
        dadosFirma.Cidade = cidadeTextBox.Text
        dadosFirma.ESTADO = ufTextBox.Text
        dadosFirma.CEP = cepTextBox.Text
        dadosFirma.DDD = dddTextBox.Text
        dadosFirma.TELEFONE = telefoneTextBox.Text
        ' The combo's Text is stored, so a value typed by the user is kept even when it matches no
        ' list item.
        dadosFirma.ControlePonto = controlePontoComboBox.Text
        ' The fifteen year boxes and the fifteen percentage boxes below pair up by number (ano1
        ' with porcentagem1, and so on). Each slot is blanked to Nothing on its own, so a year can
        ' be set while its percentage is Nothing.
        If ano1TextBox.Text = "" Then
            dadosFirma.ANO_TMP01 = Nothing
        Else
            dadosFirma.ANO_TMP01 = ano1TextBox.Text
        End If
        If ano2TextBox.Text = "" Then
            dadosFirma.ANO_TMP02 = Nothing
        Else
            dadosFirma.ANO_TMP02 = ano2TextBox.Text
        End If
        If ano3TextBox.Text = "" Then
            dadosFirma.ANO_TMP03 = Nothing
        Else
            dadosFirma.ANO_TMP03 = ano3TextBox.Text
        End If
        If ano4TextBox.Text = "" Then
            dadosFirma.ANO_TMP04 = Nothing
        Else
            dadosFirma.ANO_TMP04 = ano4TextBox.Text
        End If
        If ano5TextBox.Text = "" Then
            dadosFirma.ANO_TMP05 = Nothing
        Else
            dadosFirma.ANO_TMP05 = ano5TextBox.Text
        End If
        If ano6TextBox.Text = "" Then
            dadosFirma.ANO_TMP06 = Nothing
        Else
            dadosFirma.ANO_TMP06 = ano6TextBox.Text
        End If
        If ano7TextBox.Text = "" Then
            dadosFirma.ANO_TMP07 = Nothing
        Else
            dadosFirma.ANO_TMP07 = ano7TextBox.Text
        End If
        If ano8TextBox.Text = "" Then
            dadosFirma.ANO_TMP08 = Nothing
        Else
            dadosFirma.ANO_TMP08 = ano8TextBox.Text
        End If
        If ano9TextBox.Text = "" Then
            dadosFirma.ANO_TMP09 = Nothing
        Else
            dadosFirma.ANO_TMP09 = ano9TextBox.Text
        End If
        If ano10TextBox.Text = "" Then
            dadosFirma.ANO_TMP10 = Nothing
        Else
            dadosFirma.ANO_TMP10 = ano10TextBox.Text
        End If
        If ano11TextBox.Text = "" Then
            dadosFirma.ANO_TMP11 = Nothing
        Else
            dadosFirma.ANO_TMP11 = ano11TextBox.Text
        End If
        If ano12TextBox.Text = "" Then
            dadosFirma.ANO_TMP12 = Nothing
        Else
            dadosFirma.ANO_TMP12 = ano12TextBox.Text
        End If
        If ano13TextBox.Text = "" Then
            dadosFirma.ANO_TMP13 = Nothing
        Else
            dadosFirma.ANO_TMP13 = ano13TextBox.Text
        End If
        If ano14TextBox.Text = "" Then
            dadosFirma.ANO_TMP14 = Nothing
        Else
            dadosFirma.ANO_TMP14 = ano14TextBox.Text
        End If
        If ano15TextBox.Text = "" Then
            dadosFirma.ANO_TMP15 = Nothing
        Else
            dadosFirma.ANO_TMP15 = ano15TextBox.Text
        End If
        If porcentagem1TextBox.Text = "" Then
            dadosFirma.PCT_TMP01 = Nothing
        Else
            dadosFirma.PCT_TMP01 = porcentagem1TextBox.Text
        End If
        If porcentagem2TextBox.Text = "" Then
            dadosFirma.PCT_TMP02 = Nothing
        Else
            dadosFirma.PCT_TMP02 = porcentagem2TextBox.Text
        End If
        If porcentagem3TextBox.Text = "" Then
            dadosFirma.PCT_TMP03 = Nothing
        Else
            dadosFirma.PCT_TMP03 = porcentagem3TextBox.Text
        End If
        If porcentagem4TextBox.Text = "" Then
            dadosFirma.PCT_TMP04 = Nothing
        Else
            dadosFirma.PCT_TMP04 = porcentagem4TextBox.Text
        End If
        If porcentagem5TextBox.Text = "" Then
            dadosFirma.PCT_TMP05 = Nothing
        Else
            dadosFirma.PCT_TMP05 = porcentagem5TextBox.Text
        End If
        If porcentagem6TextBox.Text = "" Then
            dadosFirma.PCT_TMP06 = Nothing
        Else
            dadosFirma.PCT_TMP06 = porcentagem6TextBox.Text
        End If
        If porcentagem7TextBox.Text = "" Then
            dadosFirma.PCT_TMP07 = Nothing
        Else
            dadosFirma.PCT_TMP07 = porcentagem7TextBox.Text
        End If
        If porcentagem8TextBox.Text = "" Then
            dadosFirma.PCT_TMP08 = Nothing
        Else
            dadosFirma.PCT_TMP08 = porcentagem8TextBox.Text
        End If
        If porcentagem9TextBox.Text = "" Then
            dadosFirma.PCT_TMP09 = Nothing
        Else
            dadosFirma.PCT_TMP09 = porcentagem9TextBox.Text
        End If
        If porcentagem10TextBox.Text = "" Then
            dadosFirma.PCT_TMP10 = Nothing
        Else
            dadosFirma.PCT_TMP10 = porcentagem10TextBox.Text
        End If
        If porcentagem11TextBox.Text = "" Then
            dadosFirma.PCT_TMP11 = Nothing
        Else
            dadosFirma.PCT_TMP11 = porcentagem11TextBox.Text
        End If
        If porcentagem12TextBox.Text = "" Then
            dadosFirma.PCT_TMP12 = Nothing
        Else
            dadosFirma.PCT_TMP12 = porcentagem12TextBox.Text
        End If
        If porcentagem13TextBox.Text = "" Then
            dadosFirma.PCT_TMP13 = Nothing
        Else
            dadosFirma.PCT_TMP13 = porcentagem13TextBox.Text
        End If
        If porcentagem14TextBox.Text = "" Then
            dadosFirma.PCT_TMP14 = Nothing
        Else
            dadosFirma.PCT_TMP14 = porcentagem14TextBox.Text
        End If
        If porcentagem15TextBox.Text = "" Then
            dadosFirma.PCT_TMP15 = Nothing
        Else
            dadosFirma.PCT_TMP15 = porcentagem15TextBox.Text
        End If
        If mensagemHollerithTextBox.Text = "" Then
            dadosFirma.Hollerith = Nothing
        Else
            dadosFirma.Hollerith = mensagemHollerithTextBox.Text
        End If
        ' These three fields have no blank check, so an empty box is assigned "" directly.
        dadosFirma.AnoLicencaPremio = anoLicencaPremioTextBox.Text
        dadosFirma.DiaLicencaPremio = diaLicencaPremioTextBox.Text
        dadosFirma.FaltaPermitida = faltaPermitidaTextBox.Text
        ' Check boxes map to 1 when checked and 0 otherwise. PeriodoMomentoExcedeFalta and later
        ' ApenasIRRF13ad and DiferencaComplementar take True/False instead.
        If lancamentoAutomaticoCheckBox.Checked = True Then
            dadosFirma.LancamentoAutomatico = 1
        Else
            dadosFirma.LancamentoAutomatico = 0
        End If

        If backupDiarioAutomaticoCheckBox.Checked = True Then
            dadosFirma.BackupDiarioAutomatico = 1
        Else
            dadosFirma.BackupDiarioAutomatico = 0
        End If

        If periodoMomentoExcedeFaltaCheckBox.Checked = True Then
            dadosFirma.PeriodoMomentoExcedeFalta = True
        Else
            dadosFirma.PeriodoMomentoExcedeFalta = False
        End If
        If dataInicioContagemTextBox.Text = "" Then
            dadosFirma.DataInicioContagem = Nothing
        Else
            dadosFirma.DataInicioContagem = dataInicioContagemTextBox.Text
        End If
        ' Each radio button is read on its own into its own flag. When neither is checked,
        ' EmpenhoBruto and EmpenhoLiquido are both 0.
        If brutoRadioButton.Checked = True Then
            dadosFirma.EmpenhoBruto = 1
        Else
            dadosFirma.EmpenhoBruto = 0
        End If
        If liquidoRadioButton.Checked = True Then
            dadosFirma.EmpenhoLiquido = 1
        Else
            dadosFirma.EmpenhoLiquido = 0
        End If
        dadosFirma.SMARPorcentagem = smarPorcentagemTextBox.Text
        dadosFirma.Mensal = FolhaMensalTextBox.Text
        dadosFirma.Rescisao = rescisaoTextBox.Text
        dadosFirma.DecimoTerceiro = decimoTerceiroTextBox.Text
        dadosFirma.CNPJSindical = cnpjSindicalTextBox.Text
        If feriasAutomaticaCheckBox.Checked = True Then
            dadosFirma.FeriasAutomatica = 1
        Else
            dadosFirma.FeriasAutomatica = 0
        End If

        If lancamentoPeriodoPrescritoCheckBox.Checked = True Then
            dadosFirma.LancamentoPeriodoPrescrito = 1
        Else
            dadosFirma.LancamentoPeriodoPrescrito = 0
        End If

        If faltaFinalSemanaCheckBox.Checked = True Then
            dadosFirma.FaltaFinalSemana = 1
        Else
            dadosFirma.FaltaFinalSemana = 0
        End If

        If faltaMesCorrenteCheckBox.Checked = True Then
            dadosFirma.FaltaMesCorrente = 1
        Else
            dadosFirma.FaltaMesCorrente = 0
        End If

        ' SelectedIndex -1 means nothing is selected. Otherwise the zero-based position itself is
        ' saved, so reordering the combo's items changes the stored codes.
        If contratacaoAprendizComboBox.SelectedIndex = -1 Then
            dadosFirma.ContApr = Nothing
        Else
            'Grava o índice selecionado no banco
            dadosFirma.ContApr = contratacaoAprendizComboBox.SelectedIndex
        End If
        dadosFirma.NrProcJudApr = numeroProcessoTextBox.Text
        If realizaContratacaoComboBox.Text = "" Then
            dadosFirma.ContEntEd = Nothing
        Else
            ' Only the exact text "Sim" gives 1. Any other non-empty text, including a typed
            ' value, gives 0.
            dadosFirma.ContEntEd = IIf(realizaContratacaoComboBox.Text = "Sim", 1, 0)
        End If

        dadosFirma.NrInscEntEd = CNJPEntidadeTextBox.Text
        If indicativoContratacaoDeficienciaComboBox.SelectedIndex = -1 Then
            dadosFirma.ContPCD = Nothing
        Else
            'Tem um erro no combobox o valor da seleção tem que ser 9 , mas tem que aparecer 3 é so uma questão de informação para o usuário
            If indicativoContratacaoDeficienciaComboBox.SelectedIndex = 3 Then
                dadosFirma.ContPCD = 9
            Else
                ' Indices 0, 1 and 2 are saved unchanged; only index 3 is remapped above.
                dadosFirma.ContPCD = indicativoContratacaoDeficienciaComboBox.SelectedIndex
            End If
        End If
        dadosFirma.NrProcJudPCD = numeroProcessoDeficienciaTextBox.Text
        ' The display names map to G/P/M. Any other text, including blank, matches no branch and
        ' leaves TipoPrevidencia at whatever value the new Firma starts with.
        If tipoPrevidenciaComboBox.Text = "Geral" Then
            dadosFirma.TipoPrevidencia = "G"
        ElseIf tipoPrevidenciaComboBox.Text = "Própria" Then
            dadosFirma.TipoPrevidencia = "P"
        ElseIf tipoPrevidenciaComboBox.Text = "Mista" Then
            dadosFirma.TipoPrevidencia = "M"
        End If
        ' The property is a Decimal, so the text converts in the current culture ("20,5" is 20.5).
        dadosFirma.INSSPorcentagemPatronal = INSSPorcentagemPatronalTextBox.Text
        ' No selection stores "", not Nothing. A selection stores "S" only when the shown text is
        ' exactly "Sim", and "N" for anything else.
        If INSSIsencaoPatronalComboBox.SelectedIndex = -1 Then
            dadosFirma.INSSIsencaoPatronal = ""
        Else
            dadosFirma.INSSIsencaoPatronal = IIf(INSSIsencaoPatronalComboBox.Text = "Sim", "S", "N")
        End If
        ' This test uses Text rather than SelectedIndex, so a typed value counts as a selection.
        ' The stored values are the full words "Sim"/"Não", not S/N.
        If INSSGeraSalarioFamiliaSEFIPComboBox.Text = "" Then
            dadosFirma.INSSGeraSalarioFamiliaSEFIP = ""
        Else
            dadosFirma.INSSGeraSalarioFamiliaSEFIP = IIf(INSSGeraSalarioFamiliaSEFIPComboBox.Text = "Sim", "Sim", "Não")
        End If
        ' Pessoal→P, Obrigações→O, Não Deduz→N, blank→Nothing. Any other text matches no branch
        ' and the property keeps its initial value.
        If INSSDedusSalarioFamiliaComboBox.Text = "Pessoal" Then
            dadosFirma.INSSDeduzSalarioFamilia = "P"
        ElseIf INSSDedusSalarioFamiliaComboBox.Text = "Obrigações" Then
            dadosFirma.INSSDeduzSalarioFamilia = "O"
        ElseIf INSSDedusSalarioFamiliaComboBox.Text = "Não Deduz" Then
            dadosFirma.INSSDeduzSalarioFamilia = "N"
        ElseIf INSSDedusSalarioFamiliaComboBox.Text = "" Then
            dadosFirma.INSSDeduzSalarioFamilia = Nothing
        End If
        If INSSPatronalAdiantamentoComboBox.SelectedIndex = -1 Then
            dadosFirma.INSSPatronalAdiantamento = ""
        Else
            ' The mapping depends on item order: index 1 gives "S" and any other selected index,
            ' such as 0, gives "N". Index 1 must therefore stay the affirmative item.
            dadosFirma.INSSPatronalAdiantamento = IIf(INSSPatronalAdiantamentoComboBox.SelectedIndex = 1, "S", "N")
        End If
        dadosFirma.AliquotaRAT = aliquotaRATTextBox.Text
        ' The decimal comma is swapped for a point before assignment, so "1,25" becomes "1.25".
        ' The RPPS percentage and deficit below use the same approach, while RAT and RAT ajustado
        ' are assigned without the swap.
        dadosFirma.FAP = fapTextBox.Text.Replace(",", ".")
        dadosFirma.RATAjustado = ratAjustadoTextBox.Text
        If gerarObrigacoesPatronaisCheckBox.Checked = True Then
            dadosFirma.GerarObrigacoesPatronais = 1
        Else
            dadosFirma.GerarObrigacoesPatronais = 0
        End If
        dadosFirma.RPPSPorcentagemPatronal = RPPSPorcentagemPatronalTextBox.Text.Replace(",", ".")

        ' This check uses IsNullOrWhiteSpace, so "  " also yields Decimal.Zero. Non-blank text is
        ' parsed with Brazilian formatting, so "1.234,56" becomes 1234.56. Text that does not
        ' parse throws a FormatException.
        If String.IsNullOrWhiteSpace(RPPSPatronalValorTextBox.Text) Then
            dadosFirma.RPPSPatronalValor = Decimal.Zero
        Else
            dadosFirma.RPPSPatronalValor = Decimal.Parse(RPPSPatronalValorTextBox.Text, New Globalization.CultureInfo("pt-BR"))
        End If
        dadosFirma.RPPSTaxaAdministrativa = RPPStaxaAdministrativaTextBox.Text
        dadosFirma.RPPSDeficitAtuarial = RPPSdeficitAtuarialTextBox.Text.Replace(",", ".")
        If String.IsNullOrWhiteSpace(RPPSdeficitAtuarialValorTextBox.Text) Then
            dadosFirma.RPPSDeficitAtuarialValor = Decimal.Zero
        Else
            ' The value is parsed as pt-BR and then written back as invariant text, so "1.234,56"
            ' becomes "1234.56" before assignment. The blank branch assigns Decimal.Zero instead.
            dadosFirma.RPPSDeficitAtuarialValor = Decimal.Parse(RPPSdeficitAtuarialValorTextBox.Text, New Globalization.CultureInfo("pt-BR")).ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        ' Same mapping as the INSS deduction above: unmatched non-blank text leaves the property
        ' at its initial value.
        If RPPSDeduzSalarioFamiliaComboBox.Text = "Pessoal" Then
            dadosFirma.RPPSDeduzSalarioFamilia = "P"
        ElseIf RPPSDeduzSalarioFamiliaComboBox.Text = "Obrigações" Then
            dadosFirma.RPPSDeduzSalarioFamilia = "O"
        ElseIf RPPSDeduzSalarioFamiliaComboBox.Text = "Não Deduz" Then
            dadosFirma.RPPSDeduzSalarioFamilia = "N"
        ElseIf RPPSDeduzSalarioFamiliaComboBox.Text = "" Then
            dadosFirma.RPPSDeduzSalarioFamilia = Nothing
        End If
        If RPPSDeduzSalarioMaternidadeComboBox.Text = "Pessoal" Then
            dadosFirma.RPPSDeduzSalarioMaternidade = "P"
        ElseIf RPPSDeduzSalarioMaternidadeComboBox.Text = "Obrigações" Then
            dadosFirma.RPPSDeduzSalarioMaternidade = "O"
        ElseIf RPPSDeduzSalarioMaternidadeComboBox.Text = "Não Deduz" Then
            dadosFirma.RPPSDeduzSalarioMaternidade = "N"
        ElseIf RPPSDeduzSalarioMaternidadeComboBox.Text = "" Then
            dadosFirma.RPPSDeduzSalarioMaternidade = Nothing
        End If
        ' No selection gives "", index 1 gives "S", and any other index gives "N".
        ' RPPSRecolherFGTS just below differs only in storing Nothing when nothing is selected.
        If RPPSInsencaoPatronalComboBox.SelectedIndex = -1 Then
            dadosFirma.RPPSInsencaoPatronal = ""
        Else
            dadosFirma.RPPSInsencaoPatronal = IIf(RPPSInsencaoPatronalComboBox.SelectedIndex = 1, "S", "N")
        End If
        If RPPSrecolherFGTSComboBox.SelectedIndex = -1 Then
            dadosFirma.RPPSRecolherFGTS = Nothing
        Else
            dadosFirma.RPPSRecolherFGTS = IIf(RPPSrecolherFGTSComboBox.SelectedIndex = 1, "S", "N")
        End If
        If RPPSsalarioFamiliaTextBox.Text = "" Then
            dadosFirma.RPPSSalarioFamilia = Nothing
        Else
            dadosFirma.RPPSSalarioFamilia = RPPSsalarioFamiliaTextBox.Text
        End If
        If RPPScalculaMaternidadeComboBox.SelectedIndex = -1 Then
            dadosFirma.RPPSCalculaMaternidade = ""
        Else
            ' Unlike the neighbouring S/N fields, the maternity fields store the full words
            ' "Sim"/"Não", and store "" when nothing is selected.
            dadosFirma.RPPSCalculaMaternidade = IIf(RPPScalculaMaternidadeComboBox.SelectedIndex = 1, "Sim", "Não")
        End If
        If calculaProrrogSalMaternidadeComboBox.SelectedIndex = -1 Then
            dadosFirma.ProrrogacaoMaternidade = ""
        Else
            dadosFirma.ProrrogacaoMaternidade = IIf(calculaProrrogSalMaternidadeComboBox.SelectedIndex = 1, "Sim", "Não")
        End If
        If RPPSPatronalAdiantamentoComboBox.SelectedIndex = -1 Then
            dadosFirma.RPPSPatronalAdiantamento = ""
        Else
            dadosFirma.RPPSPatronalAdiantamento = IIf(RPPSPatronalAdiantamentoComboBox.SelectedIndex = 1, "S", "N")
        End If
        If RPPSBaseApenasIncidenteCheckBox.Checked = True Then
            dadosFirma.RPPSBaseApenasIncidente = 1
        Else
            dadosFirma.RPPSBaseApenasIncidente = 0
        End If
        ' Only CheckState.Checked counts. A three-state box left Indeterminate is stored as 0 (or
        ' False below).
        If obgPatronalCheckBox.CheckState = CheckState.Checked Then
            dadosFirma.ObrigacaoPatronal = 1
        Else
            dadosFirma.ObrigacaoPatronal = 0
        End If

        If adiantamentoCheckBox.CheckState = CheckState.Checked Then
            dadosFirma.Adiantamento13 = 1
        Else
            dadosFirma.Adiantamento13 = 0
        End If

        If deduzirApenasImpostoCheckBox.CheckState = CheckState.Checked Then
            dadosFirma.ApenasIRRF13ad = True
        Else
            dadosFirma.ApenasIRRF13ad = False
        End If

        ' Mid takes the first three characters of the combo text. A choice beginning with "Não"
        ' stores Nothing, while a month name is stored as its prefix, so "Dezembro" gives "Dez".
        ' An empty combo gives "".
        If Mid(mesFechamentoComboBox.Text, 1, 3) = "Não" Then
            dadosFirma.MesFechamento13 = Nothing
        Else
            dadosFirma.MesFechamento13 = Mid(mesFechamentoComboBox.Text, 1, 3)
        End If

        ' Blank gives Decimal.Zero rather than Nothing. Otherwise the comma is swapped, so "5,5"
        ' is assigned as "5.5".
        If quinquenioTextBox.Text = "" Then
            dadosFirma.QuinquenioPercentual = Decimal.Zero
        Else
            dadosFirma.QuinquenioPercentual = quinquenioTextBox.Text.Replace(",", ".")
        End If

        ' Unlike the other check boxes, this flag is written as Decimal.One/Decimal.Zero rather
        ' than integer literals.
        If quinquenioPosteriorCheckBox.CheckState = CheckState.Checked Then
            dadosFirma.QuinquenioPosterior = Decimal.One
        Else
            dadosFirma.QuinquenioPosterior = Decimal.Zero
        End If
        If faixaPosteriorCheckBox.CheckState = CheckState.Checked Then
            dadosFirma.FaixaPosterior = 1
        Else
            dadosFirma.FaixaPosterior = 0
        End If
        dadosFirma.LotacaoTributaria = lotacaoTributariaTextBox.Text
        dadosFirma.CodigoFPAS = codigoFPASTextBox.Text
        ' A blank third-party FPAS code stores 0, not Nothing.
        If codigoFPASTerceirosTextBox.Text = "" Then
            dadosFirma.CodigoTerceiro = 0
        Else
            dadosFirma.CodigoTerceiro = codigoFPASTerceirosTextBox.Text
        End If
        dadosFirma.PorcentagemFPAS = pescentucalFPASTextBox.Text
        dadosFirma.CodEstabelecimento = codigoEstabelecimentoTextBox.Text
        ' The two complementary rates default to Decimal.Zero when blank. Other text is assigned
        ' directly and converted by the property's type.
        If PatronalComplementarTextBox.Text = "" Then
            dadosFirma.PatronalComplementar = Decimal.Zero
        Else
            dadosFirma.PatronalComplementar = PatronalComplementarTextBox.Text
        End If

        If FuncionalComplementarTextBox.Text = "" Then
            dadosFirma.FuncionalComplementar = Decimal.Zero
        Else
            dadosFirma.FuncionalComplementar = FuncionalComplementarTextBox.Text
        End If

        If DiferencaTetoComplementarCheck.Checked Then
            dadosFirma.DiferencaComplementar = True
        Else
            dadosFirma.DiferencaComplementar = False
        End If

        ' A blank date becomes Nothing. Otherwise the text is assigned, and if the property is a
        ' Date, text that is not a valid date throws here.
        If DataComplementarTextBox.Text = "" Then
            dadosFirma.DataComplementar = Nothing
        Else
            dadosFirma.DataComplementar = DataComplementarTextBox.Text
        End If

        ' The object is only built and returned here. Persisting it is left to whoever called this
        ' function.
        Return dadosFirma
    End Function

End Class

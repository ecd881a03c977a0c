Imports Business
Imports FolhaPagamento.ClassesAuxiliares

Partial Public Class FirmaForm
    Inherits System.Windows.Forms.Form

#Region "Carregar"
    ''' <summary>
    ''' Only reads the record and writes the controls; it neither validates nor saves, and it
    ''' returns nothing.
    ''' </summary>
    Private Sub Carregar(ByVal firma As Business.Firma)

        ' With no record the whole body is skipped, so every control keeps whatever it showed
        ' before the call rather than being cleared.
        If firma Is Nothing = False Then

            ' Plain assignments copy the value as it is: a zero shows as 0, and Nothing gives an
            ' empty box because a TextBox treats a null Text as empty. Only the guarded fields
            ' below turn zeros into blanks.
            codigoFirmaTextBox.Text = firma.CODFIRMA
            nomeFirmaTextBox.Text = firma.Nome
            cnpjTextBox.Text = firma.CNPJ
            ' Either test alone is enough to pick the blank branch. A stored 0 or a missing value
            ' gives an empty box, while 3 gives the text 3. IIf evaluates both value arguments
            ' before choosing, so the firm value is read even when the blank is shown.
            arredondamentoTextBox.Text = IIf(firma.Arredondamento = 0 Or firma.Arredondamento Is Nothing, "", firma.Arredondamento)
            tipoIdentificacaoTextBox.Text = IIf(firma.TipoIdentificacao = 0 Or firma.TipoIdentificacao Is Nothing, "", firma.TipoIdentificacao)
            codigoRETextBox.Text = IIf(firma.CodigoRE = 0 Or firma.CodigoRE Is Nothing, "", firma.CodigoRE)
            codigoCNAETextBox.Text = IIf(firma.CodigoCNAE = 0 Or firma.CodigoCNAE Is Nothing, "", firma.CodigoCNAE)

            ' This field is text, so the string "0" is treated like an empty one. VB string
            ' comparison also counts Nothing as equal to "", so a missing value blanks the box as
            ' well.
            If firma.InscricaoESTADUAL = "" Or firma.InscricaoESTADUAL = "0" Then
                inscricaoEstadualTextBox.Text = ""
            Else
                inscricaoEstadualTextBox.Text = firma.InscricaoESTADUAL
            End If
            codigoCEITextBox.Text = IIf(firma.CodigoEmpresaCEI = 0 Or firma.CodigoEmpresaCEI Is Nothing, "", firma.CodigoEmpresaCEI)
            codigoSATTextBox.Text = IIf(firma.CodigoEmpresaSAT = 0 Or firma.CodigoEmpresaSAT Is Nothing, "", firma.CodigoEmpresaSAT)
            ' The owner count follows the same zero-or-Nothing rule, so a count of 0 cannot be
            ' told apart on screen from an unset one.
            quantProprietarioTextBox.Text = IIf(firma.QuantidadeProprietario = 0 Or firma.QuantidadeProprietario Is Nothing, "", firma.QuantidadeProprietario)

            ' These address and contact values go in unguarded, so a stored 0 would appear as 0
            ' rather than blank.
            emailFirmaTextBox.Text = firma.EMail
            codigoLogadouroTextBox.Text = firma.TpLogradouro
            enderecoTextBox.Text = firma.Endereco
            numeroTextBox.Text = firma.Numero
            bairroTextBox.Text = firma.Bairro
            complementoTextBox.Text = firma.Complemento
            codigoCidadeEnderecoTextBox.Text = firma.CodigoCidadeIBGE
            cepTextBox.Text = firma.CEP
            dddTextBox.Text = firma.DDD
            telefoneTextBox.Text = firma.TELEFONE
            ' Setting a combo's Text rather than its index. Whether a value outside the item list
            ' stays visible depends on the combo's drop-down style.
            controlePontoComboBox.Text = firma.ControlePonto

            ' The fifteen year fields ANO_TMP01 to ANO_TMP15 go one to one into ano1 to ano15. For
            ' each one, a zero or missing value shows an empty box and any other value is shown as
            ' stored.
            If firma.ANO_TMP01 Is Nothing Or firma.ANO_TMP01 = 0 Then
                ano1TextBox.Text = ""
            Else
                ano1TextBox.Text = firma.ANO_TMP01
            End If

            If firma.ANO_TMP02 Is Nothing Or firma.ANO_TMP02 = 0 Then
                ano2TextBox.Text = ""
            Else
                ano2TextBox.Text = firma.ANO_TMP02
            End If

            If firma.ANO_TMP03 Is Nothing Or firma.ANO_TMP03 = 0 Then
                ano3TextBox.Text = ""
            Else
                ano3TextBox.Text = firma.ANO_TMP03
            End If

            If firma.ANO_TMP04 Is Nothing Or firma.ANO_TMP04 = 0 Then
                ano4TextBox.Text = ""
            Else
                ano4TextBox.Text = firma.ANO_TMP04
            End If

            If firma.ANO_TMP05 Is Nothing Or firma.ANO_TMP05 = 0 Then
                ano5TextBox.Text = ""
            Else
                ano5TextBox.Text = firma.ANO_TMP05
            End If

            If firma.ANO_TMP06 Is Nothing Or firma.ANO_TMP06 = 0 Then
                ano6TextBox.Text = ""
            Else
                ano6TextBox.Text = firma.ANO_TMP06
            End If

            If firma.ANO_TMP07 Is Nothing Or firma.ANO_TMP07 = 0 Then
                ano7TextBox.Text = ""
            Else
                ano7TextBox.Text = firma.ANO_TMP07
            End If

            If firma.ANO_TMP08 Is Nothing Or firma.ANO_TMP08 = 0 Then
                ano8TextBox.Text = ""
            Else
                ano8TextBox.Text = firma.ANO_TMP08
            End If

            If firma.ANO_TMP09 Is Nothing Or firma.ANO_TMP09 = 0 Then
                ano9TextBox.Text = ""
            Else
                ano9TextBox.Text = firma.ANO_TMP09
            End If

            If firma.ANO_TMP10 Is Nothing Or firma.ANO_TMP10 = 0 Then
                ano10TextBox.Text = ""
            Else
                ano10TextBox.Text = firma.ANO_TMP10
            End If

            If firma.ANO_TMP11 Is Nothing Or firma.ANO_TMP11 = 0 Then
                ano11TextBox.Text = ""
            Else
                ano11TextBox.Text = firma.ANO_TMP11
            End If

            If firma.ANO_TMP12 Is Nothing Or firma.ANO_TMP12 = 0 Then
                ano12TextBox.Text = ""
            Else
                ano12TextBox.Text = firma.ANO_TMP12
            End If

            If firma.ANO_TMP13 Is Nothing Or firma.ANO_TMP13 = 0 Then
                ano13TextBox.Text = ""
            Else
                ano13TextBox.Text = firma.ANO_TMP13
            End If

            If firma.ANO_TMP14 Is Nothing Or firma.ANO_TMP14 = 0 Then
                ano14TextBox.Text = ""
            Else
                ano14TextBox.Text = firma.ANO_TMP14
            End If

            If firma.ANO_TMP15 Is Nothing Or firma.ANO_TMP15 = 0 Then
                ano15TextBox.Text = ""
            Else
                ano15TextBox.Text = firma.ANO_TMP15
            End If

            ' The fifteen percentage fields mirror the year block: PCT_TMP01 to PCT_TMP15 fill
            ' porcentagem1 to porcentagem15, with zero or Nothing shown blank. Unlike the rates
            ' further down, they do not go through FormatNumber, so each keeps its default text
            ' form with no fixed decimals.
            If firma.PCT_TMP01 Is Nothing Or firma.PCT_TMP01 = 0 Then
                porcentagem1TextBox.Text = ""
            Else
                porcentagem1TextBox.Text = firma.PCT_TMP01
            End If

            If firma.PCT_TMP02 Is Nothing Or firma.PCT_TMP02 = 0 Then
                porcentagem2TextBox.Text = ""
            Else
                porcentagem2TextBox.Text = firma.PCT_TMP02
            End If

            If firma.PCT_TMP03 Is Nothing Or firma.PCT_TMP03 = 0 Then
                porcentagem3TextBox.Text = ""
            Else
                porcentagem3TextBox.Text = firma.PCT_TMP03
            End If

            If firma.PCT_TMP04 Is Nothing Or firma.PCT_TMP04 = 0 Then
                porcentagem4TextBox.Text = ""
            Else
                porcentagem4TextBox.Text = firma.PCT_TMP04
            End If

            If firma.PCT_TMP05 Is Nothing Or firma.PCT_TMP05 = 0 Then
                porcentagem5TextBox.Text = ""
            Else
                porcentagem5TextBox.Text = firma.PCT_TMP05
            End If

            If firma.PCT_TMP06 Is Nothing Or firma.PCT_TMP06 = 0 Then
                porcentagem6TextBox.Text = ""
            Else
                porcentagem6TextBox.Text = firma.PCT_TMP06
            End If

            If firma.PCT_TMP07 Is Nothing Or firma.PCT_TMP07 = 0 Then
                porcentagem7TextBox.Text = ""
            Else
                porcentagem7TextBox.Text = firma.PCT_TMP07
            End If

            If firma.PCT_TMP08 Is Nothing Or firma.PCT_TMP08 = 0 Then
                porcentagem8TextBox.Text = ""
            Else
                porcentagem8TextBox.Text = firma.PCT_TMP08
            End If

            If firma.PCT_TMP09 Is Nothing Or firma.PCT_TMP09 = 0 Then
                porcentagem9TextBox.Text = ""
            Else
                porcentagem9TextBox.Text = firma.PCT_TMP09
            End If

            If firma.PCT_TMP10 Is Nothing Or firma.PCT_TMP10 = 0 Then
                porcentagem10TextBox.Text = ""
            Else
                porcentagem10TextBox.Text = firma.PCT_TMP10
            End If

            If firma.PCT_TMP11 Is Nothing Or firma.PCT_TMP11 = 0 Then
                porcentagem11TextBox.Text = ""
            Else
                porcentagem11TextBox.Text = firma.PCT_TMP11
            End If

            If firma.PCT_TMP12 Is Nothing Or firma.PCT_TMP12 = 0 Then
                porcentagem12TextBox.Text = ""
            Else
                porcentagem12TextBox.Text = firma.PCT_TMP12
            End If

            If firma.PCT_TMP13 Is Nothing Or firma.PCT_TMP13 = 0 Then
                porcentagem13TextBox.Text = ""
            Else
                porcentagem13TextBox.Text = firma.PCT_TMP13
            End If

            If firma.PCT_TMP14 Is Nothing Or firma.PCT_TMP14 = 0 Then
                porcentagem14TextBox.Text = ""
            Else
                porcentagem14TextBox.Text = firma.PCT_TMP14
            End If

            If firma.PCT_TMP15 Is Nothing Or firma.PCT_TMP15 = 0 Then
                porcentagem15TextBox.Text = ""
            Else
                porcentagem15TextBox.Text = firma.PCT_TMP15
            End If

            ' These four values are written without a zero check, so a stored 0 shows as 0.
            mensagemHollerithTextBox.Text = firma.Hollerith
            anoLicencaPremioTextBox.Text = firma.AnoLicencaPremio
            diaLicencaPremioTextBox.Text = firma.DiaLicencaPremio
            faltaPermitidaTextBox.Text = firma.FaltaPermitida
            ' A missing flag unchecks the box. Otherwise IIf turns a true flag into 1 and a false
            ' one into 0. Assigning that to the Boolean Checked property converts 1 to True and 0
            ' to False.
            If firma.LancamentoAutomatico Is Nothing Then
                lancamentoAutomaticoCheckBox.Checked = False
            Else
                lancamentoAutomaticoCheckBox.Checked = IIf(firma.LancamentoAutomatico, 1, 0)
            End If

            If firma.BackupDiarioAutomatico Is Nothing Then
                backupDiarioAutomaticoCheckBox.Checked = False
            Else
                backupDiarioAutomaticoCheckBox.Checked = IIf(firma.BackupDiarioAutomatico, 1, 0)
            End If


            ' Same three-way handling as the automatic-entry flag: Nothing and false uncheck the
            ' box, true checks it.
            If firma.PeriodoMomentoExcedeFalta Is Nothing Then
                periodoMomentoExcedeFaltaCheckBox.Checked = False
            Else
                periodoMomentoExcedeFaltaCheckBox.Checked = IIf(firma.PeriodoMomentoExcedeFalta, 1, 0)
            End If

            ' A missing start value leaves the box blank; otherwise the stored value is converted
            ' to text as it is.
            If firma.DataInicioContagem Is Nothing Then
                dataInicioContagemTextBox.Text = ""
            Else
                dataInicioContagemTextBox.Text = firma.DataInicioContagem
            End If


            ' Gross and net are read from two separate fields, each tested for non-zero on its
            ' own, and each radio button is set by its own test. A record with both fields at zero
            ' leaves both buttons unchecked.
            If firma.EmpenhoBruto <> 0 Then
                brutoRadioButton.Checked = True
            Else
                brutoRadioButton.Checked = False
            End If

            If firma.EmpenhoLiquido <> 0 Then
                liquidoRadioButton.Checked = True
            Else
                liquidoRadioButton.Checked = False
            End If

            smarPorcentagemTextBox.Text = firma.SMARPorcentagem
            FolhaMensalTextBox.Text = firma.Mensal
            rescisaoTextBox.Text = firma.Rescisao
            decimoTerceiroTextBox.Text = firma.DecimoTerceiro

            cnpjSindicalTextBox.Text = firma.CNPJSindical
            ' A stored 1 checks the box; 0 or Nothing (the comparison is then not True) unchecks
            ' it.
            If firma.FeriasAutomatica <> 0 Then
                feriasAutomaticaCheckBox.Checked = True
            Else
                feriasAutomaticaCheckBox.Checked = False
            End If

            ' The box is checked only when the stored value is non-zero (the form saves 1). 0 or
            ' Nothing leaves it unchecked.
            If firma.LancamentoPeriodoPrescrito <> 0 Then
                lancamentoPeriodoPrescritoCheckBox.Checked = True
            Else
                lancamentoPeriodoPrescritoCheckBox.Checked = False
            End If

            ' Unlike the neighbouring flags tested with <> 0, this one goes through an explicit
            ' Nothing check and the IIf 1/0 conversion used for the automatic-entry flag.
            If firma.FaltaFinalSemana Is Nothing Then
                faltaFinalSemanaCheckBox.Checked = False
            Else
                faltaFinalSemanaCheckBox.Checked = IIf(firma.FaltaFinalSemana, 1, 0)
            End If

            If firma.FaltaMesCorrente <> 0 Then
                faltaMesCorrenteCheckBox.Checked = True
            Else
                faltaMesCorrenteCheckBox.Checked = False
            End If
            ' With no stored value the selection is cleared and both process boxes are disabled.
            ' With a value present, selecting it enables the number box for option 1 only
            ' (contratacao_SelectedIndexChanged). The stored number is used directly as an index and must lie
            ' within the combo's item range, or the assignment throws.
            If firma.ContApr Is Nothing Then
                contratacaoAprendizComboBox.SelectedIndex = -1
                numeroProcessoTextBox.Enabled = False
                descricaoProcessoTextBox.Enabled = False
            Else
                contratacaoAprendizComboBox.SelectedIndex = firma.ContApr
            End If

            ' The process number is loaded whether or not its box was just disabled, so a stored
            ' number stays visible but greyed out when ContApr is missing.
            numeroProcessoTextBox.Text = firma.NrProcJudApr

            ' ContEntEd has three states: missing clears the combo text, True shows Sim, and any
            ' other value shows Não.
            If firma.ContEntEd Is Nothing Then
                realizaContratacaoComboBox.Text = ""
            ElseIf firma.ContEntEd = True Then
                realizaContratacaoComboBox.Text = "Sim"
            Else
                realizaContratacaoComboBox.Text = "Não"
            End If

            CNJPEntidadeTextBox.Text = firma.NrInscEntEd

            ' A missing disability indicator clears the selection and disables both disability
            ' process boxes. Otherwise the stored value is used as the item index, except that 9
            ' is remapped to index 3. For example, 1 selects the second item and 9 selects the
            ' fourth. Any other value must fall inside the item range, or the SelectedIndex
            ' assignment throws.
            If firma.ContPCD Is Nothing Then
                indicativoContratacaoDeficienciaComboBox.SelectedIndex = -1
                numeroProcessoDeficienciaTextBox.Enabled = False
                descricaoProcessoDefienciaTextBox.Enabled = False
            Else
                If firma.ContPCD = "9" Then
                    indicativoContratacaoDeficienciaComboBox.SelectedIndex = 3
                Else
                    indicativoContratacaoDeficienciaComboBox.SelectedIndex = firma.ContPCD
                End If
            End If

            ' Loaded regardless of whether the box was disabled above, as with the apprentice
            ' process number.
            numeroProcessoDeficienciaTextBox.Text = firma.NrProcJudPCD

            ' Single-letter codes map to combo text: G to Geral, P to Própria and M to Mista. An
            ' empty code, or Nothing, which compares equal to "", clears the selection. Any other
            ' code matches no branch, so the combo keeps what it showed before the call.
            If firma.TipoPrevidencia = "G" Then
                tipoPrevidenciaComboBox.Text = "Geral"
            ElseIf firma.TipoPrevidencia = "P" Then
                tipoPrevidenciaComboBox.Text = "Própria"
            ElseIf firma.TipoPrevidencia = "M" Then
                tipoPrevidenciaComboBox.Text = "Mista"
            ElseIf firma.TipoPrevidencia = "" Then
                tipoPrevidenciaComboBox.SelectedIndex = -1
            End If


            ' FormatNumber fixes two decimals and uses the current culture's separators. For
            ' example, 20 shows as 20.00 under a culture with a dot decimal separator.
            INSSPorcentagemPatronalTextBox.Text = FormatNumber(firma.INSSPorcentagemPatronal, 2)

            ' Empty, or Nothing, which compares equal to "", clears the selection. S selects index
            ' 1, and every other non-empty value, such as N, selects index 0. The combo's items
            ' must therefore put the entry meant for S second.
            If firma.INSSIsencaoPatronal = "" Then
                INSSIsencaoPatronalComboBox.SelectedIndex = -1
            Else
                INSSIsencaoPatronalComboBox.SelectedIndex = IIf(firma.INSSIsencaoPatronal = "S", 1, 0)
            End If


            ' This field stores the full word: only Sim selects index 1. A stored S would select
            ' index 0 here, unlike the S-coded fields around it.
            If firma.INSSGeraSalarioFamiliaSEFIP = "" Then
                INSSGeraSalarioFamiliaSEFIPComboBox.SelectedIndex = -1
            Else
                INSSGeraSalarioFamiliaSEFIPComboBox.SelectedIndex = IIf(firma.INSSGeraSalarioFamiliaSEFIP = "Sim", 1, 0)
            End If

            ' P, O and N map to the three deduction texts and an empty code clears the selection.
            ' An unrecognised code leaves the combo's previous text in place.
            If firma.INSSDeduzSalarioFamilia = "P" Then
                INSSDedusSalarioFamiliaComboBox.Text = "Pessoal"
            ElseIf firma.INSSDeduzSalarioFamilia = "O" Then
                INSSDedusSalarioFamiliaComboBox.Text = "Obrigações"
            ElseIf firma.INSSDeduzSalarioFamilia = "N" Then
                INSSDedusSalarioFamiliaComboBox.Text = "Não Deduz"
            ElseIf firma.INSSDeduzSalarioFamilia = "" Then
                INSSDedusSalarioFamiliaComboBox.SelectedIndex = -1
            End If

            ' Coded with S like the patronal exemption above: S gives index 1, other non-empty
            ' values give index 0.
            If firma.INSSPatronalAdiantamento = "" Then
                INSSPatronalAdiantamentoComboBox.SelectedIndex = -1
            Else
                INSSPatronalAdiantamentoComboBox.SelectedIndex = IIf(firma.INSSPatronalAdiantamento = "S", 1, 0)
            End If

            aliquotaRATTextBox.Text = FormatNumber(firma.AliquotaRAT, 2)

            ' FAP and the adjusted RAT are passed to FormatDecimal with 4 only when present,
            ' instead of using FormatNumber. A missing value leaves the box empty rather than
            ' being formatted.
            If firma.FAP Is Nothing = False Then
                fapTextBox.Text = FormatDecimal(firma.FAP, 4)
            Else
                fapTextBox.Text = ""
            End If
            If firma.RATAjustado Is Nothing = False Then
                ratAjustadoTextBox.Text = FormatDecimal(firma.RATAjustado, 4)
            Else
                ratAjustadoTextBox.Text = ""
            End If

            ' As with the prescribed-period flag, only a stored non-zero value checks the box. 0
            ' or Nothing unchecks it.
            If firma.GerarObrigacoesPatronais <> 0 Then
                gerarObrigacoesPatronaisCheckBox.Checked = True
            Else
                gerarObrigacoesPatronaisCheckBox.Checked = False
            End If

            ' The RPPS percentages and amounts use two decimals, except the actuarial deficit
            ' value below, which keeps four.
            RPPSPorcentagemPatronalTextBox.Text = FormatNumber(firma.RPPSPorcentagemPatronal, 2)

            RPPSPatronalValorTextBox.Text = FormatNumber(firma.RPPSPatronalValor, 2)

            RPPStaxaAdministrativaTextBox.Text = FormatNumber(firma.RPPSTaxaAdministrativa, 2)

            RPPSdeficitAtuarialTextBox.Text = FormatNumber(firma.RPPSDeficitAtuarial, 2)

            ' Four decimals here: 1.5 shows as 1.5000 under a culture with a dot separator.
            RPPSdeficitAtuarialValorTextBox.Text = FormatNumber(firma.RPPSDeficitAtuarialValor, 4)

            If firma.RPPSDeduzSalarioFamilia = "P" Then
                RPPSDeduzSalarioFamiliaComboBox.Text = "Pessoal"
            ElseIf firma.RPPSDeduzSalarioFamilia = "O" Then
                RPPSDeduzSalarioFamiliaComboBox.Text = "Obrigações"
            ElseIf firma.RPPSDeduzSalarioFamilia = "N" Then
                RPPSDeduzSalarioFamiliaComboBox.Text = "Não Deduz"
            ElseIf firma.RPPSDeduzSalarioFamilia = "" Then
                RPPSDeduzSalarioFamiliaComboBox.SelectedIndex = -1
            End If

            ' Maternity deduction uses the same P/O/N codes as the salary-family deduction, with
            ' the same fallthrough for unrecognised codes.
            If firma.RPPSDeduzSalarioMaternidade = "P" Then
                RPPSDeduzSalarioMaternidadeComboBox.Text = "Pessoal"
            ElseIf firma.RPPSDeduzSalarioMaternidade = "O" Then
                RPPSDeduzSalarioMaternidadeComboBox.Text = "Obrigações"
            ElseIf firma.RPPSDeduzSalarioMaternidade = "N" Then
                RPPSDeduzSalarioMaternidadeComboBox.Text = "Não Deduz"
            ElseIf firma.RPPSDeduzSalarioMaternidade = "" Then
                RPPSDeduzSalarioMaternidadeComboBox.SelectedIndex = -1
            End If

            ' The RPPS exemption and FGTS combos use S, like their INSS counterparts, so any other
            ' non-empty value selects index 0.
            If firma.RPPSInsencaoPatronal = "" Then
                RPPSInsencaoPatronalComboBox.SelectedIndex = -1
            Else
                RPPSInsencaoPatronalComboBox.SelectedIndex = IIf(firma.RPPSInsencaoPatronal = "S", 1, 0)
            End If


            If firma.RPPSRecolherFGTS = "" Then
                RPPSrecolherFGTSComboBox.SelectedIndex = -1
            Else
                RPPSrecolherFGTSComboBox.SelectedIndex = IIf(firma.RPPSRecolherFGTS = "S", 1, 0)
            End If

            If firma.RPPSSalarioFamilia Is Nothing Then
                RPPSsalarioFamiliaTextBox.Text = ""
            Else
                RPPSsalarioFamiliaTextBox.Text = firma.RPPSSalarioFamilia
            End If

            ' The maternity calculation and its extension store Sim rather than S, so they are
            ' matched against the full word.
            If firma.RPPSCalculaMaternidade = "" Then
                RPPScalculaMaternidadeComboBox.SelectedIndex = -1
            Else
                RPPScalculaMaternidadeComboBox.SelectedIndex = IIf(firma.RPPSCalculaMaternidade = "Sim", 1, 0)
            End If

            If firma.ProrrogacaoMaternidade = "" Then
                calculaProrrogSalMaternidadeComboBox.SelectedIndex = -1
            Else
                calculaProrrogSalMaternidadeComboBox.SelectedIndex = IIf(firma.ProrrogacaoMaternidade = "Sim", 1, 0)
            End If

            If firma.RPPSPatronalAdiantamento = "" Then
                RPPSPatronalAdiantamentoComboBox.SelectedIndex = -1
            Else
                RPPSPatronalAdiantamentoComboBox.SelectedIndex = IIf(firma.RPPSPatronalAdiantamento = "S", 1, 0)
            End If


            If firma.RPPSBaseApenasIncidente <> 0 Then
                RPPSBaseApenasIncidenteCheckBox.Checked = True
            Else
                RPPSBaseApenasIncidenteCheckBox.Checked = False
            End If


            ' Checked only for exactly 1. Unlike the <> 0 tests above, a stored 2 or -1 leaves
            ' this box unchecked.
            If firma.ObrigacaoPatronal = 1 Then
                obgPatronalCheckBox.CheckState = CheckState.Checked
            Else
                obgPatronalCheckBox.CheckState = CheckState.Unchecked
            End If


            ' Same exact-1 test as the patronal-obligation flag.
            If firma.Adiantamento13 = 1 Then
                adiantamentoCheckBox.CheckState = CheckState.Checked
            Else
                adiantamentoCheckBox.CheckState = CheckState.Unchecked
            End If

            ' Compared with True, so both False and a missing value fall to the unchecked branch.
            If firma.ApenasIRRF13ad = True Then
                deduzirApenasImpostoCheckBox.CheckState = CheckState.Checked
            Else
                deduzirApenasImpostoCheckBox.CheckState = CheckState.Unchecked
            End If

            ' A missing closing month clears the combo text; otherwise the value is shown as its
            ' text form.
            If firma.MesFechamento13 Is Nothing Then
                mesFechamentoComboBox.Text = ""
            Else
                mesFechamentoComboBox.Text = firma.MesFechamento13
            End If

            quinquenioTextBox.Text = FormatNumber(firma.QuinquenioPercentual, 2)

            ' Checked only for -1, the integer form of True in VB. A stored 1 leaves this box
            ' unchecked, the opposite of the exact-1 flags above.
            If firma.QuinquenioPosterior = -1 Then
                quinquenioPosteriorCheckBox.CheckState = CheckState.Checked

            Else
                quinquenioPosteriorCheckBox.CheckState = CheckState.Unchecked

            End If
            ' Same -1 rule as the quinquênio flag, so a stored 1 also unchecks this box.
            If firma.FaixaPosterior = -1 Then
                faixaPosteriorCheckBox.CheckState = CheckState.Checked
            Else
                faixaPosteriorCheckBox.CheckState = CheckState.Unchecked

            End If

            ' IsNothing covers the missing case; any present value is written as text.
            If IsNothing(firma.LotacaoTributaria) = False Then
                lotacaoTributariaTextBox.Text = firma.LotacaoTributaria
            Else
                lotacaoTributariaTextBox.Text = ""
            End If

            codigoFPASTextBox.Text = firma.CodigoFPAS
            ' Zero or missing shows blank, like the codes near the top of the method, while the
            ' FPAS code above it is copied unguarded.
            If firma.CodigoTerceiro Is Nothing Or firma.CodigoTerceiro = 0 Then
                codigoFPASTerceirosTextBox.Text = ""
            Else
                codigoFPASTerceirosTextBox.Text = firma.CodigoTerceiro
            End If

            ' The FPAS percentage keeps three decimals: 2.5 shows as 2.500 with a dot separator.
            pescentucalFPASTextBox.Text = FormatNumber(firma.PorcentagemFPAS, 3)

            codigoEstabelecimentoTextBox.Text = firma.CodEstabelecimento

            ' Compared with True, so only a true value checks the box.
            If firma.DiferencaComplementar = True Then
                DiferencaTetoComplementarCheck.CheckState = CheckState.Checked
            Else
                DiferencaTetoComplementarCheck.CheckState = CheckState.Unchecked
            End If

            ' Both complementary values are passed to FormatDecimal with 2.
            PatronalComplementarTextBox.Text = FormatDecimal(firma.PatronalComplementar, 2)
            FuncionalComplementarTextBox.Text = FormatDecimal(firma.FuncionalComplementar, 2)
            ' A missing value shows blank. Otherwise IIf returns the value as an Object, and its
            ' text form is shown.
            DataComplementarTextBox.Text = IIf(firma.DataComplementar Is Nothing, "", firma.DataComplementar)

        End If

    End Sub

#End Region

End Class

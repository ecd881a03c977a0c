' Turns the item screen's controls into an Item object and runs its record buttons and lookup
' fields. AlimentaObjeto maps each text box, combo box and check box to an Item property, turning
' combo captions into short codes. GravaItemBaseCalculo picks delete, insert or update for the
' item's base-calculation row from a row count and the parameter text. The navigation, search,
' cancel and delete handlers fetch an Item through ItemBusiness and pass it to Carregar to refill
' the screen. The classification and nature fields each pair a digits-only key filter, an
' Enter-key search dialog and a text-changed description lookup.
Imports Business
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors.Controls

Partial Public Class ItemForm
    Inherits Form

#Region "Métodos Particulares"

    ''' <summary>
    ''' Método que grava registros da base de cálculo
    ''' </summary>
    Sub GravaItemBaseCalculo()
        Try
            Dim Flag As Boolean

            ' The parameter text is lowercased in place before the branch below reads it, so a
            ' value typed as "ABC" is kept as "abc".
            If parametroBaseCalculoTextBox.Text <> "" Then
                parametroBaseCalculoTextBox.Text = LCase(parametroBaseCalculoTextBox.Text)
            End If

            ' The number of base-calculation rows already stored for this item code decides which
            ' of the three branches runs.
            Dim cont As Integer = New ItemBaseCalculoBusiness().VerificaItemBaseCalculo(codigoTextBox.Text)

            ' A row exists but the parameter is blank or only spaces (Trim), so the stored row is
            ' removed. For example, cont = 1 and text "  " leads to Delete.
            If cont > 0 And Trim(parametroBaseCalculoTextBox.Text) = "" Then

                Flag = New ItemBaseCalculoBusiness().Delete(codigoTextBox.Text)
                If Flag = False Then
                    MsgBox("Erro ao Delete Item Base Calculo!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

            ElseIf cont = 0 And Trim(parametroBaseCalculoTextBox.Text) <> "" Then

                ' There is no row yet and the parameter has text, so the form's itemBaseCalculo
                ' value is inserted as it stands.
                Flag = New ItemBaseCalculoBusiness().Insert(itemBaseCalculo)
                If Flag = False Then
                    MsgBox("Erro ao salvar Item Base Calculo!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

            ElseIf cont > 0 Then

                ' This branch is reached only when cont > 0 and the parameter is not blank,
                ' because the blank case took the first branch. When cont = 0 and the parameter is
                ' blank, no branch matches and nothing is written.
                Flag = New ItemBaseCalculoBusiness().Update(itemBaseCalculo)
                If Flag = False Then
                    MsgBox("Erro ao salvar Item Base Calculo!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Método que alimenta o objeto com os dados da tela
    ''' </summary>
    Function AlimentaObjeto() As Item
        ' A new Item is built on every call from the current control values only. A property whose
        ' combo caption matches none of the listed texts keeps whatever a new Item starts with.
        Dim item As New Item

        item.Codigo = codigoTextBox.Text
        item.Prioridade = Convert.ToInt32(prioridadeNumericUpDown.Value)
        item.DESDET = descricaoTextBox.Text
        item.DESRES = resumoHolerithTextBox.Text
        ' Natureza stores the combo's position rather than its text, so it is -1 when nothing is
        ' selected.
        item.Natureza = naturezaComboBox.SelectedIndex
        item.CODTAB = classificacaoTextBox.Text
        item.NatRubr = naturezaTextBox.Text
        ' An empty verba type becomes Nothing rather than an empty string.
        If tipoVerbaTextBox.Text = "" Then
            item.TipoVerba = Nothing
        Else
            item.TipoVerba = tipoVerbaTextBox.Text
        End If

        ' Ativo takes the CheckState value itself, unlike the flags below, which compare against
        ' Checked.
        item.Ativo = ativoCheckBox.CheckState
        ' An unchecked box gives Nothing. A checked or indeterminate box gives its CheckState
        ' value.
        If geraAudespCheckBox.CheckState = CheckState.Unchecked Then
            item.GeraAudesp = Nothing
        Else
            item.GeraAudesp = geraAudespCheckBox.CheckState
        End If

        ' The captions must match exactly. Any other text leaves LANC unassigned.
        If lancamentoComboBox.Text = "Fixo" Then
            item.LANC = "F"
        ElseIf lancamentoComboBox.Text = "Horas" Then
            item.LANC = "H"
        ElseIf lancamentoComboBox.Text = "Valores" Then
            item.LANC = "V"
        End If

        If itemComboBox.Text = "Direto" Then
            item.Geral = "D"
        ElseIf itemComboBox.Text = "Variável" Then
            item.Geral = "V"
        End If

        ' ANIV_CALC becomes "" only when nothing is selected. Typed text that matches neither
        ' caption while an entry is selected leaves it unassigned.
        If calculaComboBox.Text = "Sim" Then
            item.ANIV_CALC = "S"
        ElseIf calculaComboBox.Text = "Não" Then
            item.ANIV_CALC = "N"
        ElseIf calculaComboBox.SelectedIndex = -1 Then
            item.ANIV_CALC = ""
        End If

        ' The month option is stored as "1" or "2" from the caption prefix, or Nothing when
        ' nothing is selected.
        If mesAniversarioComboBox.Text = "01 - Mês Corrente" Then
            item.OPCAO13 = "1"
        ElseIf mesAniversarioComboBox.Text = "02 - Mês Posterior" Then
            item.OPCAO13 = "2"
        ElseIf mesAniversarioComboBox.SelectedIndex = -1 Then
            item.OPCAO13 = Nothing
        End If

        ' Each of the three vinculo fields stores 0 when empty. Otherwise the text is assigned
        ' directly to the property.
        If anivVinculo01TextBox.Text = "" Then
            item.ANIV_VINCULO_01 = 0
        Else
            item.ANIV_VINCULO_01 = anivVinculo01TextBox.Text
        End If

        If anivVinculo02TextBox.Text = "" Then
            item.ANIV_VINCULO_02 = 0
        Else
            item.ANIV_VINCULO_02 = anivVinculo02TextBox.Text
        End If

        If anivVinculo03TextBox.Text = "" Then
            item.ANIV_VINCULO_03 = 0
        Else
            item.ANIV_VINCULO_03 = anivVinculo03TextBox.Text
        End If

        ' In this and every check-box block below, only CheckState.Checked counts as true. An
        ' Indeterminate box is stored the same way as an unchecked one.
        If naoPagaProAnoAdmCheckBox.CheckState = CheckState.Checked Then
            item.Admissao = True
        Else
            item.Admissao = False
        End If


        '=========================================Aba 7 Calculos ==========================================================================================================

        If janCalAniJanFevCheckBox.CheckState = CheckState.Checked Then
            item.Jan_Fev = True
        Else
            item.Jan_Fev = False
        End If

        If quantMesesAteMesAniCheckBox.CheckState = CheckState.Checked Then
            item.Horas_Mes13 = True
        Else
            item.Horas_Mes13 = False
        End If

        If novCalcAniNovDezCheckBox.CheckState = CheckState.Checked Then
            item.Nov_Dez = True
        Else
            item.Nov_Dez = False
        End If

        If valItemIntCheckBox.CheckState = CheckState.Checked Then
            item.ValorIntegral = True
        Else
            item.ValorIntegral = False
        End If

        If oculHolWebCheckBox.CheckState = CheckState.Checked Then
            item.OcultoHollerith = True
        Else
            item.OcultoHollerith = False
        End If

        If naoCalLincMatCheckBox.CheckState = CheckState.Checked Then
            item.CalculaLicencaMaternidade = True
        Else
            item.CalculaLicencaMaternidade = False
        End If
        If naoUnifLincMaterCheckBox.CheckState = CheckState.Checked Then
            item.UnificaLicencaMaternidade = True
        Else
            item.UnificaLicencaMaternidade = False
        End If

        If propTempServicoCheckBox.CheckState = CheckState.Checked Then
            item.Propts = True
        Else
            item.Propts = False
        End If

        If naoCalAuxDoencaCheckBox.CheckState = CheckState.Checked Then
            item.CalculaAuxilioDoenca = True
        Else
            item.CalculaAuxilioDoenca = False
        End If
        If naoUnificaAuxDoencaCheckBox.CheckState = CheckState.Checked Then
            item.UnificaAuxilioDoenca = True
        Else
            item.UnificaAuxilioDoenca = False
        End If

        If calcuAuxDoeSomAcidTraCheckBox.CheckState = CheckState.Checked Then
            item.AuxDoencaAcidTrabalho = True
        Else
            item.AuxDoencaAcidTrabalho = False
        End If

        If portTranTotalMesCheckBox.CheckState = CheckState.Checked Then
            item.Transparencia = True
        Else
            item.Transparencia = False
        End If

        If portTranpTotalBrutoLiquidoCheckBox.CheckState = CheckState.Checked Then
            item.TransparenciaBruto = True
        Else
            item.TransparenciaBruto = False
        End If

        If margConsignavelDVDCheckBox.CheckState = CheckState.Checked Then
            item.MargemCons = True
        Else
            item.MargemCons = False
        End If
        If margConsigCompulsorioDVDCheckBox.CheckState = CheckState.Checked Then
            item.MargemComp = True
        Else
            item.MargemComp = False
        End If

        If atuarialCheckBox.CheckState = CheckState.Checked Then
            item.Atuarial = True
        Else
            item.Atuarial = False
        End If

        '============================  aba 2 Contábeis===================================================================================================

        If recalBasePrevidenciaCheckBox.CheckState = CheckState.Checked Then
            item.RecalcularBP = True
        Else
            item.RecalcularBP = False
        End If

        If recalFinalCalculoCheckBox.CheckState = CheckState.Checked Then
            item.Recalcular = True
        Else
            item.Recalcular = False
        End If


        ' Siope is stored as 1 or 0, while most of its neighbours are Boolean.
        If siopeRemuneracaoCheckBox.CheckState = CheckState.Checked Then
            item.Siope = 1
        Else
            item.Siope = 0
        End If

        If siopeVencimentoCheckBox.CheckState = CheckState.Checked Then
            item.SalarioBase = True
        Else
            item.SalarioBase = False
        End If

        If calcuPropDiasTrabCheckBox.CheckState = CheckState.Checked Then
            item.ProporcionalFeriasLicencaPremio = True
        Else
            item.ProporcionalFeriasLicencaPremio = False
        End If

        If IncorporarSBCheckBox.CheckState = CheckState.Checked Then
            item.IncorporarSB = True
        Else
            item.IncorporarSB = False
        End If
        If naoCalcula12CheckBox.CheckState = CheckState.Checked Then
            item.NaoCalcula12 = True
        Else
            item.NaoCalcula12 = False
        End If
        If itemPensaoCheckBox.CheckState = CheckState.Checked Then
            item.ItemPensao = True
        Else
            item.ItemPensao = False
        End If


        'incidencias

        If inssComboBox.Text = "Sim" Then
            ' Each incidence combo stores "S" only for the exact caption "Sim". Any other text,
            ' including an empty box, becomes "N".
            item.INCINSS = "S"
        Else
            item.INCINSS = "N"
        End If


        If rppsComboBox.Text = "Sim" Then
            item.Incrpps = "S"
        Else
            item.Incrpps = "N"
        End If


        If fgtsComboBox.Text = "Sim" Then
            item.INCFGTS = "S"
        Else
            item.INCFGTS = "N"
        End If

        If irrfComboBox.Text = "Sim" Then
            item.INCIRRF = "S"
        Else
            item.INCIRRF = "N"
        End If

        ' The ceiling option is stored one-based, so index 0 becomes 1 and index 2 becomes 3. No
        ' selection gives Nothing.
        If tetoConstitucionalComboBox.SelectedIndex = -1 Then
            item.TetoConstitucional = Nothing
        Else
            item.TetoConstitucional = tetoConstitucionalComboBox.SelectedIndex + 1
        End If

        item.REMUN = raisTextBox.Text

        ' RECEITA has three outcomes: "S", "N", or "0" when the combo shows neither caption.
        If lancamentoReceitaOrcamenComboBox.Text = "Sim" Then
            item.RECEITA = "S"
        ElseIf lancamentoReceitaOrcamenComboBox.Text = "Não" Then
            item.RECEITA = "N"
        Else
            item.RECEITA = "0"
        End If

        ' Rescisao holds the string "Sim" or Nothing, not a Boolean.
        If rescisaoCheckBox.CheckState = CheckState.Checked Then
            item.Rescisao = "Sim"
        Else
            item.Rescisao = Nothing
        End If


        If contribuicaoSindicalLaboralCheckBox.CheckState = CheckState.Checked Then
            item.CodIncSIND = True
        Else
            item.CodIncSIND = False
        End If

        ' Unlike the other incidence combos, PIS/PASEP keeps a third state: "" when neither
        ' caption is shown.
        If codIncPisPasepComboBox.Text = "Sim" Then
            item.codIncPisPasep = "S"
        ElseIf codIncPisPasepComboBox.Text = "Não" Then
            item.codIncPisPasep = "N"
        Else
            item.codIncPisPasep = ""
        End If

        ' The letter before the dash in the caption is stored. For example, "U - Último Salário"
        ' becomes "U". Text that matches no caption leaves Variavel unassigned.
        If decimoTerceiroComboBox.Text = "H - Horas Média (Ano Corrente)" Then
            item.Variavel = "H"
        ElseIf decimoTerceiroComboBox.Text = "V - Valores Médio" Then
            item.Variavel = "V"
        ElseIf decimoTerceiroComboBox.Text = "C - Valor Seco" Then
            item.Variavel = "C"
        ElseIf decimoTerceiroComboBox.Text = "U - Último Salário" Then
            item.Variavel = "U"
        ElseIf decimoTerceiroComboBox.Text = "P - Proporcional" Then
            item.Variavel = "P"
        ElseIf decimoTerceiroComboBox.Text = "A - Atual/Proporcional" Then
            item.Variavel = "A"
        ElseIf decimoTerceiroComboBox.Text = "M - Maternidade" Then
            item.Variavel = "M"
        ElseIf decimoTerceiroComboBox.Text = "B - Substituição" Then
            item.Variavel = "B"
        ElseIf decimoTerceiroComboBox.Text = "S - Sim" Then
            item.Variavel = "S"
        ElseIf decimoTerceiroComboBox.Text = "N - Não" Then
            item.Variavel = "N"
        ElseIf decimoTerceiroComboBox.Text = "F - Horas Média * Faixa Salarial" Then
            item.Variavel = "F"
        End If

        ' Vacation averages use their own caption set. "A - Atual/Proporcional" and "P -
        ' Atual/Proporcional (Período Aquisitivo)" are separate codes, and "" is stored only when
        ' nothing is selected.
        If feriasComboBox.Text = "V - Valores Médio (Período Aquisitivo)" Then
            item.VariavelFerias = "V"
        ElseIf feriasComboBox.Text = "H - Horas Média (Período Aquisitivo)" Then
            item.VariavelFerias = "H"
        ElseIf feriasComboBox.Text = "M - Média 6 meses" Then
            item.VariavelFerias = "M"
        ElseIf feriasComboBox.Text = "A - Atual/Proporcional" Then
            item.VariavelFerias = "A"
        ElseIf feriasComboBox.Text = "F - Horas Média * Faixa Salarial" Then
            item.VariavelFerias = "F"
        ElseIf feriasComboBox.Text = "1 - Horas Média (Últimos 12 meses)" Then
            item.VariavelFerias = "1"
        ElseIf feriasComboBox.Text = "N - Não" Then
            item.VariavelFerias = "N"
        ElseIf feriasComboBox.Text = "P - Atual/Proporcional (Período Aquisitivo)" Then
            item.VariavelFerias = "P"
        ElseIf feriasComboBox.SelectedIndex = -1 Then
            item.VariavelFerias = ""
        End If

        ' Licence-premium averages use the same scheme as vacations but have no "F" option.
        If licencaPremioComboBox.Text = "V - Valores Médio" Then
            item.VariavelLP = "V"
        ElseIf licencaPremioComboBox.Text = "H - Horas Média (Período Aquisitivo)" Then
            item.VariavelLP = "H"
        ElseIf licencaPremioComboBox.Text = "M - Média 6 meses" Then
            item.VariavelLP = "M"
        ElseIf licencaPremioComboBox.Text = "A - Atual/Proporcional" Then
            item.VariavelLP = "A"
        ElseIf licencaPremioComboBox.Text = "1 - Horas Média (Últimos 12 meses)" Then
            item.VariavelLP = "1"
        ElseIf licencaPremioComboBox.Text = "N - Não" Then
            item.VariavelLP = "N"
        ElseIf licencaPremioComboBox.Text = "P - Atual/Proporcional (Período Aquisitivo)" Then
            item.VariavelLP = "P"
        ElseIf licencaPremioComboBox.SelectedIndex = -1 Then
            item.VariavelLP = ""
        End If

        ' Both fields store the raw combo text with no translation.
        item.SalarioMaternidade = licencaMaternidadeComboBox.Text
        item.CALC_AFASTADO = rescisaoComboBox.Text


        ' These three base-calculation flags are stored as 1 or 0, while BaseCargoEfetivo below is
        ' Boolean.
        If calcularPropDiasTrabaCheckBox.CheckState = CheckState.Checked Then
            item.Proporcional = 1
        Else
            item.Proporcional = 0
        End If

        If baseCalculoNuncaMenorSalMinCheckBox.CheckState = CheckState.Checked Then
            item.BaseSalarioMinimo = 1
        Else
            item.BaseSalarioMinimo = 0
        End If

        If baseCalCompeAnteriorCheckBox.CheckState = CheckState.Checked Then
            item.BaseAnterior = 1
        Else
            item.BaseAnterior = 0
        End If


        If baseSalRefCarEfetivoCheckBox.CheckState = CheckState.Checked Then
            item.BaseCargoEfetivo = True
        Else
            item.BaseCargoEfetivo = False
        End If


        If empenhoComboBox.Text = "Sim" Then
            item.BREMUN = "S"
        Else
            item.BREMUN = "N"
        End If

        ' An empty cancel-empenho choice becomes Nothing. Otherwise the caption text is stored as
        ' it is.
        If cancelarEmpenhoComboBox.Text <> "" Then
            item.CancelaEmpenho = cancelarEmpenhoComboBox.Text
        Else
            item.CancelaEmpenho = Nothing
        End If


        ' Both "nothing selected" and the first entry store 0, so the two cannot be told apart
        ' afterwards.
        If comprovanteRendimentoComboBox.SelectedIndex = -1 Then
            item.CLASSIFICA = 0
        Else
            item.CLASSIFICA = comprovanteRendimentoComboBox.SelectedIndex
        End If


        ' Line breaks are removed without a separator, so "abc" CRLF "def" is stored as "abcdef".
        item.Observacao = observacaoTextBox.Text.Replace(vbCr, "").Replace(vbLf, "")
        item.eConsignadoBanco = codigoBancoTextBox.Text
        Return item
    End Function

    ''' <summary>
    ''' Sets TabFlag when any incidence field is not at its "no" value. It then shows a notice and
    ''' moves TabPrincipal to another tab. It returns nothing, so a caller learns the outcome only
    ''' from what the user sees.
    ''' </summary>
    Sub VerificaCodTab19()

        Dim TabFlag As String = ""

        If inssComboBox.Text = "Sim" Then
            TabFlag = "S"
        End If


        If rppsComboBox.Text = "Sim" Then
            TabFlag = "S"
        End If


        If fgtsComboBox.Text = "Sim" Then
            TabFlag = "S"
        End If

        If irrfComboBox.Text = "Sim" Then
            TabFlag = "S"
        End If

        ' Any RAIS text other than exactly "N", an empty box included, sets the flag.
        If raisTextBox.Text <> "N" Then
            TabFlag = "S"
        End If

        ' Any ceiling selection other than index 1, including no selection (-1), sets the flag.
        If Not tetoConstitucionalComboBox.SelectedIndex = 1 Then
            TabFlag = "S"

        End If

        If decimoTerceiroComboBox.Text <> "N - Não" Then
            TabFlag = "S"
        End If

        If feriasComboBox.Text <> "N - Não" Then
            TabFlag = "S"
        End If

        ' For licence premium, the flag is set only when nothing is selected and the text is not
        ' "N - Não". A selected entry never sets it here.
        If licencaPremioComboBox.Text <> "N - Não" And licencaPremioComboBox.SelectedIndex = -1 Then
            TabFlag = "S"
        End If

        If TabFlag = "S" Then
            MsgBox("Para itens com classificação 19, é necessário que todas os campos da aba incidências estejam não.", MsgBoxStyle.Information)
            ' The target tab is counted back from the end. With 10 tabs this selects index 3, so
            ' adding or removing tabs changes which one opens.
            TabPrincipal.SelectTab(TabPrincipal.TabCount - 7)
            Exit Sub
        Else

        End If

    End Sub


#End Region

#Region "Eventos dos Botões"

    Private Sub excluirButton_Click(sender As Object, e As EventArgs) Handles excluirButton.Click

        Dim flag As Boolean
        Dim CalcMenFlag As Integer
        Dim Calc13Flag As Integer
        Dim CalcResFlag As Integer

        'Verifica se existe o item a excluir e se não é de sistema.
        If codigoTextBox.Text = "" Or descricaoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        ElseIf ItemSistema = True Then
            MsgBox("Não é permitido a exclusão de item do sistema.", MsgBoxStyle.Information)
        Else
            If MsgBox("Tem certeza que deseja excluir o item " & codigoTextBox.Text & " - " & descricaoTextBox.Text & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                'verifica se existe o calculo mensal para o item deletado
                CalcMenFlag = New ItemBusiness().VerificaCalculoMensalItem(codigoTextBox.Text, False, 0)
                ' Together with the monthly check just above, these count existing 13th-salary and
                ' termination calculations for the code. Any count above zero stops the delete
                ' before anything is removed.
                Calc13Flag = New ItemBusiness().VerificaCalculo13Item(codigoTextBox.Text, False, 0)
                CalcResFlag = New ItemBusiness().VerificaCalculoRescisaoItem(codigoTextBox.Text, False, 0)

                If CalcMenFlag > 0 Or Calc13Flag > 0 Or CalcResFlag > 0 Then
                    MsgBox("Existe cálculo para o item: " & codigoTextBox.Text & " - " & descricaoTextBox.Text & ", portanto não pode ser excluído!", MsgBoxStyle.Information)
                    Exit Sub
                End If

                flag = New ItemBusiness().Delete(codigoTextBox.Text)

                If flag = False Then
                    MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' No local is declared here, so the form-level item is replaced by the first
                ' record, which is then shown.
                item = New ItemBusiness().GetFirst

                Carregar(item)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click

        Dim Conta As Integer
        Dim tFlag As Boolean

        ' In new-record mode, a count of zero means the Item was never saved. Any sub-element rows
        ' already created under this code are then removed through DeleteCancelar, and the screen
        ' falls back to the first record.
        If operacao = EnumHelper.OperacaoNet.Novo Then

            Conta = New ItemBusiness().ContarItem(codigoTextBox.Text)
            If Conta = 0 Then
                tFlag = New ItemSubElementoBusiness().DeleteCancelar(codigoTextBox.Text)
                If tFlag = False Then
                    MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
            item = New ItemBusiness().GetFirst
        Else
            ' In other modes the record is re-read from storage, which discards unsaved edits on
            ' screen.
            item = New ItemBusiness().GetItem(codigoTextBox.Text)
        End If

        Carregar(item)
        Trava(EnumHelper.Botoes.Inicio)

        ' -1 is cast into OperacaoNet to mark that no operation is in progress.
        operacao = CType(-1, EnumHelper.OperacaoNet)
        ' Setting Parent puts these tab pages back into TabPrincipal and enables them again after
        ' an edit session.
        baseCalculoPage.Parent = Me.TabPrincipal
        baseCalculoPage.Enabled = True
        contabilizacaoTabPage.Parent = Me.TabPrincipal
        contabilizacaoTabPage.Enabled = True

    End Sub

    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click
        Dim pesquisaItemForm As New PesquisaItemForm()
        Dim resultado As DialogResult = pesquisaItemForm.ShowDialog()

        ' A Codigo of Nothing means no item was chosen. The dialog result itself is not checked.
        If Not pesquisaItemForm.Codigo Is Nothing Then
            item = New ItemBusiness().GetItem(pesquisaItemForm.Codigo)
            Carregar(item)
        End If
        pesquisaItemForm.Dispose()
    End Sub

    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        ' The whole form is disabled while the print flyout popup is shown.
        Me.Enabled = False
        principalFlyoutPanel.FlyoutPanel.ShowPopup()
        imprimirToolStrip.Focus()
    End Sub

    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        ' A local Item is declared here, so this handler does not assign the form-level item. Only
        ' Carregar receives the record.
        Dim item As Item

        item = New ItemBusiness().GetFirst()
        Carregar(item)
    End Sub

    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text <> "" Then

            Dim item As Item = New ItemBusiness().GetPrevious(codigoTextBox.Text)
            ' GetPrevious and GetNext give Nothing at the ends of the list, and in that case the
            ' current screen is left unchanged.
            If Not item Is Nothing Then
                Carregar(item)
            End If
        End If
    End Sub

    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text <> "" Then

            Dim item As Item = New ItemBusiness().GetNext(codigoTextBox.Text)
            If Not item Is Nothing Then
                Carregar(item)
            End If
        End If
    End Sub

    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        Dim item As Item

        ' Unlike previous and next, the result is passed to Carregar without a Nothing check.
        item = New ItemBusiness().Getlast()
        Carregar(item)
    End Sub

#End Region

#Region "Outros eventos"

    Private Sub classificacaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles classificacaoTextBox.TextChanged
        ' The description is looked up again on every text change, which includes each keystroke
        ' and each value set in code.
        descricaoClassificacaoTextBox.Text = New CodigoTabelaBusiness().GetNome(classificacaoTextBox.Text)
    End Sub

    Private Sub classificacaoButton_Click(sender As Object, e As EventArgs) Handles classificacaoButton.Click


        Dim pesquisaTabelaForm As New PesquisaCodigoTabelaForm()
        Dim resultado As DialogResult = pesquisaTabelaForm.ShowDialog()


        ' The search result is assigned even if the dialog was closed without a choice. The
        ' assignment fires TextChanged, which refreshes the description.
        classificacaoTextBox.Text = pesquisaTabelaForm.codigo
        pesquisaTabelaForm.Dispose()
    End Sub

    Private Sub classificacaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles classificacaoTextBox.KeyDown
        ' Enter on an empty field opens the search dialog instead of moving on.
        If e.KeyCode = Keys.Enter Then
            If classificacaoTextBox.Text = "" Then
                Dim pesquisaTabelaForm As New PesquisaCodigoTabelaForm()
                Dim resultado As DialogResult = pesquisaTabelaForm.ShowDialog()
                classificacaoTextBox.Text = pesquisaTabelaForm.codigo
                pesquisaTabelaForm.Dispose()
            End If
        End If

        ' This runs after any search. If the field is still empty, focus stays on it; otherwise it
        ' moves to the nature field.
        If e.KeyCode = Keys.Enter Then
            If classificacaoTextBox.Text = "" Then
                classificacaoTextBox.Focus()
            Else
                naturezaTextBox.Focus()
            End If
        End If
    End Sub

    Private Sub classificacaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles classificacaoTextBox.KeyPress
        Dim keyAscii As Short = Asc(e.KeyChar)
        ' Utils.SoNumeros returns 0 for a rejected key. Setting Handled then stops that character
        ' from reaching the text box.
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub naturezaTextBox_TextChanged(sender As Object, e As EventArgs) Handles naturezaTextBox.TextChanged
        ' Like the classification field, each text change looks up the matching description, here
        ' through Tabela03Business.
        descricaoNaturezaTextBox.Text = New Tabela03Business().GetNome(naturezaTextBox.Text)
    End Sub

    Private Sub naturezaButton_Click(sender As Object, e As EventArgs) Handles naturezaButton.Click
        Dim pesquisaTabela03Form As New PesquisaTabela03Form()
        Dim resultado As DialogResult = pesquisaTabela03Form.ShowDialog()

        ' The chosen code is copied even when the dialog is cancelled, and the copy triggers the
        ' description lookup.
        naturezaTextBox.Text = pesquisaTabela03Form.codigo
        pesquisaTabela03Form.Dispose()
    End Sub

    Private Sub naturezaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles naturezaTextBox.KeyDown
        ' Enter on an empty nature field opens the search first. Once a code is present, focus
        ' moves to the verba type field.
        If e.KeyCode = Keys.Enter Then
            If naturezaTextBox.Text = "" Then
                Dim pesquisaTabela03Form As New PesquisaTabela03Form()
                Dim resultado As DialogResult = pesquisaTabela03Form.ShowDialog()
                naturezaTextBox.Text = pesquisaTabela03Form.codigo
                pesquisaTabela03Form.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            If naturezaTextBox.Text = "" Then
                naturezaTextBox.Focus()
            Else
                tipoVerbaTextBox.Focus()
            End If
        End If

    End Sub

    Private Sub naturezaTextBox_KeyPress(ByVal sender As Object, _
   ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles naturezaTextBox.KeyPress
        Dim keyAscii As Short = Asc(e.KeyChar)
        ' A key is rejected when SoNumeros returns 0, using the same filter as the classification
        ' field.
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub


#End Region

End Class

' Switches the item form between browsing and editing, and copies a stored item into its controls.
' Trava passes the toolbar state to Utils.Trava, hides the eight principalFrame panels while
' editing, and uses the shared operacao field to decide whether the code box can be typed in. It
' always ends by calling TravaitemSistema. TravaitemSistema reads the ItemSistema flag, which
' Carregar takes from the loaded item and Limpar resets to False, and disables most classification
' and calculation controls for a built-in item. Carregar starts with Limpar, fills every control
' and grid, and then reapplies that lock.
Imports System.Windows.Forms
Imports DevExpress.Utils.UI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Mask
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class ItemForm
    Inherits System.Windows.Forms.Form

#Region "Novo / Alterar / Excluir"

    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        ' Utils.Trava receives the toolbar, the requested button state and principalFrame. The
        ' eight sub-frames are then made visible in every state, so only the Editar branch below
        ' hides them.
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)
        principalFrame1.Visible = True
        principalFrame2.Visible = True
        principalFrame3.Visible = True
        principalFrame4.Visible = True
        principalFrame5.Visible = True
        principalFrame6.Visible = True
        principalFrame7.Visible = True
        principalFrame8.Visible = True

        ' In edit mode the sub-frames are hidden. The code box stays typeable only for a new item.
        ' Under Alteracao it becomes read-only and greyed, so the key of an existing item cannot
        ' be changed. Any other operacao value leaves the code box as it was.
        If botoes = EnumHelper.Botoes.Editar Then
            principalFrame1.Visible = False
            principalFrame2.Visible = False
            principalFrame3.Visible = False
            principalFrame4.Visible = False
            principalFrame5.Visible = False
            principalFrame6.Visible = False
            principalFrame7.Visible = False
            principalFrame8.Visible = False

            If operacao = EnumHelper.OperacaoNet.Novo Then
                codigoTextBox.ReadOnly = False
            ElseIf operacao = EnumHelper.OperacaoNet.Alteracao Then
                codigoTextBox.ReadOnly = True
                codigoTextBox.BackColor = SystemColors.ControlLight
            End If
        ElseIf botoes = EnumHelper.Botoes.Inicio Then
            ' Going back to Inicio makes the code box typeable again and restores the Window
            ' background, undoing the ControlLight shade applied for Alteracao.
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = SystemColors.Window
        End If
        ' This runs after every branch, so the ItemSistema restrictions are applied on top of
        ' whichever mode was just set.
        TravaitemSistema()
    End Sub

    Private Sub TravaBase(ByVal botoes As BotoesBase)
        ' The base-calculation toolbar has its own state, set through TravaHistorico and kept
        ' apart from the main toolbar that Trava handles.
        TravaHistorico(baseCalculoToolStrip, botoes)
    End Sub


    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
    End Sub

#End Region

    ''' <summary>
    ''' Both branches attach the same five tab pages to TabPrincipal, so a page detached elsewhere
    ''' comes back; the branches differ only in Enabled. A system item keeps averages, accounting,
    ''' DIRF and eSocial enabled and disables the rest.
    ''' </summary>
    Public Sub TravaitemSistema()
        If (ItemSistema = True) Then
            naturezaComboBox.Enabled = False
            classificacaoTextBox.Enabled = False
            naturezaTextBox.Enabled = False
            tipoVerbaTextBox.Enabled = False
            lancamentoGroupBox.Enabled = False
            calculoAniversarioGroupBox.Enabled = False
            parametrosGroupBox.Enabled = False
            IncidenciasGroupBox.Enabled = False
            tipoMediaGroupBox.Enabled = True
            formulaTabPage.Parent = TabPrincipal
            formulaTabPage.Enabled = False
            baseCalculoPage.Parent = TabPrincipal
            baseCalculoPage.Enabled = False
            contabilizacaoTabPage.Parent = TabPrincipal
            contabilizacaoTabPage.Enabled = True
            DIRFTabPage.Parent = TabPrincipal
            DIRFTabPage.Enabled = True
            eSocialTabPage.Parent = TabPrincipal
            eSocialTabPage.Enabled = True

            ' The code text is compared with numbers here, so a code box holding "1003" or "1005"
            ' turns the parameter group back on for those two system items only.
            If (codigoTextBox.Text = 1003 Or codigoTextBox.Text = 1005) Then
                parametrosGroupBox.Enabled = True
            End If
        Else
            ' A user item gets every listed control and tab page enabled.
            naturezaComboBox.Enabled = True
            classificacaoTextBox.Enabled = True
            naturezaTextBox.Enabled = True
            tipoVerbaTextBox.Enabled = True
            lancamentoGroupBox.Enabled = True
            calculoAniversarioGroupBox.Enabled = True
            parametrosGroupBox.Enabled = True
            IncidenciasGroupBox.Enabled = True
            tipoMediaGroupBox.Enabled = True
            formulaTabPage.Parent = TabPrincipal
            formulaTabPage.Enabled = True
            baseCalculoPage.Parent = TabPrincipal
            baseCalculoPage.Enabled = True
            contabilizacaoTabPage.Parent = TabPrincipal
            contabilizacaoTabPage.Enabled = True
            DIRFTabPage.Parent = TabPrincipal
            DIRFTabPage.Enabled = True
            eSocialTabPage.Parent = TabPrincipal
            eSocialTabPage.Enabled = True
        End If
    End Sub

    Public Sub Limpar()
        ' After Utils.Limpar runs on principalPanel, the priority box, every check box and both
        ' grids are reset explicitly here.
        Utils.Limpar(principalPanel, Nothing)
        prioridadeNumericUpDown.Value = 0
        ativoCheckBox.CheckState = CheckState.Unchecked
        geraAudespCheckBox.CheckState = CheckState.Unchecked
        naoPagaProAnoAdmCheckBox.CheckState = CheckState.Unchecked
        janCalAniJanFevCheckBox.CheckState = CheckState.Unchecked
        quantMesesAteMesAniCheckBox.CheckState = CheckState.Unchecked
        novCalcAniNovDezCheckBox.CheckState = CheckState.Unchecked
        valItemIntCheckBox.CheckState = CheckState.Unchecked
        oculHolWebCheckBox.CheckState = CheckState.Unchecked
        naoCalLincMatCheckBox.CheckState = CheckState.Unchecked
        naoUnifLincMaterCheckBox.CheckState = CheckState.Unchecked
        propTempServicoCheckBox.CheckState = CheckState.Unchecked
        naoCalAuxDoencaCheckBox.CheckState = CheckState.Unchecked
        naoUnificaAuxDoencaCheckBox.CheckState = CheckState.Unchecked
        calcuAuxDoeSomAcidTraCheckBox.CheckState = CheckState.Unchecked
        portTranTotalMesCheckBox.CheckState = CheckState.Unchecked
        portTranpTotalBrutoLiquidoCheckBox.CheckState = CheckState.Unchecked
        margConsignavelDVDCheckBox.CheckState = CheckState.Unchecked
        margConsigCompulsorioDVDCheckBox.CheckState = CheckState.Unchecked
        atuarialCheckBox.CheckState = CheckState.Unchecked
        recalBasePrevidenciaCheckBox.CheckState = CheckState.Unchecked
        recalFinalCalculoCheckBox.CheckState = CheckState.Unchecked
        siopeRemuneracaoCheckBox.CheckState = CheckState.Unchecked
        siopeVencimentoCheckBox.CheckState = CheckState.Unchecked
        calcuPropDiasTrabCheckBox.CheckState = CheckState.Unchecked
        decimoTerceiroCheckBox.CheckState = CheckState.Unchecked
        rescisaoCheckBox.CheckState = CheckState.Unchecked
        feriasCheckBox.CheckState = CheckState.Unchecked
        contribuicaoSindicalLaboralCheckBox.CheckState = CheckState.Unchecked
        atualizarBaseAcorSalaMinCheckBox.CheckState = CheckState.Unchecked
        calcularPropDiasTrabaCheckBox.CheckState = CheckState.Unchecked
        baseCalculoNuncaMenorSalMinCheckBox.CheckState = CheckState.Unchecked
        baseCalCompeAnteriorCheckBox.CheckState = CheckState.Unchecked
        baseSalRefCarEfetivoCheckBox.CheckState = CheckState.Unchecked
        IncorporarSBCheckBox.CheckState = CheckState.Unchecked
        naoCalcula12CheckBox.CheckState = CheckState.Unchecked
        itemPensaoCheckBox.CheckState = CheckState.Unchecked
        baseGridControl.DataSource = Nothing
        subElementoGridControl.DataSource = Nothing
        ' Carregar calls Limpar first, so resetting ItemSistema here makes a freshly loaded item
        ' start unlocked unless it is itself a system item.
        ItemSistema = False
        itemSistemaLabel.Visible = False
    End Sub

    ''' <summary>
    ''' Shows an item: the inverse of AlimentaObjeto. Yes/no combos take "Sim"/"Não" back from
    ''' "S"/"N", the average combos (13th, vacation, premium leave) the entry whose text starts with
    ''' the stored code and " - ", the index-coded combos their index. The item's base
    ''' parameter, base items and subelements fill their boxes and grids, and a built-in item is
    ''' locked again. Nothing leaves the form empty.
    ''' </summary>
    Public Sub Carregar(ByVal itemAtual As Item)
        ' Clearing first means a field the item leaves blank never shows the previous item's
        ' value. An exit on Nothing leaves ItemSistema False but does not call TravaitemSistema.
        Limpar()
        If itemAtual Is Nothing Then Exit Sub
        ' Any value other than S or N, including Nothing, yields an empty combo text.
        Dim simNao = Function(valor As String) If(valor = "S", "Sim", If(valor = "N", "Não", ""))
        ' Walks every entry and keeps the last match. Code "1" matches "1 - ..." but not "10 -
        ' ...", because the separator is part of the prefix. A blank or Nothing code leaves the
        ' selection at -1.
        Dim porCodigo = Sub(combo As System.Windows.Forms.ComboBox, codigo As String)
                            combo.SelectedIndex = -1
                            For i = 0 To combo.Items.Count - 1
                                If Trim(If(codigo, "")) <> "" AndAlso combo.Items(i).ToString.StartsWith(codigo & " - ") Then combo.SelectedIndex = i
                            Next
                        End Sub
        ' A missing or out-of-range index clears the selection instead of throwing. For example,
        ' index 5 on a three-entry combo gives -1.
        Dim porIndice = Sub(combo As System.Windows.Forms.ComboBox, indice As Integer?)
                            combo.SelectedIndex = If(indice Is Nothing OrElse indice < 0 OrElse indice >= combo.Items.Count, -1, CInt(indice))
                        End Sub
        ' Produces only Checked or Unchecked, never Indeterminate.
        Dim marca = Sub(caixa As CheckBox, valor As Boolean) caixa.CheckState = If(valor, CheckState.Checked, CheckState.Unchecked)

        codigoTextBox.Text = itemAtual.Codigo
        ' A NumericUpDown throws on a Value outside Minimum..Maximum, so the priority is clamped
        ' first. A missing priority becomes 0 before clamping; 150 with a Maximum of 100 shows
        ' 100.
        prioridadeNumericUpDown.Value = Math.Max(prioridadeNumericUpDown.Minimum, Math.Min(prioridadeNumericUpDown.Maximum, If(itemAtual.Prioridade, 0)))
        descricaoTextBox.Text = itemAtual.DESDET
        resumoHolerithTextBox.Text = itemAtual.DESRES
        porIndice(naturezaComboBox, itemAtual.Natureza)
        classificacaoTextBox.Text = itemAtual.CODTAB
        naturezaTextBox.Text = itemAtual.NatRubr
        tipoVerbaTextBox.Text = If(itemAtual.TipoVerba Is Nothing, "", CStr(itemAtual.TipoVerba))
        ' Ativo and GeraAudesp are assigned straight to CheckState, so their numeric value chooses
        ' the state. A missing GeraAudesp counts as 0, which is unchecked.
        ativoCheckBox.CheckState = itemAtual.Ativo
        geraAudespCheckBox.CheckState = If(itemAtual.GeraAudesp, 0)
        ' The stored letter codes F, H and V map to the launch texts. Any other code assigns an
        ' empty text.
        lancamentoComboBox.Text = If(itemAtual.LANC = "F", "Fixo", If(itemAtual.LANC = "H", "Horas", If(itemAtual.LANC = "V", "Valores", "")))
        itemComboBox.Text = If(itemAtual.Geral = "D", "Direto", If(itemAtual.Geral = "V", "Variável", ""))
        calculaComboBox.Text = simNao(itemAtual.ANIV_CALC)
        ' OPCAO13 values 1 and 2 pick the month options; anything else blanks the combo.
        mesAniversarioComboBox.Text = If(itemAtual.OPCAO13 = "1", "01 - Mês Corrente", If(itemAtual.OPCAO13 = "2", "02 - Mês Posterior", ""))
        ' A missing or zero link number shows as an empty box rather than 0.
        anivVinculo01TextBox.Text = If(If(itemAtual.ANIV_VINCULO_01, 0) = 0, "", CStr(itemAtual.ANIV_VINCULO_01))
        anivVinculo02TextBox.Text = If(If(itemAtual.ANIV_VINCULO_02, 0) = 0, "", CStr(itemAtual.ANIV_VINCULO_02))
        anivVinculo03TextBox.Text = If(If(itemAtual.ANIV_VINCULO_03, 0) = 0, "", CStr(itemAtual.ANIV_VINCULO_03))
        marca(naoPagaProAnoAdmCheckBox, If(itemAtual.Admissao, False))
        marca(janCalAniJanFevCheckBox, itemAtual.Jan_Fev)
        marca(quantMesesAteMesAniCheckBox, itemAtual.Horas_Mes13)
        marca(novCalcAniNovDezCheckBox, itemAtual.Nov_Dez)
        marca(valItemIntCheckBox, itemAtual.ValorIntegral)
        marca(oculHolWebCheckBox, itemAtual.OcultoHollerith)
        marca(naoCalLincMatCheckBox, itemAtual.CalculaLicencaMaternidade)
        marca(naoUnifLincMaterCheckBox, itemAtual.UnificaLicencaMaternidade)
        marca(propTempServicoCheckBox, itemAtual.Propts)
        marca(naoCalAuxDoencaCheckBox, itemAtual.CalculaAuxilioDoenca)
        marca(naoUnificaAuxDoencaCheckBox, itemAtual.UnificaAuxilioDoenca)
        marca(calcuAuxDoeSomAcidTraCheckBox, itemAtual.AuxDoencaAcidTrabalho)
        marca(portTranTotalMesCheckBox, itemAtual.Transparencia)
        marca(portTranpTotalBrutoLiquidoCheckBox, itemAtual.TransparenciaBruto)
        marca(margConsignavelDVDCheckBox, itemAtual.MargemCons)
        marca(margConsigCompulsorioDVDCheckBox, itemAtual.MargemComp)
        marca(atuarialCheckBox, itemAtual.Atuarial)
        marca(recalBasePrevidenciaCheckBox, itemAtual.RecalcularBP)
        marca(recalFinalCalculoCheckBox, itemAtual.Recalcular)
        ' Siope, like BaseSalarioMinimo, Proporcional and BaseAnterior below, is a numeric flag
        ' that checks its box only when equal to 1. A missing Siope counts as 0.
        marca(siopeRemuneracaoCheckBox, If(itemAtual.Siope, 0) = 1)
        marca(siopeVencimentoCheckBox, itemAtual.SalarioBase)
        marca(calcuPropDiasTrabCheckBox, itemAtual.ProporcionalFeriasLicencaPremio)
        marca(IncorporarSBCheckBox, itemAtual.IncorporarSB)
        marca(naoCalcula12CheckBox, itemAtual.NaoCalcula12)
        marca(itemPensaoCheckBox, itemAtual.ItemPensao)
        inssComboBox.Text = simNao(itemAtual.INCINSS)
        rppsComboBox.Text = simNao(itemAtual.Incrpps)
        fgtsComboBox.Text = simNao(itemAtual.INCFGTS)
        irrfComboBox.Text = simNao(itemAtual.INCIRRF)
        ' The stored value is one-based and the combo index is zero-based, so a stored 1 selects
        ' the first entry. A missing value stays Nothing and clears the selection.
        porIndice(tetoConstitucionalComboBox, If(itemAtual.TetoConstitucional Is Nothing, Nothing, itemAtual.TetoConstitucional - 1))
        raisTextBox.Text = itemAtual.REMUN
        lancamentoReceitaOrcamenComboBox.Text = simNao(itemAtual.RECEITA)
        ' Rescisao is a text flag here and checks the box only when it is exactly "Sim".
        marca(rescisaoCheckBox, itemAtual.Rescisao = "Sim")
        marca(contribuicaoSindicalLaboralCheckBox, itemAtual.CodIncSIND)
        codIncPisPasepComboBox.Text = simNao(itemAtual.codIncPisPasep)
        ' The 13th, vacation and premium-leave averages are matched by code prefix, so their
        ' entries can carry a description after the code.
        porCodigo(decimoTerceiroComboBox, itemAtual.Variavel)
        porCodigo(feriasComboBox, itemAtual.VariavelFerias)
        porCodigo(licencaPremioComboBox, itemAtual.VariavelLP)
        licencaMaternidadeComboBox.Text = itemAtual.SalarioMaternidade
        rescisaoComboBox.Text = itemAtual.CALC_AFASTADO
        marca(calcularPropDiasTrabaCheckBox, itemAtual.Proporcional = 1)
        marca(baseCalculoNuncaMenorSalMinCheckBox, If(itemAtual.BaseSalarioMinimo, 0) = 1)
        marca(baseCalCompeAnteriorCheckBox, itemAtual.BaseAnterior = 1)
        marca(baseSalRefCarEfetivoCheckBox, itemAtual.BaseCargoEfetivo)
        empenhoComboBox.Text = simNao(itemAtual.BREMUN)
        cancelarEmpenhoComboBox.Text = If(itemAtual.CancelaEmpenho, "")
        porIndice(comprovanteRendimentoComboBox, itemAtual.CLASSIFICA)
        observacaoTextBox.Text = itemAtual.Observacao
        codigoBancoTextBox.Text = itemAtual.eConsignadoBanco

        ' Related data is fetched by item code from three business classes. A missing
        ' base-calculation record leaves the parameter box empty instead of failing.
        Dim baseParametro = New ItemBaseCalculoBusiness().GetItemBaseCalculo(itemAtual.Codigo)
        parametroBaseCalculoTextBox.Text = If(baseParametro Is Nothing, "", baseParametro.Parametro)
        baseGridControl.DataSource = New BaseCalculoreciBusiness().ListBaseCalculo(itemAtual.Codigo)
        subElementoGridControl.DataSource = New ItemSubElementoBusiness().ListSubElemento(itemAtual.Codigo)
        CarregarComplementos(itemAtual.Codigo)

        ' ItemSistema is set only after the code box is filled, so the 1003/1005 check in
        ' TravaitemSistema reads this item's code.
        ItemSistema = itemAtual.ItemSistema
        itemSistemaLabel.Visible = ItemSistema
        TravaitemSistema()
    End Sub


    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' An empty code box means no item is loaded, so editing is refused.
        If codigoTextBox.Text = "" Then
            MsgBox("Selecione um funcionário para alterar!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' operacao must be set before Trava, because Trava reads it to make the code box read-only
        ' for an existing item.
        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
    End Sub

End Class

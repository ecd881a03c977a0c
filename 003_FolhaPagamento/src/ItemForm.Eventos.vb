Imports Business

''' <summary>
''' The items register (AFPAI03): new earning/deduction, save with its formula, fixed values,
''' base parameter and accounting, the base-calculation and sub-element toolbars, the report
''' flyout, the Arquivos menu, the code lookups and the Enter chain of the tabs.
''' </summary>
Partial Public Class ItemForm

#Region "Barra principal"

    ''' <summary>Earnings take the first free code below 500, deductions the first from 500 on.</summary>
    Private Sub novoItem_Click(sender As Object, e As EventArgs) Handles NovoVencimentoToolStripMenuItem.Click, NovoDescontoToolStripMenuItem.Click
        ' One handler serves both menu items, so the sender chooses the range: deductions start
        ' scanning at 500 and earnings at 1.
        Dim codigo As Integer = If(sender Is NovoDescontoToolStripMenuItem, 500, 1)
        ' The upper bound is inclusive: 1 + 499 = 500 for earnings and 500 + 499 = 999 for
        ' deductions.
        Dim limite As Integer = codigo + 499
        Dim negocio As New ItemBusiness
        ' A nonzero GeraCodigo result counts as a code in use. The loop stops at the first code
        ' that returns zero. AndAlso keeps GeraCodigo from being called once the code passes the
        ' limit.
        Do While codigo <= limite AndAlso negocio.GeraCodigo(codigo) <> 0
            codigo += 1
        Loop
        ' operacao is set to Novo before the screen is cleared and locked. codigoTextBox_LostFocus
        ' checks this flag, so the code proposed here is not taken as a lookup of an existing
        ' item.
        operacao = EnumHelper.OperacaoNet.Novo
        Limpar()
        TravaitemSistema()
        Trava(EnumHelper.Botoes.Editar)
        ' When every code in the range is taken, the box gets no proposed code. The user then has
        ' to type one, and saving still rejects a blank or zero code.
        If codigo <= limite Then codigoTextBox.Text = codigo
        ativoCheckBox.Checked = True
        TabPrincipal.SelectTab(0)
        codigoTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Saving runs in a fixed order: validate, write the item, then the base parameter, formula,
    ''' fixed values and accounting, and finally reload from storage. The item must be written
    ''' first, because every later record is keyed by its code and none of them is written when the
    ''' item save fails.
    ''' </summary>
    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        ' Val returns 0 for blank or non-numeric text, so one test rejects both.
        If Val(codigoTextBox.Text) = 0 Then
            MsgBox("Campo Código Obrigatório!", MsgBoxStyle.Exclamation)
            codigoTextBox.Focus()
            Exit Sub
        ElseIf Trim(descricaoTextBox.Text) = "" Then
            MsgBox("Campo Descrição Obrigatório!", MsgBoxStyle.Exclamation)
            descricaoTextBox.Focus()
            Exit Sub
        End If
        Dim codigo As Integer = CInt(Val(codigoTextBox.Text))
        Dim negocio As New ItemBusiness
        Dim ok As Boolean
        ' Uniqueness is checked only for a new item; on update the code on screen is the stored
        ' one. A positive GeraCodigo result means the code already exists.
        If operacao = EnumHelper.OperacaoNet.Novo Then
            If negocio.GeraCodigo(codigo) > 0 Then
                MsgBox("Código já cadastrado!", MsgBoxStyle.Exclamation)
                codigoTextBox.Focus()
                Exit Sub
            End If
            ' AlimentaObjeto builds the item from the screen for both Insert and Update, so the
            ' two branches differ only in the call made.
            ok = negocio.Insert(AlimentaObjeto())
        Else
            ok = negocio.Update(AlimentaObjeto())
        End If
        ' A failed item save leaves here before any dependent record is touched, so no formula,
        ' values or accounting are written for an item that was not saved.
        If Not ok Then
            MsgBox("Erro ao salvar registro!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' GravaItemBaseCalculo works from the itemBaseCalculo field, so that field has to be set
        ' first. The parameter is stored in lower case.
        itemBaseCalculo = New ItemBaseCalculo With {.CodVendes = codigo, .Parametro = LCase(parametroBaseCalculoTextBox.Text)}
        GravaItemBaseCalculo()

        ' Formula, fixed values and accounting are written once the item has any of them.
        Dim formula As New ItemFormula With {.Item = codigo, .Operador = operadorComboBox.Text, .Quantidade = divisorComboBox.Text, .Variavel = variavelTextBox.Text, .Porcentagem = ValorDecimal(percentualTextBox.Text)}
        ' An existing formula is always updated, even when every field has been blanked. A new
        ' formula is inserted only when the four fields joined give non-empty text. A blank
        ' percentage comes back from ValorDecimal as Nothing and joins as "".
        If New ItemFormulaBusiness().VerificaFormula(codigo) IsNot Nothing Then
            Call New ItemFormulaBusiness().Update(formula)
        ElseIf (formula.Operador & formula.Quantidade & formula.Variavel & formula.Porcentagem) <> "" Then
            Call New ItemFormulaBusiness().Insert(formula)
        End If
        Dim valores As New BaseValorFixos With {.CODVENDES = codigo, .VALOR = ValorDecimal(valorReferenciaTextBox.Text), .SalMin = atualizarBaseAcorSalaMinCheckBox.Checked, .ReferenciaSal = baseTextBox.Text, .FxSalRef = FxSalRefTextBox.Text}
        ' The same update-or-insert rule applies to fixed values. The minimum-wage check box alone
        ' is enough to create the record, even when all three texts are blank.
        If New BaseValorFixosBusiness().VerificaBaseValorFixos(codigo) IsNot Nothing Then
            Call New BaseValorFixosBusiness().Update(valores)
        ElseIf (valores.VALOR & valores.ReferenciaSal & valores.FxSalRef) <> "" Or valores.SalMin Then
            Call New BaseValorFixosBusiness().Insert(valores)
        End If
        ' The revenue flag is stored as "S" only for "Sim" and as "N" otherwise. The revenue card
        ' and its digit go into two pairs of fields (FICHA_REC/DIG_REC and
        ' FichaReceita/DigitoReceita). Val turns blank boxes into 0.
        Dim contabil As New Contabilizacao With {.CODVENDES = codigo, .FICHA_DESP = Val(fichaTextBox.Text), .DIG_DESP = Val(digitoFichaTextBox.Text),
            .ELEMENTO = elementoDespesaTextBox.Text, .COD = Val(fornecedorTextBox.Text), .DV = Val(digitoFornecedorTextBox.Text),
            .RECEITA = If(lancamentoReceitaOrcamenComboBox.Text = "Sim", "S", "N"), .FICHA_REC = Val(fichaReceitaTextBox.Text),
            .DIG_REC = Val(digitoFichaReceitaTextBox.Text), .FichaReceita = Val(fichaReceitaTextBox.Text), .DigitoReceita = Val(digitoFichaReceitaTextBox.Text)}
        ' VerificaItem's result goes through Val, so a positive number means an accounting row
        ' exists. Insertion is judged on the four code boxes only; the digit boxes are filled by
        ' lookups and are not considered.
        If Val(New ContabilizacaoBusiness().VerificaItem(codigo)) > 0 Then
            Call New ContabilizacaoBusiness().Update(contabil)
        ElseIf (fichaTextBox.Text & elementoDespesaTextBox.Text & fornecedorTextBox.Text & fichaReceitaTextBox.Text) <> "" Then
            Call New ContabilizacaoBusiness().Insert(contabil)
        End If

        ' operacao is cleared before the reload so the screen leaves edit mode. Reloading through
        ' GetItem shows what was actually stored, not what was typed.
        MsgBox("Registro salvo com sucesso!", MsgBoxStyle.Information)
        operacao = EnumHelper.OperacaoNet.Nenhum
        item = negocio.GetItem(codigo)
        Carregar(item)
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>An amount as the decimal columns take it ("10,5" gives "10.5"), Nothing when blank.</summary>
    Private Shared Function ValorDecimal(texto As String) As String
        ' A blank or whitespace-only text gives Nothing, which the save step treats as no value.
        ' Otherwise every comma becomes a dot.
        Return If(Trim(texto) = "", Nothing, Replace(texto, ",", "."))
    End Function

    ''' <summary>What Carregar leaves out: the formula, the fixed values and the accounting of the item.</summary>
    Private Sub CarregarComplementos(codigo As Integer)
        ' Each part is applied only when its record exists. When a record is missing, the related
        ' controls keep whatever they held.
        Dim formula = New ItemFormulaBusiness().VerificaFormula(codigo)
        If formula IsNot Nothing Then
            operadorComboBox.Text = formula.Operador
            divisorComboBox.Text = formula.Quantidade
            variavelTextBox.Text = formula.Variavel
            ' An empty stored percentage stays blank on screen; any other value is shown with two
            ' decimals.
            percentualTextBox.Text = If(formula.Porcentagem = "", "", Utils.FormatDecimal(formula.Porcentagem, 2))
        End If
        Dim valores = New BaseValorFixosBusiness().VerificaBaseValorFixos(codigo)
        If valores IsNot Nothing Then
            FxSalRefTextBox.Text = valores.FxSalRef
            valorReferenciaTextBox.Text = If(valores.VALOR = "", "", Utils.FormatDecimal(valores.VALOR, 2))
            baseTextBox.Text = valores.ReferenciaSal
            atualizarBaseAcorSalaMinCheckBox.Checked = valores.SalMin
        End If
        Dim contabil = New ContabilizacaoBusiness().GetContabilizacao(codigo)
        If contabil IsNot Nothing Then
            ' A zero code is shown blank. Filling these boxes raises their TextChanged lookups,
            ' which fill the digit and description boxes, so the stored digits are never copied in
            ' directly.
            fichaTextBox.Text = If(contabil.FICHA_DESP = 0, "", CStr(contabil.FICHA_DESP))
            elementoDespesaTextBox.Text = contabil.ELEMENTO
            fornecedorTextBox.Text = If(contabil.COD = 0, "", CStr(contabil.COD))
            fichaReceitaTextBox.Text = If(contabil.FICHA_REC = 0, "", CStr(contabil.FICHA_REC))
            ' The revenue combo is set only when it is still empty, so a value already on screen
            ' wins over the stored flag.
            If lancamentoReceitaOrcamenComboBox.Text = "" Then lancamentoReceitaOrcamenComboBox.Text = If(contabil.RECEITA = "S", "Sim", If(contabil.RECEITA = "N", "Não", ""))
        End If
    End Sub

    Private Sub TabPrincipal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabPrincipal.SelectedIndexChanged
        ' The base and sub-element grids show what is stored for the item on screen.
        If Val(codigoTextBox.Text) = 0 OrElse operacaoBase <> EnumHelper.OperacaoBaseNet.Nenhum OrElse operacaoSubElemento <> EnumHelper.OperacaoSubElementoNet.Nenhum Then Exit Sub
        ' Only the tab that just became visible is queried.
        If TabPrincipal.SelectedTab Is baseCalculoPage Then baseGridControl.DataSource = New BaseCalculoreciBusiness().ListBaseCalculo(CInt(Val(codigoTextBox.Text)))
        If TabPrincipal.SelectedTab Is contabilizacaoTabPage Then subElementoGridControl.DataSource = New ItemSubElementoBusiness().ListSubElemento(CInt(Val(codigoTextBox.Text)))
    End Sub

#End Region

#Region "Menu Arquivos"

    ''' <summary>Copies the item on screen, with its formula, values, accounting and base, under the next free code of its kind.</summary>
    Private Sub clonarItemStripMenuItem_Click(sender As Object, e As EventArgs) Handles clonarItemStripMenuItem.Click
        ' The source item must be on screen, since its code, description and payslip summary are
        ' passed to the copy.
        If Val(codigoTextBox.Text) = 0 Then
            MsgBox("Selecione um item para clonar!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim origem As Integer = CInt(Val(codigoTextBox.Text))
        ' The search starts one past the source code and runs up to 999. For example, source 120
        ' with 121 and 122 taken gives 123.
        Dim codigo As Integer = origem + 1
        Do While codigo < 1000 AndAlso New ItemBusiness().GeraCodigo(codigo) <> 0
            codigo += 1
        Loop
        ' Reaching 1000 means no free code was found.
        If codigo >= 1000 Then
            MsgBox("Não há código livre para o clone!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Clonar o item " & origem & " - " & descricaoTextBox.Text & " no código " & codigo & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' The same firm number goes to all five copy calls, so every copied row belongs to the
        ' current firm.
        Dim firma As Integer = [Shared].Firma
        ' The four follow-up copies run only after the item itself has been copied. Their return
        ' values are not consulted before the success message.
        If Not New ItemBusiness().ClonarAFPAI03(firma, codigo, resumoHolerithTextBox.Text, descricaoTextBox.Text, origem) Then
            MsgBox("Erro ao clonar item!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Call New ItemFormulaBusiness().ClonarAFWAI09(firma, codigo, origem)
        Call New BaseValorFixosBusiness().ClonarAFWAI08(firma, codigo, origem)
        Call New ContabilizacaoBusiness().ClonarAFPAI36(firma, codigo, origem)
        Call New BaseCalculoreciBusiness().ClonarAFPAI50(firma, codigo, origem)
        MsgBox("Item clonado com sucesso!", MsgBoxStyle.Information)
        ' The screen then moves to the new copy, not back to the source.
        item = New ItemBusiness().GetItem(codigo)
        Carregar(item)
    End Sub

    Private Sub processosAdministrativoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles processosAdministrativoToolStripMenuItem.Click
        ' A modal dialog; this form waits until it closes.
        Dim processoForm As New ProcessoForm
        processoForm.ShowDialog()
    End Sub

    ''' <summary>Active items with no monthly, 13th or severance calculation in the last two years become inactive.</summary>
    Private Sub inativarItensToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles inativarItensToolStripMenuItem.Click
        ' The cutoff is the current month of two years earlier. With Shared.Ano at Y and
        ' Shared.Mes at 6, each check receives Y-2 and 6.
        If MsgBox("Inativar os itens sem cálculo nos últimos dois anos?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim negocio As New ItemBusiness
        Dim ano As Integer = [Shared].Ano - 2
        Dim mes As Integer = [Shared].Mes
        Dim total As Integer = 0
        ' A Nothing list from VerificaItemUltimoDoisAnos becomes an empty list, so the loop simply
        ' runs zero times.
        For Each i In If(negocio.VerificaItemUltimoDoisAnos(), New List(Of Item))
            ' AndAlso runs each later check only when the earlier ones found zero calculations.
            ' UpdateInativar is therefore called only for items with none of the three kinds, and
            ' the count rises only when that update returns True.
            If negocio.VerificaCalculoMensalItemInativar(i.Codigo, ano, mes) = 0 AndAlso negocio.VerificaCalculo13ItemInativar(i.Codigo, ano, mes) = 0 AndAlso
               negocio.VerificaCalculoRescisaoItemInativar(i.Codigo, ano, mes) = 0 AndAlso negocio.UpdateInativar(i.Codigo) Then total += 1
        Next
        MsgBox(total & " item(ns) inativado(s).", MsgBoxStyle.Information)
        ' The item on screen is reloaded because it may have just been made inactive.
        If Val(codigoTextBox.Text) > 0 Then Carregar(negocio.GetItem(CInt(Val(codigoTextBox.Text))))
    End Sub

    Private Sub itensESocialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles itensESocialToolStripMenuItem.Click
        Dim itemeSocialForm As New ItemeSocialForm
        ' A blank code box passes 0.
        itemeSocialForm.item = CInt(Val(codigoTextBox.Text))
        itemeSocialForm.ShowDialog()
    End Sub

    ''' <summary>Gives every item of the classification on screen the eSocial nature on screen.</summary>
    Private Sub naturezaESocialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles naturezaESocialToolStripMenuItem.Click
        ' Or evaluates both sides, and either missing value stops the action. A code of 0 counts
        ' as missing.
        If Val(naturezaTextBox.Text) = 0 Or classificacaoTextBox.Text = "" Then
            MsgBox("Informe a classificação e a natureza eSocial!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Atribuir a natureza " & naturezaTextBox.Text & " a todos os itens da classificação " & classificacaoTextBox.Text & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' The update is tied to the current competence year and month from Shared.
        If New ItemBusiness().UpdateeSocialCodTab(CInt(Val(naturezaTextBox.Text)), [Shared].Ano, [Shared].Mes, classificacaoTextBox.Text) Then
            MsgBox("Natureza atualizada com sucesso!", MsgBoxStyle.Information)
        Else
            MsgBox("Erro ao atualizar natureza!", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub criaItensESocialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles criaItensESocialToolStripMenuItem.Click
        If MsgBox("Recriar os itens eSocial de todos os itens?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' A success message appears only when ItemESocial_Alimenta returns True; on False nothing
        ' is shown here.
        If ItemESocial_Alimenta(0) Then MsgBox("Itens eSocial criados com sucesso!", MsgBoxStyle.Information)
    End Sub

    Private Sub ManutençãoCompetenciaESocialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManutençãoCompetenciaESocialToolStripMenuItem.Click
        Dim manutencaoForm As New ManutencaoEsocialForm
        manutencaoForm.ShowDialog()
    End Sub

#End Region

#Region "Relatório"

    ''' <summary>
    ''' The form is disabled while the report flyout is open. Closing the flyout must be paired with
    ''' re-enabling the form, or the screen stays locked.
    ''' </summary>
    Private Sub cancelarRelatorioButton_Click(sender As Object, e As EventArgs) Handles cancelarRelatorioButton.Click
        principalFlyoutPanel.FlyoutPanel.HidePopup()
        Me.Enabled = True
        botoesToolStrip.Focus()
    End Sub

    Private Sub imprimirRelatorioButton_Click(sender As Object, e As EventArgs) Handles imprimirRelatorioButton.Click
        ' Period text is read as month in characters 1–2 and year in characters 4–7, giving
        ' year*100+month. Month 7 of year Y gives Y*100+7, which sorts after every month of Y-1,
        ' so whole periods compare as plain numbers.
        Dim periodo = Function(texto As String) Val(Mid(texto, 4, 4)) * 100 + Val(Mid(texto, 1, 2))
        ' The stored year and month are packed the same way. BETWEEN includes both ends of the
        ' range.
        Dim sqlAno As String = "(A3.ANO * 100 + A3.MES) BETWEEN " & periodo(periodoInicialComboBox.Text) & " AND " & periodo(periodoFinalComboBox.Text)
        Dim sqlAtivo As String = If(ativoRelatorioCheckBox.Checked, " AND A3.Ativo = 1", "")
        ' Only one ticked kind adds a code filter: below 500 for earnings, 500 and above for
        ' deductions. With both ticked, no filter is added. tipoRelatorio_CheckedChanged keeps at
        ' least one ticked.
        Dim sqlFiltros As String = If(vencimentosCheckBox.Checked And Not descontosCheckBox.Checked, " AND A3.CODVENDES < 500", If(descontosCheckBox.Checked And Not vencimentosCheckBox.Checked, " AND A3.CODVENDES >= 500", ""))
        ' A ticked incidence keeps the items whose column is what its combo says (Sim when blank).
        Dim sqlIncidencias As String = ""
        ' Each call appends one equality on the given column. A blank combo filters on "S", and
        ' any other text filters on its first letter, so "Não" gives "N".
        Dim filtro = Sub(marca As CheckBox, combo As System.Windows.Forms.ComboBox, coluna As String)
                         If marca.Checked Then sqlIncidencias &= " AND A3." & coluna & " = '" & If(combo.Text = "", "S", Microsoft.VisualBasic.Left(combo.Text, 1)) & "'"
                     End Sub
        filtro(INSSCheckBox, inssRelatorioComboBox, "INCINSS")
        filtro(RPPSCheckBox, rppsRelatorioComboBox, "INCRPPS")
        filtro(FGTSCheckBox, fgtsRelatorioComboBox, "INCFGTS")
        filtro(IRRFCheckBox, irrfRelatorioComboBox, "INCIRRF")
        filtro(EmpenhoCheckBox, empenhoRelatorioComboBox, "BREMUN")
        filtro(decimoTerCheckBox, decimoTerRelarorioComboBox, "VARIAVEL")
        ' The four SQL fragments are handed over as text. Each one except the period starts with "
        ' AND " or is empty, so they can be joined in any combination.
        Dim lista = New ItemBusiness().ItemRelatorioList(sqlAno, sqlAtivo, sqlFiltros, sqlIncidencias)
        ' With no data, the method returns with the flyout still open and the form disabled; the
        ' cancel button restores both.
        If lista Is Nothing OrElse lista.Count = 0 Then
            MsgBox("Não foram encontrados dados para impressão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The priority option orders by priority and then by code; otherwise by code alone. ToList
        ' fixes the order before the list is registered with the report.
        lista = If(prioridadeRadioButton.Checked, lista.OrderBy(Function(i) i.Prioridade).ThenBy(Function(i) i.Codigo), lista.OrderBy(Function(i) i.Codigo)).ToList
        Dim report As New Stimulsoft.Report.StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Item.mrt")
        ' Clearing the template's database connections leaves the report fed only by the data
        ' registered below.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario
        report.Dictionary.Variables("periodo").Value = periodoInicialComboBox.Text & " a " & periodoFinalComboBox.Text
        ' The names "firma" and "item" must match the data sources the template expects.
        report.RegData("firma", New FirmaBusiness().GetFirma())
        report.RegData("item", lista)
        ' The report is compiled before it is shown. The flyout is closed and the form re-enabled
        ' only after the preview has opened.
        report.Compile()
        report.Show()
        principalFlyoutPanel.FlyoutPanel.HidePopup()
        Me.Enabled = True
    End Sub

    ''' <summary>The report lists earnings, deductions or both: one of them stays ticked.</summary>
    Private Sub tipoRelatorio_CheckedChanged(sender As Object, e As EventArgs) Handles vencimentosCheckBox.CheckedChanged, descontosCheckBox.CheckedChanged
        ' When the user unticks the last remaining box, the other one is ticked instead. For
        ' example, with only earnings ticked, unticking earnings ticks deductions. That assignment
        ' raises this handler again, but both boxes are no longer unticked, so it stops there.
        If Not vencimentosCheckBox.Checked And Not descontosCheckBox.Checked Then
            If sender Is vencimentosCheckBox Then descontosCheckBox.Checked = True Else vencimentosCheckBox.Checked = True
        End If
    End Sub

#End Region

#Region "Base de cálculo"

    Private Sub novoBaseButton_Click(sender As Object, e As EventArgs) Handles novoBaseButton.Click
        ' Base rows belong to an item, so a code must be on screen.
        If Val(codigoTextBox.Text) = 0 Then
            MsgBox("Selecione um item!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' While operacaoBase is Novo, grid clicks are ignored and tab changes do not reload the
        ' grid.
        operacaoBase = EnumHelper.OperacaoBaseNet.Novo
        TravaBase(EnumHelper.BotoesBase.Editar)
        itemTextBox.Text = ""
        ' A new base row starts as integral unless proportional is chosen.
        valorBaseIntegralRadioButton.Checked = True
        itemTextBox.Focus()
    End Sub

    ''' <summary>
    ''' The base item's code is valid only if itemTextBox_TextChanged found a description for it. An
    ''' empty description is read as an unknown code.
    ''' </summary>
    Private Sub salvarBaseButton_Click(sender As Object, e As EventArgs) Handles salvarBaseButton.Click
        Dim codigo As Integer = CInt(Val(codigoTextBox.Text))
        Dim itemBase As Integer = CInt(Val(itemTextBox.Text))
        If itemBase = 0 OrElse descricaoItemTextBox.Text = "" Then
            MsgBox("Item não cadastrado!", MsgBoxStyle.Exclamation)
            itemTextBox.Focus()
            Exit Sub
        End If
        Dim negocio As New BaseCalculoreciBusiness
        ' A positive VerificaItem result means this item is already in the base of the item on
        ' screen, so the pair is kept unique.
        If negocio.VerificaItem(codigo, itemBase) > 0 Then
            MsgBox("Item já cadastrado na base de cálculo!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The proportional option is stored as 1 and integral as 0.
        If Not negocio.Insert(New BaseCalculo With {.CODVENDES = codigo, .Item = itemBase, .Proporcional = If(valorBaseProporcionalRadioButton.Checked, 1, 0)}) Then
            MsgBox("Erro ao salvar registro!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Reusing the cancel handler resets the state, the toolbar and the input box, and reloads
        ' the grid with the new row.
        cancelarBaseButton_Click(sender, e)
    End Sub

    Private Sub excluirBaseButton_Click(sender As Object, e As EventArgs) Handles excluirBaseButton.Click
        ' The base item to delete comes from the input box, which a grid click fills.
        Dim itemBase As Integer = CInt(Val(itemTextBox.Text))
        If itemBase = 0 Then
            MsgBox("Selecione o item da base de cálculo!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Excluir o item " & itemBase & " da base de cálculo?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' A base row is identified by the item code plus the base item code, so only those two
        ' fields are set.
        If Not New BaseCalculoreciBusiness().Delete(New BaseCalculo With {.CODVENDES = CInt(Val(codigoTextBox.Text)), .Item = itemBase}) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        cancelarBaseButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shared by save, delete and cancel: it clears the edit state and reloads the grid from
    ''' storage.
    ''' </summary>
    Private Sub cancelarBaseButton_Click(sender As Object, e As EventArgs) Handles cancelarBaseButton.Click
        operacaoBase = EnumHelper.OperacaoBaseNet.Nenhum
        TravaBase(EnumHelper.BotoesBase.Inicio)
        itemTextBox.Text = ""
        baseGridControl.DataSource = New BaseCalculoreciBusiness().ListBaseCalculo(CInt(Val(codigoTextBox.Text)))
    End Sub

    Private Sub baseGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles baseGridView.RowCellClick
        ' TryCast yields Nothing when the clicked row is not a BaseCalculo, for example an invalid
        ' handle, and the click is then ignored. Clicks are also ignored while a base edit is
        ' open.
        Dim linha = TryCast(baseGridView.GetRow(e.RowHandle), BaseCalculo)
        If linha Is Nothing OrElse operacaoBase <> EnumHelper.OperacaoBaseNet.Nenhum Then Exit Sub
        itemTextBox.Text = linha.Item
        ' A Nothing Proporcional counts as 0, so the row shows as integral.
        valorBaseProporcionalRadioButton.Checked = (If(linha.Proporcional, 0) = 1)
        valorBaseIntegralRadioButton.Checked = Not valorBaseProporcionalRadioButton.Checked
    End Sub

#End Region

#Region "Subelemento"

    Private Sub TravaSubElemento(editar As Boolean)
        Utils.TravaHistorico(SubElementoToolStrip, If(editar, EnumHelper.BotoesBase.Editar, EnumHelper.BotoesBase.Inicio))
        ' The sub-element code can be typed only for a new row. During an update only the movement
        ' type changes, because the code identifies the row.
        subelementoTextBox.Enabled = editar And operacaoSubElemento = EnumHelper.OperacaoSubElementoNet.Novo
        tipoMovimentoComboBox.Enabled = editar
    End Sub

    Private Sub novoSubElementoButton_Click(sender As Object, e As EventArgs) Handles novoSubElementoButton.Click
        If Val(codigoTextBox.Text) = 0 Then
            MsgBox("Selecione um item!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' operacaoSubElemento set to Novo both unlocks the code box through TravaSubElemento and
        ' blocks grid clicks from overwriting the inputs.
        operacaoSubElemento = EnumHelper.OperacaoSubElementoNet.Novo
        TravaSubElemento(True)
        subelementoTextBox.Text = ""
        tipoMovimentoComboBox.Text = ""
        subelementoTextBox.Focus()
    End Sub

    Private Sub alterarSubElementoButton_Click(sender As Object, e As EventArgs) Handles alterarSubElementoButton.Click
        If subelementoTextBox.Text = "" Then
            MsgBox("Selecione um subelemento para alterar!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacaoSubElemento = EnumHelper.OperacaoSubElementoNet.Alteracao
        ' The movement type is saved before editing starts. Delete keys rows on item, sub-element
        ' and movement type, so Update receives the old type to find the row being changed.
        TipMovtoAnterior = tipoMovimentoComboBox.Text
        TravaSubElemento(True)
        tipoMovimentoComboBox.Focus()
    End Sub

    Private Sub salvarSubElementoButton_Click(sender As Object, e As EventArgs) Handles salvarSubElementoButton.Click
        ' Val gives 0 for blank or non-numeric text, so the sub-element code must be a nonzero
        ' number.
        If Val(subelementoTextBox.Text) = 0 Then
            MsgBox("Campo Subelemento Obrigatório!", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf tipoMovimentoComboBox.Text = "" Then
            MsgBox("Campo Tipo de Movimento Obrigatório!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim registro As New ItemSubElemento With {.Item = CInt(Val(codigoTextBox.Text)), .SubElemento = CInt(Val(subelementoTextBox.Text)),
            .Descricao = descricaoSubelementoTextBox.Text, .TipMovto = tipoMovimentoComboBox.Text, .TipMovtoAnterior = TipMovtoAnterior}
        Dim negocio As New ItemSubElementoBusiness
        ' Novo inserts; any other state, in practice Alteracao, updates.
        Dim ok As Boolean = If(operacaoSubElemento = EnumHelper.OperacaoSubElementoNet.Novo, negocio.Insert(registro), negocio.Update(registro))
        If Not ok Then
            MsgBox("Erro ao salvar registro!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        cancelarSubElementoButton_Click(sender, e)
    End Sub

    Private Sub excluirSubElementoButton_Click(sender As Object, e As EventArgs) Handles excluirSubElementoButton.Click
        If subelementoTextBox.Text = "" Then
            MsgBox("Selecione um subelemento para excluir!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Excluir o subelemento " & subelementoTextBox.Text & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' The row is removed by item, sub-element and the movement type on screen, so the combo
        ' must still show the type of the selected row.
        If Not New ItemSubElementoBusiness().Delete(CInt(Val(codigoTextBox.Text)), CInt(Val(subelementoTextBox.Text)), tipoMovimentoComboBox.Text) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        cancelarSubElementoButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shared by save, delete and cancel: it leaves edit mode, clears the inputs and reloads the
    ''' grid for the item on screen.
    ''' </summary>
    Private Sub cancelarSubElementoButton_Click(sender As Object, e As EventArgs) Handles cancelarSubElementoButton.Click
        operacaoSubElemento = EnumHelper.OperacaoSubElementoNet.Nenhum
        TravaSubElemento(False)
        subelementoTextBox.Text = ""
        tipoMovimentoComboBox.Text = ""
        subElementoGridControl.DataSource = New ItemSubElementoBusiness().ListSubElemento(CInt(Val(codigoTextBox.Text)))
    End Sub

    Private Sub subElementoGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles subElementoGridView.RowCellClick
        Dim linha = TryCast(subElementoGridView.GetRow(e.RowHandle), ItemSubElemento)
        ' Clicks are ignored during an edit so the row being typed is not replaced.
        If linha Is Nothing OrElse operacaoSubElemento <> EnumHelper.OperacaoSubElementoNet.Nenhum Then Exit Sub
        subelementoTextBox.Text = linha.SubElemento
        descricaoSubelementoTextBox.Text = linha.Descricao
        tipoMovimentoComboBox.Text = linha.TipMovto
    End Sub

#End Region

#Region "Códigos e descrições"

    Private Sub codigoBancoTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoBancoTextBox.TextChanged
        ' Like the other lookup boxes below, this one queries on every text change, including text
        ' set by Carregar, and a blank code blanks the description.
        descricaobancoTextBox.Text = If(codigoBancoTextBox.Text = "", "", New BancosBusiness().GetSingle(codigoBancoTextBox.Text))
    End Sub

    Private Sub elementoDespesaTextBox_TextChanged(sender As Object, e As EventArgs) Handles elementoDespesaTextBox.TextChanged
        descricaoElementoDespesaTextBox.Text = If(elementoDespesaTextBox.Text = "", "", New ElementoDespesaBusiness().GetNome(elementoDespesaTextBox.Text))
    End Sub

    Private Sub fichaTextBox_TextChanged(sender As Object, e As EventArgs) Handles fichaTextBox.TextChanged
        ' A blank card gives Nothing, so the digit and description clear. When the card is found,
        ' both come from the same record.
        Dim ficha = If(fichaTextBox.Text = "", Nothing, New FichaDespesaBusiness().GetNome(fichaTextBox.Text))
        digitoFichaTextBox.Text = If(ficha Is Nothing, "", ficha.Digito)
        descricaoFichaTextBox.Text = If(ficha Is Nothing, "", ficha.ElementoDispesa)
    End Sub

    Private Sub fichaReceitaTextBox_TextChanged(sender As Object, e As EventArgs) Handles fichaReceitaTextBox.TextChanged
        Dim ficha = If(fichaReceitaTextBox.Text = "", Nothing, New FichaReceitaBusiness().GetNome(fichaReceitaTextBox.Text))
        digitoFichaReceitaTextBox.Text = If(ficha Is Nothing, "", ficha.Digito)
        descricaoFichaReceitaTextBox.Text = If(ficha Is Nothing, "", ficha.Rubrica)
    End Sub

    Private Sub fornecedorTextBox_TextChanged(sender As Object, e As EventArgs) Handles fornecedorTextBox.TextChanged
        ' Val treats "0", blank and non-numeric text alike, so none of them triggers a lookup.
        Dim fornecedor = If(Val(fornecedorTextBox.Text) = 0, Nothing, New FornecedorBusiness().GetNome(CInt(Val(fornecedorTextBox.Text))))
        digitoFornecedorTextBox.Text = If(fornecedor Is Nothing, "", CStr(fornecedor.DIGITO))
        descricaoFornecedorTextBox.Text = If(fornecedor Is Nothing, "", fornecedor.RAZAOSOCIAL)
    End Sub

    Private Sub raisTextBox_TextChanged(sender As Object, e As EventArgs) Handles raisTextBox.TextChanged
        descricaoRaisTextBox.Text = If(raisTextBox.Text = "", "", New ParametrizacaoRaisBusiness().GetNome(raisTextBox.Text))
    End Sub

    ''' <summary>The Audesp verba types are kept apart for earnings ("V", codes below 500) and deductions ("D").</summary>
    Private Function TipoVerbaItem() As String
        ' A blank code has Val 0 and so counts as an earning ("V").
        Return If(Val(codigoTextBox.Text) < 500, "V", "D")
    End Function

    Private Sub tipoVerbaTextBox_TextChanged(sender As Object, e As EventArgs) Handles tipoVerbaTextBox.TextChanged
        ' The description depends on the kind of item as well as the typed type code.
        descricaoTipoVerbaTextBox.Text = If(tipoVerbaTextBox.Text = "", "", New TipoVerbaBusiness().GetNome(tipoVerbaTextBox.Text, TipoVerbaItem()))
    End Sub

    Private Sub itemTextBox_TextChanged(sender As Object, e As EventArgs) Handles itemTextBox.TextChanged
        ' Val 0, from blank or non-numeric text, leaves the description blank.
        ' salvarBaseButton_Click relies on this to reject unknown codes.
        descricaoItemTextBox.Text = If(Val(itemTextBox.Text) = 0, "", New ItemBusiness().GetDescricaoDetalhada(CInt(Val(itemTextBox.Text))))
    End Sub

    Private Sub subelementoTextBox_TextChanged(sender As Object, e As EventArgs) Handles subelementoTextBox.TextChanged
        descricaoSubelementoTextBox.Text = If(subelementoTextBox.Text = "", "", New SubElementoDespesaBusiness().GetNome(subelementoTextBox.Text))
    End Sub

    ''' <summary>The reference salary band gives the formula its reference value.</summary>
    Private Sub FxSalRefTextBox_TextChanged(sender As Object, e As EventArgs) Handles FxSalRefTextBox.TextChanged
        ' The lookup runs only while the user has focus in the box. Text set by a load does not
        ' overwrite the stored reference value. pesquisaButton_Click focuses the box before
        ' setting the chosen code so that this lookup does run.
        If FxSalRefTextBox.Text = "" OrElse Not FxSalRefTextBox.Focused Then Exit Sub
        Dim faixa = New FaixaSalarialBusiness().GetFaixaSalarialValor(FxSalRefTextBox.Text)
        ' An unknown band leaves the value as it was; the LostFocus handler then clears the band
        ' itself.
        If faixa IsNot Nothing Then valorReferenciaTextBox.Text = Utils.FormatDecimal(faixa.Valor, 2)
    End Sub

    Private Sub FxSalRefTextBox_LostFocus(sender As Object, e As EventArgs) Handles FxSalRefTextBox.LostFocus
        ' A second lookup on leaving the box catches a band that does not exist.
        If FxSalRefTextBox.Text <> "" AndAlso New FaixaSalarialBusiness().GetFaixaSalarialValor(FxSalRefTextBox.Text) Is Nothing Then
            MsgBox("Faixa salarial não cadastrada!", MsgBoxStyle.Information)
            FxSalRefTextBox.Text = ""
        End If
    End Sub

    ''' <summary>A lookup box left with a code that has no description is emptied.</summary>
    Private Sub codigoSemDescricao_LostFocus(sender As Object, e As EventArgs) Handles naturezaTextBox.LostFocus, tipoVerbaTextBox.LostFocus
        ' The sender picks its own description box: the nature code pairs with the nature
        ' description and the type code with the type description.
        Dim descricao As TextBox = If(sender Is naturezaTextBox, descricaoNaturezaTextBox, descricaoTipoVerbaTextBox)
        ' The description is filled by the code box's TextChanged lookup, so a blank description
        ' after a code was typed means the lookup found nothing. Trim makes whitespace count as
        ' blank.
        If CType(sender, TextBox).Text <> "" AndAlso Trim(descricao.Text) = "" Then
            MsgBox("Código não cadastrado!", MsgBoxStyle.Information)
            CType(sender, TextBox).Text = ""
        End If
    End Sub

    ''' <summary>Items of classification 19 have no incidences.</summary>
    Private Sub classificacaoTextBox_LostFocus(sender As Object, e As EventArgs) Handles classificacaoTextBox.LostFocus
        ' Only while creating or editing, so merely browsing to an item of classification 19
        ' changes nothing.
        If operacao <> EnumHelper.OperacaoNet.Nenhum AndAlso Val(classificacaoTextBox.Text) = 19 Then VerificaCodTab19()
    End Sub

    ''' <summary>Out of editing the code box is open: leaving it with a code shows that item.</summary>
    Private Sub codigoTextBox_LostFocus(sender As Object, e As EventArgs) Handles codigoTextBox.LostFocus
        ' During Novo or Alteracao, the code being typed must not load another item. Zero or blank
        ' is ignored. An unknown code leaves the screen unchanged.
        If operacao = EnumHelper.OperacaoNet.Novo Or operacao = EnumHelper.OperacaoNet.Alteracao Or Val(codigoTextBox.Text) = 0 Then Exit Sub
        Dim escolhido = New ItemBusiness().GetItem(CInt(Val(codigoTextBox.Text)))
        If escolhido IsNot Nothing Then
            item = escolhido
            Carregar(item)
        End If
    End Sub

    ''' <summary>The payslip summary starts as the description.</summary>
    Private Sub descricaoTextBox_LostFocus(sender As Object, e As EventArgs) Handles descricaoTextBox.LostFocus
        ' The description is copied only while editing, and only into an empty summary, so a
        ' summary the user typed is never overwritten.
        If operacao <> EnumHelper.OperacaoNet.Nenhum AndAlso resumoHolerithTextBox.Text = "" Then resumoHolerithTextBox.Text = descricaoTextBox.Text
    End Sub

    Private Sub prioridadeNumericUpDown_LostFocus(sender As Object, e As EventArgs) Handles prioridadeNumericUpDown.LostFocus
        ' If the spin box's text was cleared, it is refilled from its current Value so the box
        ' never shows empty.
        If prioridadeNumericUpDown.Text = "" Then prioridadeNumericUpDown.Text = prioridadeNumericUpDown.Value
    End Sub

    Private Sub fichaFornecedor_GotFocus(sender As Object, e As EventArgs) Handles fichaTextBox.GotFocus, fornecedorTextBox.GotFocus
        ' Selecting everything on entry lets a typed code replace the old one and its dependent
        ' digit and description.
        CType(sender, TextBox).SelectAll()
    End Sub

    ''' <summary>The search dialog of a code box; "" when it has none or nothing was chosen.</summary>
    Private Function PesquisarCodigo(caixa As Control) As String
        ' The dispatch is by control Name, so renaming a code box silently drops its search. A
        ' name with no case returns "".
        Select Case caixa.Name
            ' Returning inside Using still disposes the dialog after its code has been read.
            Case "fichaTextBox" : Using p As New PesquisaFichaDespesaForm : p.ShowDialog() : Return p.Codigo : End Using
            Case "fichaReceitaTextBox" : Using p As New PesquisaFichaReceitaForm : p.ShowDialog() : Return p.Codigo : End Using
            Case "fornecedorTextBox" : Using p As New PesquisaFornecedorForm : p.ShowDialog() : Return p.codigo : End Using
            Case "elementoDespesaTextBox" : Using p As New PesquisaElementoDespesaForm : p.ShowDialog() : Return p.codigo : End Using
            Case "codigoBancoTextBox" : Using p As New PesquisaBancoForm : p.ShowDialog() : Return p.Codigo : End Using
            Case "itemTextBox" : Using p As New PesquisaItemForm : p.ShowDialog() : Return p.Codigo : End Using
            Case "FxSalRefTextBox" : Using p As New PesquisaFaixaSalarialForm : p.ShowDialog() : Return p.codigo : End Using
            Case "tipoVerbaTextBox"
                ' No search dialog for the Audesp types: a plain list of them.
                Dim lista As New ListBox With {.Dock = DockStyle.Fill}
                ' The list is limited to the current item's kind. A Nothing result gives an empty
                ' list.
                For Each t In If(New TipoVerbaBusiness().List(TipoVerbaItem()), New List(Of TipoVerba))
                    lista.Items.Add(t.Codigo & " - " & t.Descricao)
                Next
                Using janela As New Form With {.Text = "Tipo de Verba", .StartPosition = FormStartPosition.CenterParent, .Width = 420, .Height = 300}
                    janela.Controls.Add(lista)
                    ' Setting DialogResult on a modal form closes it, so double-click or Enter
                    ' confirms the highlighted entry.
                    AddHandler lista.DoubleClick, Sub() janela.DialogResult = DialogResult.OK
                    AddHandler lista.KeyDown, Sub(s, ev) If ev.KeyCode = Keys.Enter Then janela.DialogResult = DialogResult.OK
                    ' Entries are "code - description", so the text before the first " - " is the
                    ' code. Closing the window any other way, or confirming with nothing selected,
                    ' falls through to "".
                    If janela.ShowDialog(Me) = DialogResult.OK AndAlso lista.SelectedItem IsNot Nothing Then Return Split(lista.SelectedItem.ToString, " - ")(0)
                End Using
        End Select
        Return ""
    End Function

    Private Sub pesquisaButton_Click(sender As Object, e As EventArgs) Handles FxSalRefButton.Click, tipoVerbaButton.Click
        ' Only the two buttons listed in Handles reach here, so anything but the salary band
        ' button means the type box.
        Dim caixa As TextBox = If(sender Is FxSalRefButton, FxSalRefTextBox, tipoVerbaTextBox)
        Dim codigo = PesquisarCodigo(caixa)
        ' The box is focused before its text is set, which lets the focus-gated salary band lookup
        ' fill the reference value.
        If codigo <> "" Then caixa.Focus() : caixa.Text = codigo
    End Sub

    ''' <summary>The "..." beside the average combos lists their options.</summary>
    Private Sub pesquisaMedia_Click(sender As Object, e As EventArgs) Handles pesquisa13SalarioButton.Click, pesquisaFeriasButton.Click, pesquisaLicencaMaternidadeButton.Click
        ' The sender decides the combo: 13th salary, vacation, or maternity leave for the
        ' remaining button.
        Dim combo As System.Windows.Forms.ComboBox = If(sender Is pesquisa13SalarioButton, decimoTerceiroComboBox, If(sender Is pesquisaFeriasButton, feriasComboBox, licencaMaternidadeComboBox))
        combo.Focus()
        ' Focusing first makes the opened list belong to the control the user will type in next.
        combo.DroppedDown = True
    End Sub

#End Region

#Region "Opções"

    ''' <summary>Birthday calculation: month and bonds only count when the item calculates on the birthday.</summary>
    Private Sub calculaComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles calculaComboBox.SelectedIndexChanged
        ' Only "Sim" enables the birthday fields. Only "Não" clears them; a blank choice disables
        ' the fields without clearing them.
        Dim calcula As Boolean = calculaComboBox.Text = "Sim"
        mesAniversarioComboBox.Enabled = calcula
        anivVinculo01TextBox.Enabled = calcula
        anivVinculo02TextBox.Enabled = calcula
        anivVinculo03TextBox.Enabled = calcula
        If calculaComboBox.Text = "Não" Then
            mesAniversarioComboBox.SelectedIndex = -1
            anivVinculo01TextBox.Text = ""
            anivVinculo02TextBox.Text = ""
            anivVinculo03TextBox.Text = ""
        End If
    End Sub

    Private Sub empenhoComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles empenhoComboBox.SelectedIndexChanged
        ' Cancelling a commitment applies only to items that generate one.
        cancelarEmpenhoComboBox.Enabled = empenhoComboBox.Text = "Sim"
    End Sub

    Private Sub lancamentoReceitaOrcamenComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lancamentoReceitaOrcamenComboBox.SelectedIndexChanged
        ' The revenue card group is enabled only for "Sim". Its contents are left as they are, and
        ' the save step still writes them.
        fichaReceitaGroupBox.Enabled = lancamentoReceitaOrcamenComboBox.Text = "Sim"
    End Sub

    ''' <summary>A fixed item has no reference value of its own to enter.</summary>
    Private Sub lancamentoComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lancamentoComboBox.SelectedIndexChanged
        ' "Fixo" locks the combo and forces "Direto". Other choices unlock the combo but keep the
        ' current value.
        itemComboBox.Enabled = lancamentoComboBox.Text <> "Fixo"
        If lancamentoComboBox.Text = "Fixo" Then itemComboBox.Text = "Direto"
    End Sub

    ''' <summary>The Audesp verba type belongs to items sent to Audesp.</summary>
    Private Sub geraAudespCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles geraAudespCheckBox.CheckedChanged
        tipoVerbaButton.Enabled = geraAudespCheckBox.Checked
        ' The type is cleared only while editing, so loading a stored item that is not sent to
        ' Audesp never changes its data on screen.
        If Not geraAudespCheckBox.Checked AndAlso operacao <> EnumHelper.OperacaoNet.Nenhum Then tipoVerbaTextBox.Text = ""
    End Sub

#End Region

#Region "Teclado"

    ''' <summary>Enter moves on in the tab order; on an empty code box it opens the code's search first.</summary>
    Private Sub proximoCampo_KeyDown(sender As Object, e As KeyEventArgs) Handles FxSalRefTextBox.KeyDown, anivVinculo01TextBox.KeyDown, anivVinculo02TextBox.KeyDown,
            anivVinculo03TextBox.KeyDown, atuarialCheckBox.KeyDown, calcuAuxDoeSomAcidTraCheckBox.KeyDown, calculaComboBox.KeyDown, cancelarEmpenhoComboBox.KeyDown,
            codIncPisPasepComboBox.KeyDown, codigoBancoTextBox.KeyDown, codigoTextBox.KeyDown, decimoTerRelarorioComboBox.KeyDown, decimoTerceiroComboBox.KeyDown,
            descricaoTextBox.KeyDown, divisorComboBox.KeyDown, elementoDespesaTextBox.KeyDown, empenhoComboBox.KeyDown, empenhoRelatorioComboBox.KeyDown,
            feriasComboBox.KeyDown, fgtsComboBox.KeyDown, fgtsRelatorioComboBox.KeyDown, fichaReceitaTextBox.KeyDown, fichaTextBox.KeyDown, fornecedorTextBox.KeyDown,
            inssComboBox.KeyDown, inssRelatorioComboBox.KeyDown, irrfComboBox.KeyDown, irrfRelatorioComboBox.KeyDown, itemComboBox.KeyDown, itemTextBox.KeyDown,
            janCalAniJanFevCheckBox.KeyDown, lancamentoComboBox.KeyDown, lancamentoReceitaOrcamenComboBox.KeyDown, licencaMaternidadeComboBox.KeyDown,
            licencaPremioComboBox.KeyDown, margConsigCompulsorioDVDCheckBox.KeyDown, margConsignavelDVDCheckBox.KeyDown, mesAniversarioComboBox.KeyDown,
            naoCalAuxDoencaCheckBox.KeyDown, naoCalLincMatCheckBox.KeyDown, naoPagaProAnoAdmCheckBox.KeyDown, naoUnifLincMaterCheckBox.KeyDown,
            naoUnificaAuxDoencaCheckBox.KeyDown, naturezaComboBox.KeyDown, novCalcAniNovDezCheckBox.KeyDown, oculHolWebCheckBox.KeyDown, operadorComboBox.KeyDown,
            parametroBaseCalculoTextBox.KeyDown, portTranTotalMesCheckBox.KeyDown, portTranpTotalBrutoLiquidoCheckBox.KeyDown, prioridadeNumericUpDown.KeyDown,
            propTempServicoCheckBox.KeyDown, quantMesesAteMesAniCheckBox.KeyDown, raisTextBox.KeyDown, recalBasePrevidenciaCheckBox.KeyDown,
            recalFinalCalculoCheckBox.KeyDown, rescisaoCheckBox.KeyDown, rescisaoComboBox.KeyDown, rppsComboBox.KeyDown, rppsRelatorioComboBox.KeyDown,
            siopeRemuneracaoCheckBox.KeyDown, siopeVencimentoCheckBox.KeyDown, subelementoTextBox.KeyDown, tetoConstitucionalComboBox.KeyDown,
            tipoMovimentoComboBox.KeyDown, tipoVerbaTextBox.KeyDown, valItemIntCheckBox.KeyDown, valorBaseIntegralRadioButton.KeyDown
        ' Only Enter is handled; every other key keeps its normal behaviour.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim campo = CType(sender, Control)
        ' Only an empty TextBox opens a search; combos and filled boxes just move on. A box with
        ' no search, such as the description, gets "" from PesquisarCodigo and also just moves on.
        If TypeOf campo Is TextBox AndAlso campo.Text = "" Then
            Dim codigo = PesquisarCodigo(campo)
            If codigo <> "" Then campo.Text = codigo
        End If
        ' The arguments mean forward, tab stops only, nested containers included, and wrap at the
        ' end.
        SelectNextControl(campo, True, True, True, True)
    End Sub

    ''' <summary>Enter pressed on a check box, a "..." button or the payslip summary moves on as well.</summary>
    Private Sub proximoCampo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ativoCheckBox.KeyPress, atualizarBaseAcorSalaMinCheckBox.KeyPress,
            baseCalculoNuncaMenorSalMinCheckBox.KeyPress, calcularPropDiasTrabaCheckBox.KeyPress, contribuicaoSindicalLaboralCheckBox.KeyPress,
            pesquisa13SalarioButton.KeyPress, pesquisaFeriasButton.KeyPress, pesquisaLicencaMaternidadeButton.KeyPress, resumoHolerithTextBox.KeyPress
        ' These controls raise Enter only as a KeyPress character. Marking it handled keeps the
        ' key from acting on the control, for example typing into the summary box.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub numeros_KeyPress(sender As Object, e As KeyPressEventArgs) Handles anivVinculo01TextBox.KeyPress, anivVinculo02TextBox.KeyPress, anivVinculo03TextBox.KeyPress,
            codigoBancoTextBox.KeyPress, codigoTextBox.KeyPress, elementoDespesaTextBox.KeyPress, fichaReceitaTextBox.KeyPress, fichaTextBox.KeyPress,
            fornecedorTextBox.KeyPress, itemTextBox.KeyPress, subelementoTextBox.KeyPress, tipoVerbaTextBox.KeyPress
        ' A zero result from Utils.SoNumeros discards the typed character before it reaches the
        ' box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub decimais_KeyPress(sender As Object, e As KeyPressEventArgs) Handles baseTextBox.KeyPress, percentualTextBox.KeyPress, valorReferenciaTextBox.KeyPress, variavelTextBox.KeyPress
        ' The box itself is passed along with the character, so the check can take into account
        ' what the box already holds.
        If Utils.SoDecimal(Asc(e.KeyChar), sender) = 0 Then e.Handled = True
    End Sub

    Private Sub decimais_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles baseTextBox.Validating, percentualTextBox.Validating,
            valorReferenciaTextBox.Validating, variavelTextBox.Validating
        Dim caixa = CType(sender, TextBox)
        ' A dot is turned into a comma before formatting to two decimals, so "10.5" is shown as
        ' "10,5" with two decimals. ValorDecimal turns the comma back into a dot on save.
        If caixa.Text <> "" Then caixa.Text = Utils.FormatDecimal(Replace(caixa.Text, ".", ","), 2)
    End Sub

    ''' <summary>A typed letter picks the first option starting with it: the combos keep to their lists.</summary>
    Private Sub combo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles divisorComboBox.KeyPress, empenhoComboBox.KeyPress, fgtsComboBox.KeyPress,
            inssComboBox.KeyPress, irrfComboBox.KeyPress, itemComboBox.KeyPress, lancamentoComboBox.KeyPress, operadorComboBox.KeyPress, rppsComboBox.KeyPress,
            tetoConstitucionalComboBox.KeyPress
        Dim combo = CType(sender, System.Windows.Forms.ComboBox)
        ' Control characters such as Backspace pass through untouched, and so does any key on a
        ' combo with no options.
        If Char.IsControl(e.KeyChar) Or combo.Items.Count = 0 Then Exit Sub
        ' The typed character never reaches the text. The only way to change the value is to pick
        ' an option, and a letter matching no option changes nothing.
        e.Handled = True
        For i = 0 To combo.Items.Count - 1
            ' Matching ignores case and stops at the first hit, so with "Sim" and "Não", typing
            ' "n" selects "Não".
            If combo.Items(i).ToString.StartsWith(e.KeyChar.ToString, StringComparison.OrdinalIgnoreCase) Then combo.SelectedIndex = i : Exit For
        Next
    End Sub

#End Region

End Class

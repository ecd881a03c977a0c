' Configures the selection form for whichever calling screen gbtela names, then loads its grids.
' travaTab maps that screen name to a set of enabled tab pages, a starting page and the state of
' gravarCheckBox. AlimentaGrids then reads those PageEnabled flags back and fills only the grids
' of enabled pages, so travaTab must run first. Each grid loader fetches the full record list and
' the codes saved for the same gbtela, and sets each record's Selecionado flag before binding the
' list to its grid. Employees and work locations treat saved codes as the ticked ones, items treat
' them as the unticked ones, and an empty saved list ticks everything.
Imports System.Linq
Imports Business

Partial Public Class SelecaoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without a return type and never assigns a result, so callers get Nothing; its whole
    ''' effect is on the form's controls. Branches are tested in order against exact screen names,
    ''' and the first match wins. Under VB's default Option Compare Binary the match is
    ''' case-sensitive, so a name with different casing falls through every branch and leaves the
    ''' pages as they already were.
    ''' </summary>
    Public Function travaTab()
        ' The empty Catch discards any exception, so a failure partway keeps the assignments made
        ' so far and skips the rest without any message.
        Try

            ' Re-enabled before branching so that a disabled state from an earlier call does not
            ' carry over. Only frmwebsenha, HolerithMensagemWebForm, ReciboPagamentoForm and
            ' AberturaContaCSVForm switch it off again. Its checked state is changed only where a
            ' branch sets it, so otherwise the box keeps whatever tick it already had.
            gravarCheckBox.Enabled = True


            '-----------Tabs que devem aparecer-------------------------
            If gbtela = "CalculoForm" Then
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = True
                Me.funcaoTabPage.PageEnabled = False
                Me.funcionarioTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.funcionarioTabPage
                Me.itemTabPage.PageEnabled = True
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = True
                Me.rhControleTabPage.PageEnabled = True
                Me.rhResponsavelTabPage.PageEnabled = True
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
            ElseIf gbtela = "FPPE89" Or gbtela = "TransparenciaForm" Then
                Me.empresaTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.empresaTabPage
                Me.secaoTabPage.PageEnabled = False
                Me.funcaoTabPage.PageEnabled = True
                Me.funcionarioTabPage.PageEnabled = True
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = True
                Me.rhControleTabPage.PageEnabled = True
                Me.rhResponsavelTabPage.PageEnabled = True
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
                Me.gravarCheckBox.CheckState = CheckState.Checked
            ElseIf gbtela = "FrmIncidenciaPrev" Or gbtela = "frmimprimir_compara" Or gbtela = "frmwebsenha" Or gbtela = "HolerithMensagemWebForm" Then
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = False
                Me.funcaoTabPage.PageEnabled = False
                ' The starting page is chosen here before its PageEnabled is set on the next line,
                ' but the branch leaves it enabled.
                Me.selecaoTabControl.SelectedTabPage = Me.funcionarioTabPage
                Me.funcionarioTabPage.PageEnabled = True
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = True
                Me.rhControleTabPage.PageEnabled = True
                Me.rhResponsavelTabPage.PageEnabled = True
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False

                ' For the two web screens the box is ticked and then disabled, so the user cannot
                ' untick it. FrmIncidenciaPrev and frmimprimir_compara keep it enabled from the
                ' top of the method.
                If gbtela = "frmwebsenha" Or gbtela = "HolerithMensagemWebForm" Then
                    gravarCheckBox.CheckState = CheckState.Checked
                    gravarCheckBox.Enabled = False
                End If
            ElseIf gbtela = "FraFreq" Then
            ElseIf gbtela = "LiquidosForm" Then
                Me.empresaTabPage.PageEnabled = False
                ' The section page is the starting page; the employee page stays enabled, while
                ' every RH and location page is disabled.
                Me.selecaoTabControl.SelectedTabPage = Me.secaoTabPage
                Me.secaoTabPage.PageEnabled = True
                Me.funcaoTabPage.PageEnabled = False
                Me.funcionarioTabPage.PageEnabled = True
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
            ElseIf gbtela = "FrmSituacaoLicencaPremio" Or gbtela = "SituacaoFeriasForm" Then

                Me.empresaTabPage.PageEnabled = False
                ' These two screens are the only ones besides FPPE67, FPPE96, ReciboPagamentoForm
                ' and ResumoDepartamentoFormGeral that enable the especialidade page.
                Me.selecaoTabControl.SelectedTabPage = Me.secaoTabPage
                Me.secaoTabPage.PageEnabled = True
                Me.funcaoTabPage.PageEnabled = True
                Me.funcionarioTabPage.PageEnabled = True
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = True
                Me.rhControleTabPage.PageEnabled = True
                Me.rhResponsavelTabPage.PageEnabled = True
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = True
                Me.vinculoTabPage.PageEnabled = False
            ElseIf gbtela = "FrmGeraBanco" Then
            ElseIf gbtela = "FPPE75" Or gbtela = "WebEnviar" Or gbtela = "FrmRecalcular" Then
            ElseIf gbtela = "FrmRel13Salario" Then
            ElseIf gbtela = "FichaFinanceiraForm" Or gbtela = "FrmRelGeralRH" Or gbtela = "RelAnualItem" Then
                ' These screens open on the item page, so the item grid is what the user sees
                ' first.
                Me.selecaoTabControl.SelectedTabPage = Me.itemTabPage
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = False
                ' In this shared branch only FichaFinanceiraForm also gets the funcao page;
                ' FrmRelGeralRH and RelAnualItem offer only employees and items.
                If gbtela = "FichaFinanceiraForm" Then
                    Me.funcaoTabPage.PageEnabled = True
                Else
                    Me.funcaoTabPage.PageEnabled = False
                End If
                Me.funcionarioTabPage.PageEnabled = True
                Me.itemTabPage.PageEnabled = True
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
                Me.gravarCheckBox.CheckState = CheckState.Checked
            ElseIf gbtela = "FrmValorDia" Then
            ElseIf gbtela = "FPPL16" Or gbtela = "RelatorioGeralFuncionarioForm" Then
                Me.empresaTabPage.PageEnabled = False
                ' The box is ticked for these screens, but it stays editable because nothing in
                ' this branch disables it.
                Me.selecaoTabControl.SelectedTabPage = Me.secaoTabPage
                Me.secaoTabPage.PageEnabled = True
                Me.funcaoTabPage.PageEnabled = True
                Me.funcionarioTabPage.PageEnabled = True
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
                Me.gravarCheckBox.CheckState = CheckState.Checked

            ElseIf gbtela = "FichaContagemTempoForm" Or gbtela = "FrmReestruturacaoFaixaSalarial" Or gbtela = "RelatorioBruto" Then
                ' Only the funcao page is enabled for these screens, so AlimentaGrids loads no
                ' employee or item grid for them.
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = False
                Me.selecaoTabControl.SelectedTabPage = Me.funcaoTabPage
                Me.funcaoTabPage.PageEnabled = True
                Me.funcionarioTabPage.PageEnabled = False
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False

            ElseIf gbtela = "FrmCargoseVagas" Then
            ElseIf gbtela = "ControleFeriasForm" Or gbtela = "FrmAvisoFerias" Then

                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = False
                ' The user starts on funcao, while employees and RH responsible stay reachable as
                ' further filters.
                Me.selecaoTabControl.SelectedTabPage = Me.funcaoTabPage
                Me.funcaoTabPage.PageEnabled = True
                Me.funcionarioTabPage.PageEnabled = True
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = True
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False

            ElseIf gbtela = "RelatorioFolhaPagamentoForm" Then
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = True
                Me.funcaoTabPage.PageEnabled = True
                Me.funcionarioTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.funcionarioTabPage
                Me.itemTabPage.PageEnabled = True
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = True
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
            ElseIf gbtela = "DependenteForm" Then
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = False
                Me.funcaoTabPage.PageEnabled = False
                Me.funcionarioTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.funcionarioTabPage
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
            ElseIf gbtela = "FPPE67" Or gbtela = "FPPE96" Then

                ' The employee page is disabled here, so these screens filter only by section,
                ' function, work location and specialty.
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.secaoTabPage
                Me.funcaoTabPage.PageEnabled = True
                Me.funcionarioTabPage.PageEnabled = False
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = True
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = True
                Me.vinculoTabPage.PageEnabled = False
            ElseIf gbtela = "FrmRelAssinatura" Then
            ElseIf gbtela = "ReciboPagamentoForm" Then
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.secaoTabPage
                Me.funcaoTabPage.PageEnabled = True
                Me.funcionarioTabPage.PageEnabled = True
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = True
                Me.vinculoTabPage.PageEnabled = False
                ' ReciboPagamentoForm is the one screen that forces the box unticked and disabled,
                ' the reverse of the two web screens above.
                Me.gravarCheckBox.CheckState = CheckState.Unchecked
                Me.gravarCheckBox.Enabled = False
            ElseIf gbtela = "FrmConsultaValorItem" Then
            ElseIf gbtela = "ManadForm" Then
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = False
                Me.funcaoTabPage.PageEnabled = False
                Me.funcionarioTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.funcionarioTabPage
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
                ' ManadForm starts ticked but editable, whereas AberturaContaCSVForm below ticks
                ' the box and also locks it.
                Me.gravarCheckBox.CheckState = CheckState.Checked
                Me.gravarCheckBox.Enabled = True
            ElseIf gbtela = "AberturaContaCSVForm" Then
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = True
                Me.funcaoTabPage.PageEnabled = False
                Me.funcionarioTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.funcionarioTabPage
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
                Me.gravarCheckBox.CheckState = CheckState.Checked
                Me.gravarCheckBox.Enabled = False
            ElseIf gbtela = "ResumoDepartamentoFormGeral" Then
                Me.empresaTabPage.PageEnabled = True
                Me.secaoTabPage.PageEnabled = True
                Me.funcaoTabPage.PageEnabled = False
                Me.funcionarioTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.funcionarioTabPage
                Me.itemTabPage.PageEnabled = True
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = True
                Me.rhControleTabPage.PageEnabled = True
                Me.rhResponsavelTabPage.PageEnabled = True
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = True
                Me.vinculoTabPage.PageEnabled = False
                Me.gravarCheckBox.CheckState = CheckState.Checked
            ElseIf gbtela = "TrabalhadorJornadaForm" Then
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = False
                Me.funcaoTabPage.PageEnabled = False
                Me.funcionarioTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.funcionarioTabPage
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
                ' Hidden rather than disabled. Nothing in this method sets Visible back to True,
                ' so once hidden the box stays hidden on this form instance even if travaTab runs
                ' again for another screen.
                Me.gravarCheckBox.Visible = False
            ElseIf gbtela = "BloqueioItemForm" Then
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = False
                Me.funcaoTabPage.PageEnabled = False
                Me.funcionarioTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.funcionarioTabPage
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
                ' Same hidden save box as TrabalhadorJornadaForm; the two screens also share an
                ' identical page layout.
                Me.gravarCheckBox.Visible = False
            ElseIf gbtela = "LancamentosFaltasForm" Then
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = True
                Me.funcaoTabPage.PageEnabled = True
                Me.funcionarioTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.funcionarioTabPage
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
            ElseIf gbtela = "RelatorioItemAdicionalTempoServicoForm" Then
                ' The only layout with the item page as its sole enabled page, so just the item
                ' grid is loaded.
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = False
                Me.funcaoTabPage.PageEnabled = False
                Me.funcionarioTabPage.PageEnabled = False
                Me.itemTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.itemTabPage
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
            ElseIf gbtela = "ResumoDepartamentoFormSecao" Then
                ' Only the section page is enabled, so AlimentaGrids fills just the section grid
                ' for this screen.
                Me.empresaTabPage.PageEnabled = False
                Me.secaoTabPage.PageEnabled = True
                Me.selecaoTabControl.SelectedTabPage = Me.secaoTabPage
                Me.funcaoTabPage.PageEnabled = False
                Me.funcionarioTabPage.PageEnabled = False
                Me.itemTabPage.PageEnabled = False
                Me.impressaoTabPage.PageEnabled = False
                Me.localTrabalhoTabPage.PageEnabled = False
                Me.rhControleTabPage.PageEnabled = False
                Me.rhResponsavelTabPage.PageEnabled = False
                Me.secretariaTabPage.PageEnabled = False
                Me.especialidadeTabPage.PageEnabled = False
                Me.vinculoTabPage.PageEnabled = False
                Me.gravarCheckBox.CheckState = CheckState.Checked
            End If

            ' FrmRecalcular falls into an empty branch above; this separate check keeps its box
            ' enabled, which matches the state already set at the top.
            If gbtela = "FrmRecalcular" Then
                gravarCheckBox.Enabled = True
            End If

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Must run after travaTab, because the PageEnabled flags it reads decide which grids are
    ''' queried and bound; a disabled page never has its grid loaded. secretaria and impressao have
    ''' no loader here, so their pages are never filled by this method.
    ''' </summary>
    Public Sub AlimentaGrids()
        Try
            ' The loaders run in this fixed order. The shown loaders each catch their own errors,
            ' so a failure inside one does not stop the ones after it.
            If empresaTabPage.PageEnabled = True Then
                AlimentaGridFirma()
            End If
            If secaoTabPage.PageEnabled = True Then
                AlimentaGridSecao()
            End If
            If funcaoTabPage.PageEnabled = True Then
                AlimentaGridFuncao()
            End If
            If funcionarioTabPage.PageEnabled = True Then
                AlimentaGridFuncionario()
            End If
            If itemTabPage.PageEnabled = True Then
                AlimentaGridItem()
            End If
            If localTrabalhoTabPage.PageEnabled = True Then
                AlimentaGridLocalTrabalho()
            End If
            If rhControleTabPage.PageEnabled = True Then
                AlimentaGridRHControle()
            End If
            If rhResponsavelTabPage.PageEnabled = True Then
                AlimentaGridRHResponsavel()
            End If
            If especialidadeTabPage.PageEnabled = True Then
                AlimentaGridEspecialidade()
            End If
            If vinculoTabPage.PageEnabled = True Then
                AlimentaGridVinculo()
            End If

            ' alimentou is 1 only while CheckState is assigned. That assignment can raise the
            ' box's change events synchronously, so code reacting during that window sees 1 and
            ' can tell this programmatic tick apart from a user click. If the assignment throws,
            ' the Catch skips the reset and alimentou stays 1.
            alimentou = 1
            marcarCheckBox.CheckState = CheckState.Checked
            alimentou = 0

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the employees returned for this screen and ticks them from the codes saved for the
    ''' same gbtela. funcionarioList and selecaoFuncionarioList are not declared here, so they
    ''' outlive this call and other code in the form can read them afterwards.
    ''' </summary>
    Public Sub AlimentaGridFuncionario()
        Try
            funcionarioList = New FuncionarioBusiness().ListFuncionarioSelecao(gbtela)
            ' Only the Codigo of each saved row is kept, giving a flat list for membership tests.
            ' ToList builds it once, so the loops below do not query again.
            selecaoFuncionarioList = (From r In New SelecaoFuncionarioBusiness().List(gbtela) Select r.Codigo).ToList()
            ' With nothing saved, Contains is always False, so every employee comes out ticked and
            ' the first use of a screen starts with all selected. Example: employees 10, 20 and 30
            ' with no saved codes load with three ticks.
            If selecaoFuncionarioList.Count = 0 Then

                For Each funcionario As Funcionario In funcionarioList

                    If selecaoFuncionarioList.Contains(funcionario.Codigo) Then
                        funcionario.Selecionado = False
                    Else
                        funcionario.Selecionado = True
                    End If
                Next

                ' The grid is bound only after every Selecionado flag is set, so its first display
                ' already shows the final ticks.
                funcionarioGridControl.DataSource = funcionarioList
            Else
                ' Once codes exist, they are the ticked ones. Example: employees 10, 20 and 30
                ' with saved code 20 load with only 20 ticked. Each Contains scans the saved list,
                ' so the work grows with the number of employees times the number of saved codes.
                For Each funcionario As Funcionario In funcionarioList
                    If selecaoFuncionarioList.Contains(funcionario.Codigo) Then
                        funcionario.Selecionado = True
                    Else
                        funcionario.Selecionado = False
                    End If
                Next
                funcionarioGridControl.DataSource = funcionarioList
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the full item list without any gbtela filter and ticks it from the item codes saved
    ''' for this screen. itemList outlives the call, while the saved codes stay local.
    ''' </summary>
    Public Sub AlimentaGridItem()
        Try
            itemList = New ItemBusiness().ListItemSelecao()
            Dim selecaoItemList As IEnumerable(Of Integer) = (From r In New SelecaoItemBusiness().List(gbtela) Select r.Item).ToList()
            ' With nothing saved, Contains is always False and every item is ticked. That is the
            ' same result the other branch gives, so both paths apply one rule: an item is ticked
            ' exactly when its code is not saved.
            If selecaoItemList.Count = 0 Then

                For Each item As Item In itemList
                    If selecaoItemList.Contains(item.Codigo) Then
                        item.Selecionado = False
                    Else
                        item.Selecionado = True
                    End If
                Next

                itemGridControl.DataSource = itemList

            Else
                ' The saved items are the unticked ones (GravaItem writes those), so they load unticked.
                For Each item As Item In itemList
                    ' Example: items 1, 2 and 3 with saved code 2 load with 1 and 3 ticked and 2
                    ' unticked. This is the opposite of how saved employee and work-location codes
                    ' load.
                    If selecaoItemList.Contains(item.Codigo) Then
                        item.Selecionado = False
                    Else
                        item.Selecionado = True
                    End If
                Next
                itemGridControl.DataSource = itemList
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works like AlimentaGridFuncionario, but for work locations. The master list comes from
    ''' List() with no screen filter, while the saved codes are read from each row's LocalTrabalho
    ''' property for this gbtela.
    ''' </summary>
    Public Sub AlimentaGridLocalTrabalho()
        Try
            localTrabalhoList = New LocalTrabalhoBusiness().List()
            Dim selecaoLocalTrabalhoList As IEnumerable(Of Integer) = (From r In New SelecaoLocalTrabalhoBusiness().List(gbtela) Select r.LocalTrabalho).ToList()
            ' With no saved codes, every location is ticked. Example: locations 1 and 2 with
            ' nothing saved both load ticked.
            If selecaoLocalTrabalhoList.Count = 0 Then
                For Each localTrabalho As LocalTrabalho In localTrabalhoList
                    If selecaoLocalTrabalhoList.Contains(localTrabalho.Codigo) Then
                        localTrabalho.Selecionado = False
                    Else
                        localTrabalho.Selecionado = True
                    End If
                Next
                localTrabalhoGridControl.DataSource = localTrabalhoList
            Else
                ' Here the saved codes are the ticked ones. Example: locations 1 and 2 with saved
                ' code 2 load with only 2 ticked.
                For Each localTrabalho As LocalTrabalho In localTrabalhoList
                    If selecaoLocalTrabalhoList.Contains(localTrabalho.Codigo) Then
                        localTrabalho.Selecionado = True
                    Else
                        localTrabalho.Selecionado = False
                    End If
                Next
                localTrabalhoGridControl.DataSource = localTrabalhoList
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class

' Saves the user's choices from the selection form. On Save, every selection table keyed by gbtela
' is cleared first, so the inserts that follow are not added on top of rows from an earlier save.
' Each list is then either inserted row by row through its Business class or, when gravarCheckBox
' is unchecked, kept on the form as a list of codes. Two conventions coexist. Employees, sections
' and functions carry the checked rows. Items, workplaces and the RH lists carry the unchecked
' rows, and an empty unchecked list stands for all selected. Each Grava method catches its own
' errors, so one failing list does not stop the others.
Imports Business

Partial Public Class SelecaoForm
    Inherits System.Windows.Forms.Form

#Region "Load"

    ''' <summary>
    ''' Runs TravaTab and then AlimentaGrids when the form loads.
    ''' </summary>
    Private Sub SelecaoForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'Controle para os Tabs
        TravaTab()

        AlimentaGrids()
    End Sub

#End Region

#Region "Delete"

    ''' <summary>
    ''' Clears the saved selection for gbtela in ten tables, one Business class each. The function
    ''' has no As clause, so it returns Object. An exception shows the message and yields Nothing,
    ''' and any Delete after the failing one is not run.
    ''' </summary>
    Function Deletaselecao()
        Try
            Dim senDeleteSucesso As Boolean

            ' Each Delete runs whatever the previous one returned. The variable keeps only the
            ' last result, which comes from SelecaoVinculoBusiness.
            senDeleteSucesso = (New SelecaoFuncionarioBusiness).Delete(gbtela)
            senDeleteSucesso = (New SelecaoFirmaBusiness).Delete(gbtela)
            senDeleteSucesso = (New SelecaoItemBusiness).Delete(gbtela)
            senDeleteSucesso = (New SelecaoSecaoBusiness).Delete(gbtela)
            senDeleteSucesso = (New SelecaoFuncaoBusiness).Delete(gbtela)
            senDeleteSucesso = (New SelecaoLocalTrabalhoBusiness).Delete(gbtela)
            senDeleteSucesso = (New SelecaoRHControleBusiness).Delete(gbtela)
            senDeleteSucesso = (New SelecaoRHResponsavelBusiness).Delete(gbtela)
            senDeleteSucesso = (New SelecaoEspecialidadeBusiness).Delete(gbtela)
            senDeleteSucesso = (New SelecaoVinculoBusiness).Delete(gbtela)


            Return senDeleteSucesso

        Catch ex As Exception
            MsgBox("Erro ao deletar seleção!", MsgBoxStyle.Critical, "Delete")
            Return Nothing

        End Try

    End Function

#End Region

#Region "Gravar"

    ''' <summary>
    ''' Deletaselecao runs even when nothing will be inserted, so proceeding without saving still
    ''' clears the rows stored for gbtela. Its return value is ignored, and the Grava calls run
    ''' whatever it returns.
    ''' </summary>
    Private Sub SalvarButton_Click(sender As System.Object, e As System.EventArgs) Handles salvarButton.Click

        If Not gravarCheckBox.Checked Then
            ' The user can cancel only when saving is off. Answering No leaves the form open with
            ' nothing deleted.
            If MsgBox("Alguns relatórios podem ter uma melhor performance se a seleção for gravada. Deseja prosseguir sem gravar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If


        Deletaselecao()

        GravaFirma()
        GravaSecao()
        GravaFuncao()
        GravaFuncionario()
        GravaItem()
        GravaLocalTrabalho()
        GravaRHControle()
        GravaRHResponsavel()

        GravaEspecialidade()
        GravaVinculo()

        ' The form closes after every list is processed, even when a Grava method showed an error,
        ' since each one catches its own exception.
        Me.Close()
    End Sub

    ''' <summary>
    ''' With gravarCheckBox checked, each checked employee is inserted for gbtela, one call per row.
    ''' Otherwise the codes are only kept on the form. A Nothing funcionarioList skips both paths
    ''' and leaves the in-memory field unchanged.
    ''' </summary>
    Function GravaFuncionario()
        Try

            If Not funcionarioList Is Nothing Then
                Dim funcionariosSelecionadosList = Me.funcionarioList.Where(Function(x) x.Selecionado).ToList
                If gravarCheckBox.Checked Then
                    Dim senInsertSucesso As Boolean
                    For Each item In funcionariosSelecionadosList

                        senInsertSucesso = (New SelecaoFuncionarioBusiness).Insert(item, gbtela)
                        'deixa ao sistema respirar, caso contrario congela
                        Application.DoEvents()
                    Next
                Else
                    ' The field receives the Codigo of the checked employees, so codes 10 checked
                    ' and 20 unchecked give {10}. An empty result stays an empty list rather than
                    ' becoming Nothing, unlike GravaItem.
                    Me.funcionariosNaoSelecionadosList = Me.funcionarioList.Where(Function(x) x.Selecionado).Select(Function(x) x.Codigo).ToList

                End If

            End If

        Catch ex As Exception
            ' An exception ends the loop at the failing row, and rows already inserted are not
            ' undone here.
            MsgBox("Erro ao gravar seleção dos Funcionários!", MsgBoxStyle.Critical, "Insert")
        End Try
    End Function
    ''' <summary>
    ''' Follows the same pattern as GravaFuncionario for sections: checked rows are inserted, or
    ''' their codes are stored in secoesNaoSelecionadosList.
    ''' </summary>
    Function GravaSecao()
        Try
            If Not secaoList Is Nothing Then


                Dim secoesSelecionadosList = Me.secaoList.Where(Function(x) x.Selecionado).ToList


                If gravarCheckBox.Checked Then
                    Dim senInsertSucesso As Boolean
                    For Each item In secoesSelecionadosList

                        senInsertSucesso = (New SelecaoSecaoBusiness).Insert(item, gbtela)
                        'deixa ao sistema respirar, caso contrario congela
                        Application.DoEvents()
                    Next


                Else
                    Me.secoesNaoSelecionadosList = Me.secaoList.Where(Function(x) x.Selecionado).Select(Function(x) x.Codigo).ToList
                End If

            End If


        Catch ex As Exception
            MsgBox("Erro ao gravar seleção de seções!", MsgBoxStyle.Critical, "Insert")
        End Try
    End Function
    ''' <summary>
    ''' Follows the same pattern for functions, and the stored field is fucaoNaoSelecionadosList.
    ''' </summary>
    Function GravaFuncao()
        Try
            If Not funcaoList Is Nothing Then


                Dim funcoesSelecionadosList = Me.funcaoList.Where(Function(x) x.Selecionado).ToList


                If gravarCheckBox.Checked Then
                    Dim senInsertSucesso As Boolean
                    For Each item In funcoesSelecionadosList

                        senInsertSucesso = (New SelecaoFuncaoBusiness).Insert(item, gbtela)
                        'deixa ao sistema respirar, caso contrario congela
                        Application.DoEvents()
                    Next
                Else
                    Me.fucaoNaoSelecionadosList = Me.funcaoList.Where(Function(x) x.Selecionado).Select(Function(x) x.Codigo).ToList
                End If
            End If


        Catch ex As Exception
            MsgBox("Erro ao gravar seleção da Função!", MsgBoxStyle.Critical, "Insert")
        End Try
    End Function
    ''' <summary>
    ''' Unlike the three methods above, items work with the unchecked rows. Those rows are inserted
    ''' when saving, and their codes are kept otherwise.
    ''' </summary>
    Function GravaItem()
        Try
            If Not itemList Is Nothing Then


                Dim itemNaoSelecionados = Me.itemList.Where(Function(x) Not x.Selecionado).ToList


                If gravarCheckBox.Checked Then
                    Dim senInsertSucesso As Boolean
                    For Each item In itemNaoSelecionados

                        senInsertSucesso = (New SelecaoItemBusiness).Insert(item, gbtela)
                        'deixa ao sistema respirar, caso contrario congela
                        Application.DoEvents()
                    Next

                Else
                    'não salvando no banco coloca a lista dos desmarcados
                    'so armazena os desmarcados pois na importacao da lista, caso nenhum esteja marcado, significa que todos estao selecionados
                    Me.itemNaoSelecionadosList = Me.itemList.Where(Function(item) item.Selecionado = False).Select(Function(x) x.Codigo).ToList

                    ' With codes 1, 2 and 3 where 2 is unchecked, the list is {2}. With all
                    ' checked, Count is 0 and the field becomes Nothing, which the existing
                    ' comment says means every item is selected. The Then branch assigns the field
                    ' to itself and changes nothing.
                    If itemNaoSelecionadosList.Count > 0 Then
                        Me.itemNaoSelecionadosList = Me.itemNaoSelecionadosList
                    Else
                        Me.itemNaoSelecionadosList = Nothing
                    End If

                End If

            End If


        Catch ex As Exception
            MsgBox("Erro ao gravar seleção do Item!", MsgBoxStyle.Critical, "Insert")
        End Try
    End Function
    ''' <summary>
    ''' Workplaces follow the item convention: unchecked rows are inserted, or their codes are kept,
    ''' with Nothing when every row is checked.
    ''' </summary>
    Function GravaLocalTrabalho()
        Try
            If Not localTrabalhoList Is Nothing Then


                ' The unchecked rows are computed even when saving is off, but only the insert
                ' loop uses this list.
                Dim localTrabalhoNaoSelecionados = Me.localTrabalhoList.Where(Function(x) Not x.Selecionado).ToList


                If gravarCheckBox.Checked Then
                    Dim senInsertSucesso As Boolean
                    For Each item In localTrabalhoNaoSelecionados

                        senInsertSucesso = (New SelecaoLocalTrabalhoBusiness).Insert(item, gbtela)
                        'deixa ao sistema respirar, caso contrario congela
                        Application.DoEvents()
                    Next

                Else
                    'não salvando no banco coloca a lista dos desmarcados
                    'so armazena os desmarcados pois na importacao da lista, caso nenhum esteja marcado, significa que todos estao selecionados
                    Me.localTrabalhoNaoSelecionadosList = Me.localTrabalhoList.Where(Function(localTrabalho) localTrabalho.Selecionado = False).Select(Function(x) x.Codigo).ToList

                    If Me.localTrabalhoNaoSelecionadosList.Count > 0 Then
                        Me.localTrabalhoNaoSelecionadosList = Me.localTrabalhoNaoSelecionadosList
                    Else
                        Me.localTrabalhoNaoSelecionadosList = Nothing
                    End If

                End If

            End If


        Catch ex As Exception
            MsgBox("Erro ao gravar seleção do LocalTrabalho!", MsgBoxStyle.Critical, "Insert")
        End Try
    End Function
    ''' <summary>
    ''' RH control uses the unchecked-row convention as well. A Nothing rhControleList leaves
    ''' RHControleNaoSelecionadosList as it was.
    ''' </summary>
    Function GravaRHControle()
        Try
            If Not rhControleList Is Nothing Then


                Dim rhControleNaoSelecionados = Me.rhControleList.Where(Function(x) x.Selecionado = False).ToList


                If gravarCheckBox.Checked Then
                    Dim senInsertSucesso As Boolean
                    For Each item In rhControleNaoSelecionados

                        senInsertSucesso = (New SelecaoRHControleBusiness).Insert(item, gbtela)
                        'deixa ao sistema respirar, caso contrario congela
                        Application.DoEvents()
                    Next

                Else
                    'não salvando no banco coloca a lista dos desmarcados
                    'so armazena os desmarcados pois na importacao da lista, caso nenhum esteja marcado, significa que todos estao selecionados
                    Me.RHControleNaoSelecionadosList = Me.rhControleList.Where(Function(x) x.Selecionado = False).Select(Function(x) x.Codigo).ToList
                    ' As with items, no unchecked row leaves the field as Nothing: all are selected.
                    If Me.RHControleNaoSelecionadosList.Count = 0 Then Me.RHControleNaoSelecionadosList = Nothing

                End If

            End If


        Catch ex As Exception
            MsgBox("Erro ao gravar seleção do RHControle!", MsgBoxStyle.Critical, "Insert")
        End Try
    End Function

    ''' <summary>
    ''' RH responsible uses the unchecked-row convention too. Its insert loop and in-memory field
    ''' mirror GravaRHControle, including Nothing when no row is unchecked.
    ''' </summary>
    Function GravaRHResponsavel()
        Try
            If Not rhResponsavelList Is Nothing Then


                Dim rhResponsavelNaoSelecionados = Me.rhResponsavelList.Where(Function(x) x.Selecionado = False).ToList


                If gravarCheckBox.Checked Then
                    Dim senInsertSucesso As Boolean
                    For Each item In rhResponsavelNaoSelecionados

                        senInsertSucesso = (New SelecaoRHResponsavelBusiness).Insert(item, gbtela)
                        'deixa ao sistema respirar, caso contrario congela
                        Application.DoEvents()
                    Next

                Else
                    'não salvando no banco coloca a lista dos desmarcados
                    'so armazena os desmarcados pois na importacao da lista, caso nenhum esteja marcado, significa que todos estao selecionados
                    Me.RHResponsavelNaoSelecionadosList = Me.rhResponsavelList.Where(Function(x) x.Selecionado = False).Select(Function(x) x.Codigo).ToList
                    ' As with items, no unchecked row leaves the field as Nothing: all are selected.
                    If Me.RHResponsavelNaoSelecionadosList.Count = 0 Then Me.RHResponsavelNaoSelecionadosList = Nothing

                End If

            End If


        Catch ex As Exception
            MsgBox("Erro ao gravar seleção do RHResponsavel!", MsgBoxStyle.Critical, "Insert")
        End Try
    End Function

#End Region

End Class

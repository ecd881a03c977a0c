' Fills the selection grids on this form and drives its "mark all" checkboxes. Each AlimentaGrid
' method loads the full list of one entity and reads the codes saved for the current screen,
' gbtela. It then sets every row's Selecionado flag from those codes and binds the list to its
' grid. The shared marcarCheckBox handler sends a check change to the Marcar method of whichever
' tab is showing. That method rewrites the flags on the same in-memory list the grid is bound to
' and then refreshes the grid. While the alimentou field is 1, the Marcar methods only adjust the
' caption, so flags set during loading are kept; each list field must already be filled before its
' Marcar method walks it.
Imports DevExpress.XtraEditors
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports Business
Partial Public Class SelecaoForm
    Inherits Form


#Region "Métodos"
    ''' <summary>
    ''' Rebuilds the RHControle grid from the full list plus the codes saved for gbtela. Any
    ''' exception is swallowed with no message, so the grid silently keeps its previous DataSource.
    ''' </summary>
    Public Sub AlimentaGridRHControle()
        Try
            ' Each call replaces the field with fresh objects, so flags toggled earlier on the old
            ' list are discarded.
            rhControleList = New RHControleBusiness().List()

            ' Saved selection records are reduced to their RHControle property, which is matched
            ' against each row's Codigo below.
            Dim selecionado As IEnumerable(Of Integer) = New SelecaoRHControleBusiness().List(gbtela).Select(Function(x) x.RHControle).ToList()

            ' When nothing is saved, every row ends up selected: Contains on an empty list is
            ' always false, so each item takes the Else branch. With rows 1, 2 and 3 and no saved
            ' codes, all three are checked.
            If selecionado.Count = 0 Then
                For Each rhctrl As RHControle In rhControleList
                    If selecionado.Contains(rhctrl.Codigo) Then
                        rhctrl.Selecionado = False
                    Else
                        rhctrl.Selecionado = True
                    End If
                Next
                RHControleGridControl.DataSource = rhControleList
            Else
                ' When codes are saved, only those rows are checked. With saved codes 3 and 7 and
                ' rows 1 to 9, rows 3 and 7 become True and the other seven become False.
                For Each rhctrl As RHControle In rhControleList
                    If selecionado.Contains(rhctrl.Codigo) Then
                        rhctrl.Selecionado = True
                    Else
                        rhctrl.Selecionado = False
                    End If
                Next
                ' Binding happens after all flags are set, so the grid reads the final values.
                RHControleGridControl.DataSource = rhControleList
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same load-and-flag scheme as the RHControle grid, matching the RHResponsavel property of the
    ''' saved records against each row's Codigo; errors are shown to the user.
    ''' </summary>
    Public Sub AlimentaGridRHResponsavel()
        Try
            rhResponsavelList = New RHResponsavelBusiness().List()

            ' With no saved records the list is empty, and every responsible row becomes selected.
            Dim selecionado As IEnumerable(Of Integer) = New SelecaoRHResponsavelBusiness().List(gbtela).Select(Function(x) x.RHResponsavel).ToList()

            If selecionado.Count = 0 Then
                For Each rhresp As RHResponsavel In rhResponsavelList
                    If selecionado.Contains(rhresp.Codigo) Then
                        rhresp.Selecionado = False
                    Else
                        rhresp.Selecionado = True
                    End If
                Next
                RHResponsavelGridControl.DataSource = rhResponsavelList
            Else
                For Each rhresp As RHResponsavel In rhResponsavelList
                    If selecionado.Contains(rhresp.Codigo) Then
                        rhresp.Selecionado = True
                    Else
                        rhresp.Selecionado = False
                    End If
                Next
                RHResponsavelGridControl.DataSource = rhResponsavelList
            End If

        Catch ex As Exception
            ' The field may already hold the new list at this point while the grid still shows the
            ' old one, because binding is skipped on failure.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same scheme for especialidades. Here the saved codes are compared with each row's
    ''' Especialidade property rather than with a Codigo.
    ''' </summary>
    Public Sub AlimentaGridEspecialidade()
        Try
            especialidadeList = New EspecialidadeBusiness().List()

            ' Saved records contribute their Especialidade property, matched against the row
            ' property of the same name.
            Dim selecionado As IEnumerable(Of Integer) = New SelecaoEspecialidadeBusiness().List(gbtela).Select(Function(x) x.Especialidade).ToList()

            If selecionado.Count = 0 Then
                For Each espc As Especialidade In especialidadeList
                    If selecionado.Contains(espc.Especialidade) Then
                        espc.Selecionado = False
                    Else
                        espc.Selecionado = True
                    End If
                Next
                especialidadeGridControl.DataSource = especialidadeList
            Else
                For Each espc As Especialidade In especialidadeList
                    If selecionado.Contains(espc.Especialidade) Then
                        espc.Selecionado = True
                    Else
                        espc.Selecionado = False
                    End If
                Next
                especialidadeGridControl.DataSource = especialidadeList
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same scheme for seções. The saved records contribute their own Codigo property, matched
    ''' against each section's Codigo.
    ''' </summary>
    Public Sub AlimentaGridSecao()
        Try
            secaoList = New SecaoBusiness().List()

            Dim selecionado As IEnumerable(Of Integer) = New SelecaoSecaoBusiness().List(gbtela).Select(Function(x) x.Codigo).ToList()

            If selecionado.Count = 0 Then
                For Each sec As Secao In secaoList
                    If selecionado.Contains(sec.Codigo) Then
                        sec.Selecionado = False
                    Else
                        sec.Selecionado = True
                    End If
                Next
                secaoGridControl.DataSource = secaoList
            Else
                For Each sec As Secao In secaoList
                    If selecionado.Contains(sec.Codigo) Then
                        sec.Selecionado = True
                    Else
                        sec.Selecionado = False
                    End If
                Next
                secaoGridControl.DataSource = secaoList
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same scheme for funções. The rows come from ListSecao instead of List.
    ''' </summary>
    Public Sub AlimentaGridFuncao()
        Try
            funcaoList = New FuncaoBusiness().ListSecao

            ' The saved codes are kept in the form field selecaoFuncaoList instead of a local
            ' variable, so they remain available after this call.
            selecaoFuncaoList = New SelecaoFuncaoBusiness().List(gbtela).Select(Function(x) x.Codigo).ToList()

            If selecaoFuncaoList.Count = 0 Then
                For Each func As Funcao In funcaoList
                    If selecaoFuncaoList.Contains(func.Codigo) Then
                        func.Selecionado = False
                    Else
                        func.Selecionado = True
                    End If
                Next
                funcaoGridControl.DataSource = funcaoList
            Else
                For Each func As Funcao In funcaoList
                    If selecaoFuncaoList.Contains(func.Codigo) Then
                        func.Selecionado = True
                    Else
                        func.Selecionado = False
                    End If
                Next
                funcaoGridControl.DataSource = funcaoList
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same scheme for firmas. The saved records' Firma property is matched against each firm's
    ''' Codigo.
    ''' </summary>
    Public Sub AlimentaGridFirma()
        Try
            firmaList = New FirmaBusiness().List()

            ' Stored in the form field selecaoFirmaList, so it outlives this call.
            selecaoFirmaList = New SelecaoFirmaBusiness().List(gbtela).Select(Function(x) x.Firma).ToList()

            If selecaoFirmaList.Count = 0 Then
                For Each fir As Firma In firmaList
                    If selecaoFirmaList.Contains(fir.Codigo) Then
                        fir.Selecionado = False
                    Else
                        fir.Selecionado = True
                    End If
                Next
                firmaGridControl.DataSource = firmaList
            Else
                For Each fir As Firma In firmaList
                    If selecaoFirmaList.Contains(fir.Codigo) Then
                        fir.Selecionado = True
                    Else
                        fir.Selecionado = False
                    End If
                Next
                firmaGridControl.DataSource = firmaList
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same scheme for vínculos. The saved records' Codigo is matched against each row's Codigo.
    ''' </summary>
    Public Sub AlimentaGridVinculo()
        Try
            vinculoList = New VinculoBusiness().List()

            ' Stored in the form field selecaoVinculoList, so it outlives this call.
            selecaoVinculoList = New SelecaoVinculoBusiness().List(gbtela).Select(Function(x) x.Codigo).ToList()

            If selecaoVinculoList.Count = 0 Then
                For Each vinc As Vinculo In vinculoList
                    If selecaoVinculoList.Contains(vinc.Codigo) Then
                        vinc.Selecionado = False
                    Else
                        vinc.Selecionado = True
                    End If
                Next
                vinculoGridControl.DataSource = vinculoList
            Else
                For Each vinc As Vinculo In vinculoList
                    If selecaoVinculoList.Contains(vinc.Codigo) Then
                        vinc.Selecionado = True
                    Else
                        vinc.Selecionado = False
                    End If
                Next
                vinculoGridControl.DataSource = vinculoList
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#Region "Marca Checkbox"

    ''' <summary>
    ''' One checkbox serves many tabs: the current tab page decides which list is marked or
    ''' unmarked.
    ''' </summary>
    Private Sub marcarCheckBox_CheckStateChanged(sender As Object, e As EventArgs) Handles marcarCheckBox.CheckStateChanged
        ' Pages are told apart by their TabIndex values, and the first equal branch wins. A tab
        ' not listed here ignores the checkbox.
        If selecaoTabControl.SelectedTabPage.TabIndex = empresaTabPage.TabIndex Then
            MarcarFirma()
        ElseIf selecaoTabControl.SelectedTabPage.TabIndex = secaoTabPage.TabIndex Then
            MarcarSecoes()
        ElseIf selecaoTabControl.SelectedTabPage.TabIndex = funcionarioTabPage.TabIndex Then
            MarcarFuncionarios()
        ElseIf selecaoTabControl.SelectedTabPage.TabIndex = funcaoTabPage.TabIndex Then
            MarcarFuncao()
        ElseIf selecaoTabControl.SelectedTabPage.TabIndex = itemTabPage.TabIndex Then
            MarcarItem()
        ElseIf selecaoTabControl.SelectedTabPage.TabIndex = localTrabalhoTabPage.TabIndex Then
            MarcarLocalTrabalho()
        ElseIf selecaoTabControl.SelectedTabPage.TabIndex = rhControleTabPage.TabIndex Then
            MarcarRHControle()
        ElseIf selecaoTabControl.SelectedTabPage.TabIndex = rhResponsavelTabPage.TabIndex Then
            MarcarRHResponsavel()
        ElseIf selecaoTabControl.SelectedTabPage.TabIndex = especialidadeTabPage.TabIndex Then
            MarcarEspecialidade()
        ElseIf selecaoTabControl.SelectedTabPage.TabIndex = vinculoTabPage.TabIndex Then
            MarcarVinculo()
        End If
    End Sub


    Public Sub MarcarFuncionarios()

        If alimentou = 1 Then
            marcarCheckBox.Text = "Desmarcar Todos"
        Else
            If marcarCheckBox.Checked = True Then
                For Each funcionario As Funcionario In funcionarioList
                    funcionario.Selecionado = True
                Next

                marcarCheckBox.Text = "Desmarcar Todos"
            Else
                For Each funcionario As Funcionario In funcionarioList
                    funcionario.Selecionado = False
                Next

                marcarCheckBox.Text = "Marcar Todos"
            End If

            ' The flags were changed directly on the bound objects, so the grid is told to re-read
            ' its data.
            funcionarioGridControl.RefreshDataSource()
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as MarcarFuncionarios, applied to secaoList.
    ''' </summary>
    Public Sub MarcarSecoes()

        If alimentou = 1 Then
            marcarCheckBox.Text = "Desmarcar Todos"
        Else
            If marcarCheckBox.Checked = True Then
                For Each sec As Secao In secaoList
                    sec.Selecionado = True
                Next

                marcarCheckBox.Text = "Desmarcar Todos"
            Else
                For Each sec As Secao In secaoList
                    sec.Selecionado = False
                Next

                marcarCheckBox.Text = "Marcar Todos"
            End If

            ' Redraws the sections grid with the flags just written.
            secaoGridControl.RefreshDataSource()
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other Marcar methods, in loading mode this one checks how many firms are
    ''' selected. The caption then reflects what was actually loaded.
    ''' </summary>
    Public Sub MarcarFirma()
        If alimentou = 1 Then
            Dim valida As Integer = firmaList.Where(Function(x) x.Selecionado).Count
            If valida > 0 Then
                marcarCheckBox.Text = "Desmarcar Todos"
            Else
                marcarCheckBox.Text = "Marcar Todos"
                ' If the box was checked, clearing it raises CheckStateChanged again, and the
                ' handler dispatches by the current tab. If that is still the firm tab, the repeat
                ' call finds the count at zero again. The box is then already unchecked, so no
                ' further event is raised.
                marcarCheckBox.CheckState = CheckState.Unchecked
            End If
        Else
            If marcarCheckBox.Checked = True Then
                For Each fir As Firma In firmaList
                    fir.Selecionado = True
                Next

                marcarCheckBox.Text = "Desmarcar Todos"
            Else
                For Each fir As Firma In firmaList
                    fir.Selecionado = False
                Next

                marcarCheckBox.Text = "Marcar Todos"
            End If

            ' Refreshes the firms grid only in the non-loading branch, because only that branch
            ' changes flags.
            firmaGridControl.RefreshDataSource()

        End If
    End Sub

    ''' <summary>
    ''' Same pattern applied to funcaoList, the list filled from ListSecao.
    ''' </summary>
    Public Sub MarcarFuncao()

        If alimentou = 1 Then
            marcarCheckBox.Text = "Desmarcar Todos"
        Else
            If marcarCheckBox.Checked = True Then
                For Each func As Funcao In funcaoList
                    func.Selecionado = True
                Next

                marcarCheckBox.Text = "Desmarcar Todos"
            Else
                For Each func As Funcao In funcaoList
                    func.Selecionado = False
                Next

                marcarCheckBox.Text = "Marcar Todos"
            End If

            funcaoGridControl.RefreshDataSource()

        End If

    End Sub

    ''' <summary>
    ''' Marks or unmarks every item regardless of code. MarcarItemDesconto, by contrast, touches
    ''' only codes of 500 and above.
    ''' </summary>
    Public Sub MarcarItem()

        If alimentou = 1 Then
            marcarCheckBox.Text = "Desmarcar Todos"
        Else
            If marcarCheckBox.Checked = True Then
                For Each itm As Item In itemList
                    itm.Selecionado = True
                Next

                marcarCheckBox.Text = "Desmarcar Todos"
            Else
                For Each itm As Item In itemList
                    itm.Selecionado = False
                Next

                marcarCheckBox.Text = "Marcar Todos"
            End If

            ' Repaints the items grid with the new flags.
            itemGridControl.RefreshDataSource()

        End If

    End Sub

    ''' <summary>
    ''' Same pattern applied to localTrabalhoList.
    ''' </summary>
    Public Sub MarcarLocalTrabalho()

        If alimentou = 1 Then
            marcarCheckBox.Text = "Desmarcar Todos"
        Else
            If marcarCheckBox.Checked = True Then
                For Each localTrab As LocalTrabalho In localTrabalhoList
                    localTrab.Selecionado = True
                Next

                marcarCheckBox.Text = "Desmarcar Todos"
            Else
                For Each localTrab As LocalTrabalho In localTrabalhoList
                    localTrab.Selecionado = False
                Next

                marcarCheckBox.Text = "Marcar Todos"
            End If

            localTrabalhoGridControl.RefreshDataSource()

        End If

    End Sub

    ''' <summary>
    ''' Same pattern applied to rhControleList. This list is replaced whenever
    ''' AlimentaGridRHControle runs.
    ''' </summary>
    Public Sub MarcarRHControle()

        If alimentou = 1 Then
            marcarCheckBox.Text = "Desmarcar Todos"
        Else
            If marcarCheckBox.Checked = True Then
                For Each rhctrl As RHControle In rhControleList
                    rhctrl.Selecionado = True
                Next

                marcarCheckBox.Text = "Desmarcar Todos"
            Else
                For Each rhctrl As RHControle In rhControleList
                    rhctrl.Selecionado = False
                Next

                marcarCheckBox.Text = "Marcar Todos"
            End If

            RHControleGridControl.RefreshDataSource()

        End If

    End Sub

    ''' <summary>
    ''' Same pattern applied to rhResponsavelList.
    ''' </summary>
    Public Sub MarcarRHResponsavel()

        If alimentou = 1 Then
            marcarCheckBox.Text = "Desmarcar Todos"
        Else
            If marcarCheckBox.Checked = True Then
                For Each rhresp As RHResponsavel In rhResponsavelList
                    rhresp.Selecionado = True
                Next

                marcarCheckBox.Text = "Desmarcar Todos"
            Else
                For Each rhresp As RHResponsavel In rhResponsavelList
                    rhresp.Selecionado = False
                Next

                marcarCheckBox.Text = "Marcar Todos"
            End If

            RHResponsavelGridControl.RefreshDataSource()

        End If
    End Sub

    ''' <summary>
    ''' Same pattern applied to especialidadeList.
    ''' </summary>
    Public Sub MarcarEspecialidade()

        If alimentou = 1 Then
            marcarCheckBox.Text = "Desmarcar Todos"
        Else
            If marcarCheckBox.Checked = True Then
                For Each espc As Especialidade In especialidadeList
                    espc.Selecionado = True
                Next

                marcarCheckBox.Text = "Desmarcar Todos"
            Else
                For Each espc As Especialidade In especialidadeList
                    espc.Selecionado = False
                Next

                marcarCheckBox.Text = "Marcar Todos"
            End If

            especialidadeGridControl.RefreshDataSource()

        End If

    End Sub

    ''' <summary>
    ''' Same pattern applied to vinculoList.
    ''' </summary>
    Public Sub MarcarVinculo()


        ' While alimentou is 1 the vinculo flags stay as loaded, as on the other tabs.
        If alimentou = 1 Then
            marcarCheckBox.Text = "Desmarcar Todos"
        Else
            If marcarCheckBox.Checked = True Then
                For Each vinc As Vinculo In vinculoList
                    vinc.Selecionado = True
                Next

                marcarCheckBox.Text = "Desmarcar Todos"
            Else
                For Each vinc As Vinculo In vinculoList
                    vinc.Selecionado = False
                Next

                marcarCheckBox.Text = "Marcar Todos"
            End If

            ' Shows the new vínculo flags in the grid.
            vinculoGridControl.RefreshDataSource()
        End If


    End Sub

#End Region

    Private Sub SelecaoForm_FormClosing(sender As Object, e As FormClosingEventArgs)
    End Sub

    ''' <summary>
    ''' Closes the form. Nothing in this handler writes the grid flags anywhere.
    ''' </summary>
    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This second checkbox acts only while the item tab is showing. On any other tab, its state
    ''' changes without touching any list.
    ''' </summary>
    Private Sub marcarItemCheckBox_CheckStateChanged(sender As Object, e As EventArgs) Handles marcarItemCheckBox.CheckStateChanged
        If selecaoTabControl.SelectedTabPage.TabIndex = itemTabPage.TabIndex Then
            MarcarItemDesconto()
        End If
    End Sub

    ''' <summary>
    ''' Sets or clears the flag only on items whose Codigo is 500 or more, and leaves every other
    ''' item as it was. For example, with codes 120, 500 and 731 and the box checked, 500 and 731
    ''' become selected and 120 keeps its current flag. Unlike the Marcar methods, alimentou is not
    ''' consulted here.
    ''' </summary>
    Public Sub MarcarItemDesconto()


        If marcarItemCheckBox.Checked = True Then
            For Each itm As Item In itemList
                ' The comparison is inclusive, so an item with code 500 is included.
                If itm.Codigo >= 500 Then
                    itm.Selecionado = True
                End If
            Next

            marcarItemCheckBox.Text = "Desmarcar itens de desconto"
        Else
            For Each itm As Item In itemList
                If itm.Codigo >= 500 Then
                    itm.Selecionado = False
                End If
            Next

            marcarItemCheckBox.Text = "Marcar itens de desconto"
        End If

        ' Repaints the items grid after the partial change.
        itemGridControl.RefreshDataSource()


    End Sub


#End Region

End Class

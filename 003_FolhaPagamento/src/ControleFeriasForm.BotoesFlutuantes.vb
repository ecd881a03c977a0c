Imports Business
Imports Business.rnsHelper

Partial Public Class ControleFeriasForm
    Inherits System.Windows.Forms.Form

#Region "Botões Flutuantes"

#Region "Botões Menu"

#End Region

#Region "Botões Flutuantes"

    ''' <summary>
    ''' Each flyout opener in this file disables the whole form, so every close path, including this
    ''' cancel, has to set Enabled back to True; otherwise the form stays locked after the flyout
    ''' hides.
    ''' </summary>
    Private Sub cancelarVerificadosButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarVerificadosButton.Click
        Me.Enabled = True
        FlyoutPanel2.HideBeakForm()
        botoesToolStrip.Focus()
    End Sub

    ''' <summary>
    ''' While the acquisition-period flyout is open the form is disabled, so only
    ''' gravarPeriodoAquiButton or cancelarPeriodoAquiButton can re-enable it. Focus moves to the
    ''' flyout's own toolbar.
    ''' </summary>
    Private Sub IncluirPeriodoAquisitivoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncluirPeriodoAquisitivoButton.Click
        Me.Enabled = False
        FlyoutPanelControl3.FlyoutPanel.ShowPopup()
        ToolStrip4.Focus()
    End Sub

    ''' <summary>
    ''' Adds an acquisition period by hand. The new ControleFerias row takes its company, firm, year
    ''' and month from [Shared]. It is written with a balance of 30 and zero unjustified absences
    ''' and leave, the same starting values BuscaAquisitivo uses for annual periods.
    ''' </summary>
    Private Sub gravarPeriodoAquiButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles gravarPeriodoAquiButton.Click
        ' Both period dates must be filled in. When both are blank, the first ElseIf reports the
        ' initial date and focuses it, so the final date is reported only after the initial one is
        ' filled.
        If aquisitivoInicialPeriodoAquiTextBox.Text <> "" And aquisitivoFinalPeriodoAquiTextBox.Text <> "" Then
            Dim controleFeriasBusiness As New Business.ControleFeriasBusiness
            Dim ret As Boolean
            ' Each date is parsed with CDate under the current culture and then written as
            ' MM/dd/yyyy, the format the other queries in this form send. For example, 15/03/2020
            ' typed in the box is stored as '03/15/2020'.
            ret = controleFeriasBusiness.Insert("INSERT INTO ControleFerias(CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, AquisitivoInicial, AquisitivoFinal,LimitePagamento,Saldo,FaltasInjustificadas,Afastado) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", " & CInt(Me.codigoTextBox.Text) & ", " & CInt(Me.digitoTextBox.Text) & ", '" & Replace(Format(CDate(Me.aquisitivoInicialPeriodoAquiTextBox.Text), "MM/dd/yyyy"), "'", "''") & "', '" & Replace(Format(CDate(Me.aquisitivoFinalPeriodoAquiTextBox.Text), "MM/dd/yyyy"), "'", "''") & "', '" & Replace(Format(CDate(Me.limitePagaPeriAquiTextBox.Text), "MM/dd/yyyy"), "'", "''") & "', " & 30 & "," & 0 & "," & 0 & ")")
            AtualizaADO()
            Me.Enabled = True

            FlyoutPanel4.HideBeakForm()
            botoesToolStrip.Focus()
        ElseIf (Me.aquisitivoInicialPeriodoAquiTextBox.Text = "") Then
            MsgBox("Campo Aquisitivo Inicial obrigatório em branco!", MsgBoxStyle.Information)
            Me.aquisitivoInicialPeriodoAquiTextBox.Focus()
            Exit Sub
        ElseIf (Me.aquisitivoFinalPeriodoAquiTextBox.Text = "") Then
            MsgBox("Campo Aquisitivo Final obrigatório em branco!", MsgBoxStyle.Information)
            Me.aquisitivoFinalPeriodoAquiTextBox.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub cancelarPeriodoAquiButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cancelarPeriodoAquiButton.Click
        Me.Enabled = True
        FlyoutPanel4.HideBeakForm()
        botoesToolStrip.Focus()
    End Sub

    ''' <summary>
    ''' Opens the mass payment-date change flyout and disables the form until it is confirmed or
    ''' cancelled.
    ''' </summary>
    Private Sub AlteraPagtoMassaButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AlteraPagtoMassaButton.Click
        Me.Enabled = False
        FlyoutPanelControl2.FlyoutPanel.ShowPopup()
        ToolStrip3.Focus()
    End Sub

    ''' <summary>
    ''' Changes the payment date and movement of every entry currently bound to GridControl1 in a
    ''' single UpdatePagamento call. The checks run in order, and the first failure focuses its
    ''' field and exits without writing.
    ''' </summary>
    Private Sub confirmarAlteracaoMassaButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles confirmarAlteracaoMassaButton.Click
        Dim lancamentos As List(Of FeriasLancamento) = TryCast(GridControl1.DataSource, List(Of FeriasLancamento))
        ' TryCast returns Nothing when the grid is bound to anything other than a List(Of
        ' FeriasLancamento), so that case is reported the same as an empty query.
        If lancamentos Is Nothing OrElse lancamentos.Count = 0 Then
            MsgBox("Consulte os lançamentos que deseja alterar!", MsgBoxStyle.Information)
            Me.codigoFuncaoTextBox.Focus()
            Exit Sub
        ElseIf Not IsDate(Me.novaDataTextBox.Text) Or Me.novaDataTextBox.TextLength <> 10 Then
            MsgBox("Nova Data de Pagamento Inválida!", MsgBoxStyle.Critical)
            Me.novaDataTextBox.Focus()
            Exit Sub
        ElseIf Not IsNumeric(Me.movimentoTextBox.Text) Then
            MsgBox("Campo Movimento obrigatório em branco!", MsgBoxStyle.Information)
            Me.movimentoTextBox.Focus()
            Exit Sub
        End If

        ' The flyout stays open when saving fails, so the user can correct the fields and confirm
        ' again.
        If Not New FeriasLancamentoBusiness().UpdatePagamento(lancamentos, CDate(Me.novaDataTextBox.Text), CInt(Me.movimentoTextBox.Text)) Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Clearing the data source means a second confirm hits the empty-list check above, so the
        ' same entries can't be changed twice without a new query.
        GridControl1.DataSource = Nothing
        MsgBox("Alteração efetuada com sucesso!", MsgBoxStyle.Information)
        Me.Enabled = True
        FlyoutPanel3.HideBeakForm()
        botoesToolStrip.Focus()
    End Sub

    Private Sub cancelarAlteracaoMassaButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cancelarAlteracaoMassaButton.Click
        Me.Enabled = True
        FlyoutPanel3.HideBeakForm()
        botoesToolStrip.Focus()
    End Sub

    ''' <summary>
    ''' Opens the holiday cancellation and recall flyout and disables the form until it is closed.
    ''' </summary>
    Private Sub cancelamentoConvoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cancelamentoConvoButton.Click
        Me.Enabled = False
        FlyoutPanelControl4.FlyoutPanel.ShowPopup()

        ToolStrip5.Focus()
    End Sub

    ''' <summary>
    ''' Saves one row in tb_controleferias_cc. Its key is company, firm, chapa, the
    ''' AquisitivoInicial of the row focused in controleGridView, and ItemLanc. The Dias it stores
    ''' are the days that AtualizaSaldo later sums and adds back to the period balance.
    ''' </summary>
    Private Sub gravarConvocacaoFeriasButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles gravarConvocacaoFeriasButton.Click

        If dataCancelamentoTextBox.Text = "" Then
            MsgBox("Data cancelamento obrigatório em branco!", MsgBoxStyle.Information)
            dataCancelamentoTextBox.Focus()
            Exit Sub
        ElseIf Not IsDate(Me.dataCancelamentoTextBox.Text) Or Me.dataCancelamentoTextBox.TextLength <> 10 Then
            MsgBox("Data cancelamento Inválida!", MsgBoxStyle.Critical)
            dataCancelamentoTextBox.Focus()
            Exit Sub
        ElseIf dataConvocacaoTextBox.Text = "" Then
            MsgBox("Data convocação obrigatório em branco!", MsgBoxStyle.Information)
            dataConvocacaoTextBox.Focus()
            Exit Sub
        ElseIf Not IsDate(Me.dataConvocacaoTextBox.Text) Or Me.dataConvocacaoTextBox.TextLength <> 10 Then
            MsgBox("Data convocação Inválida!", MsgBoxStyle.Critical)
            dataConvocacaoTextBox.Focus()
            Exit Sub
        ElseIf tipoDocumentoComboBox.SelectedIndex = -1 Then
            MsgBox("Tipo de documento obrigatório em branco!", MsgBoxStyle.Information)
            tipoDocumentoComboBox.Focus()
            Exit Sub
        ElseIf numeroDocumentoTextBox.Text = "" Then
            MsgBox("Número do documento obrigatório em branco!", MsgBoxStyle.Information)
            numeroDocumentoTextBox.Focus()
            Exit Sub
        ElseIf Not IsNumeric(numeroDocumentoTextBox.Text) Then
            MsgBox("Número do documento Inválido!", MsgBoxStyle.Critical)
            numeroDocumentoTextBox.Focus()
            Exit Sub
        ElseIf dataDocumentoTextBox.Text = "" Then
            MsgBox("Data do documento obrigatório em branco!", MsgBoxStyle.Information)
            dataDocumentoTextBox.Focus()
            Exit Sub
        ElseIf Not IsDate(Me.dataDocumentoTextBox.Text) Or Me.dataDocumentoTextBox.TextLength <> 10 Then
            MsgBox("Data documento Inválida!", MsgBoxStyle.Critical)
            dataDocumentoTextBox.Focus()
            Exit Sub
        ElseIf CDate(dataConvocacaoTextBox.Text) > CDate(finalGozoTextBox.Text) Then
            MsgBox("Data de convocação maior que da Gozo Final.", MsgBoxStyle.Information)
            Me.dataConvocacaoTextBox.Focus()
            Exit Sub
        End If

        ' A recall on or before the first rest day returns the whole rest period, taken from
        ' gozoTextBox. Otherwise only the days from the recall to the last rest day are counted,
        ' both included. For example, a recall on the 10th with rest ending on the 20th gives
        ' DateDiff 10 + 1 = 11.
        Dim Dias As Integer = 0
        If CDate(dataConvocacaoTextBox.Text) <= CDate(inicioGozoTextBox.Text) Then
            Dias = Me.gozoTextBox.Text
        Else
            Dias = DateDiff("d", dataConvocacaoTextBox.Text, finalGozoTextBox.Text) + 1
        End If

        Dim Ret As Boolean

        ' The row count for this exact key decides between update and insert, so saving again for
        ' the same item overwrites its data and never adds a second row.
        Dim i As Integer = New Business.TbControleFeriasBusiness().VerificaTbControleferias("select count(*) from tb_controleferias_cc where codemp=" & [Shared].Empresa & " and codfirma=" & [Shared].Firma & " and chapa=" & CInt(codigoTextBox.Text) & " and aquisitivoinicial='" & Format(Me.controleGridView.GetFocusedRowCellValue("AquisitivoInicial"), "MM/dd/yyyy") & "' and item=" & ItemLanc)

        ' The update also refreshes the machine, user and timestamp fields, so they always show
        ' the latest save and not the first one.
        If i > 0 Then
            'alterar
            Ret = (New Business.TbControleFeriasBusiness().Update("update tb_controleferias_cc set dias=" & Dias & _
                                                     ",data_canc='" & Format(CDate(Me.dataCancelamentoTextBox.Text), "MM/dd/yyyy") & "',data_conv='" & Format(CDate(Me.dataConvocacaoTextBox.Text), "MM/dd/yyyy") & "',tip_doc='" & Replace(Me.tipoDocumentoComboBox.Text, "'", "''") & _
                                                     "',n_doc=" & Me.numeroDocumentoTextBox.Text & ",data_doc='" & Format(CDate(Me.dataDocumentoTextBox.Text), "MM/dd/yyyy") & _
                                                     "',obs='" & Replace(Me.observacaoCancelamentoTextBox.Text, "'", "''") & "',maquina = '" & Environment.MachineName & "',usuario = '" & _
                                                     [Shared].Usuario & "',datahora = '" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' where codemp=" & [Shared].Empresa & " and codfirma=" & _
                                                     [Shared].Firma & " and chapa=" & CInt(codigoTextBox.Text) & " and aquisitivoinicial='" & Format(Me.controleGridView.GetFocusedRowCellValue("AquisitivoInicial"), "MM/dd/yyyy") & "' and item=" & ItemLanc))
        Else
            ' n_doc is written without quotes because it passed the IsNumeric check above; the
            ' text fields have their single quotes doubled.
            Ret = (New Business.TbControleFeriasBusiness().Insert("insert into tb_controleferias_cc " & _
                                                    "(codemp,codfirma,chapa,aquisitivoinicial,item,dias,data_canc,data_conv,tip_doc,n_doc,data_doc,obs,Maquina,Usuario,DataHora) values (" & _
                                                     [Shared].Empresa & "," & _
                                                     [Shared].Firma & "," & _
                                                     CInt(codigoTextBox.Text) & ",'" & _
                                                    Format(Me.controleGridView.GetFocusedRowCellValue("AquisitivoInicial"), "MM/dd/yyyy") & "'," & _
                                                    Me.ItemLanc & "," & _
                                                    Dias & ",'" & _
                                                    Format(CDate(Me.dataCancelamentoTextBox.Text), "MM/dd/yyyy") & "','" & _
                                                    Format(CDate(Me.dataConvocacaoTextBox.Text), "MM/dd/yyyy") & "','" & _
                                                    Replace(Me.tipoDocumentoComboBox.Text, "'", "''") & "'," & _
                                                    Me.numeroDocumentoTextBox.Text & ",'" & _
                                                    Format(CDate(Me.dataDocumentoTextBox.Text), "MM/dd/yyyy") & "','" & _
                                                    Replace(Me.observacaoCancelamentoTextBox.Text, "'", "''") & "','" & Environment.MachineName & "','" & _
                                                    [Shared].Usuario & "','" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "')"))
        End If


        ' When saving fails it exits before AtualizaSaldoGeracao, so the stored balance is left as
        ' it was.
        If Not Ret Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The focused row's AquisitivoInicial is passed on, so the recalculation covers the same
        ' period the row was saved under.
        AtualizaSaldoGeracao(Me.controleGridView.GetFocusedRowCellValue("AquisitivoInicial"))

        MsgBox("Registro gravado com sucesso.", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Removes the cancellation row for the same key used when saving. It first checks that the row
    ''' exists, so an empty key reports "not found" instead of running the delete.
    ''' </summary>
    Private Sub excluirConvocacaoFeriasButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles excluirConvocacaoFeriasButton.Click

        Dim i As Integer = New Business.TbControleFeriasBusiness().VerificaTbControleferias("select count(*) from tb_controleferias_cc where codemp=" & [Shared].Empresa & " and codfirma=" & [Shared].Firma & " and chapa=" & CInt(codigoTextBox.Text) & " and aquisitivoinicial='" & Format(Me.controleGridView.GetFocusedRowCellValue("AquisitivoInicial"), "MM/dd/yyyy") & "' and item=" & ItemLanc)

        If i > 0 Then
            ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
            If MsgBox("Tem certeza que deseja excluir o registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                Dim ret As Boolean
                ret = New Business.TbControleFeriasBusiness().Delete("delete from tb_controleferias_cc where codemp=" & [Shared].Empresa & " and codfirma=" & [Shared].Firma & " and chapa=" & CInt(codigoTextBox.Text) & " and aquisitivoinicial='" & Format(Me.controleGridView.GetFocusedRowCellValue("AquisitivoInicial"), "MM/dd/yyyy") & "' and item=" & ItemLanc)
                If Not ret Then
                    MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' The same recalculation runs after a save, so the balance no longer counts the
                ' removed days.
                AtualizaSaldoGeracao(Me.controleGridView.GetFocusedRowCellValue("AquisitivoInicial"))

                MsgBox("Registro excluído com sucesso.", MsgBoxStyle.Information)
            End If
        Else
            MsgBox("Registro não encontrado para exclusão.", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Only re-enables the form and closes the flyout; nothing typed in the flyout is saved.
    ''' </summary>
    Private Sub cancelarConvocacaoFeriasButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cancelarConvocacaoFeriasButton.Click
        Me.Enabled = True
        FlyoutPanel5.HideBeakForm()
        Me.botoesToolStrip.Focus()
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Starts a new entry. The operation is set to Novo before Trava and Destrava run, and the
    ''' recall button is disabled because a new entry has no saved item to cancel yet.
    ''' </summary>
    Private Sub novoButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)

        Me.cancelamentoConvoButton.Enabled = False

        If TabPrincipal.SelectedIndex = 1 Then
            AvisoFeriasButton.Enabled = True
        End If

        ' With an employee loaded, the form is cleared and the pay-in-full box starts unchecked.
        ' The calculation period is set to the current [Shared] month and year, e.g. Mes 3 and Ano
        ' 2024 give "03/2024".
        If codigoTextBox.Text <> "" Then

            LimparParaExcluir()
            Destrava()

            SelecionaItem()

            pagarIntegralCheckBox.Enabled = True
            pagarIntegralCheckBox.CheckState = CheckState.Unchecked

            competenciaCalculoTextBox.Text = Format([Shared].Mes, "00") & "/" & [Shared].Ano

            If TabPrincipal.SelectedIndex = 0 Then
                inicioGozoTextBox.Focus()
            Else
                inicioGozoColetivoTextBox.Focus()
            End If
        ElseIf TabPrincipal.SelectedIndex = 1 Then
            periodoGozoColetivoGroupBox.Enabled = True
            reciboAvisoColetivoGroupBox.Enabled = True
        Else
            MsgBox("Consulte um funcionário.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' An empty gozo-start field is taken to mean no entry is selected, so the edit mode is not
    ''' entered at all.
    ''' </summary>
    Private Sub alterarButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles alterarButton.Click

        If inicioGozoTextBox.Text = "" Then
            MsgBox("Favor selecionar o lançamento que deseja alterar!", MsgBoxStyle.Information)
            Exit Sub
        End If

        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)

        ' In edit mode the calculation period is frozen, so the entry stays in the month it was
        ' created for. The white background keeps the disabled field readable.
        If operacao = EnumHelper.OperacaoNet.Alteracao Then
            competenciaCalculoTextBox.Enabled = False
            competenciaCalculoTextBox.BackColor = Color.White
        End If

        Destrava()
        inicioGozoTextBox.Focus()
        ' Pay-in-full can be chosen only for a new entry, so it is disabled while editing.
        pagarIntegralCheckBox.Enabled = False

    End Sub

End Class

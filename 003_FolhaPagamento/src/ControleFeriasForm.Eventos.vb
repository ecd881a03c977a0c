Imports Business
Partial Public Class ControleFeriasForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for confirmation, then deletes the launch that matches the employee, the acquisition
    ''' start, Item and the start of leave. It then deletes the rows in Tb_ControleFerias_cc for the
    ''' same acquisition period and the AFTAI10 rows for the payment month and year. Afterwards it
    ''' zeroes the leave fields, recalculates the balance, clears the form and loads the first
    ''' record.
    ''' </summary>
    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        ' mes and ano stay zero when the launch has no payment date, and those zeros are then used
        ' as the ANO and MES filter on AFTAI10.
        Dim mes As Integer
        Dim ano As Integer
        Dim inicioGozoDate As Date   'inicio gozo em date
        Dim blnExcluiu As Boolean

        ' Nothing is read or deleted unless the user answers Yes.
        If MsgBox("Tem certeza que deseja excluir o lançamento selecionado?", vbQuestion + vbYesNo, "Exclusão de Lançamento") = vbYes Then
            ' DataIni is read from the acquisition start box once here and reused by the select
            ' and the first two deletes below.
            DataIni = CDate(inicialAquisitivoTextBox.Text)
            ' The date is written into the SQL as MM/dd/yyyy whatever the UI culture. Chapa is the
            ' only bound parameter, converted from codigoTextBox with CInt, so a blank or
            ' non-numeric code fails here.
            feriasLancamentoList = New FeriasLancamentoBusiness().FeriasLancamentoList("Select * from TbcontroleFeriasLancamento where  codemp = " & Empresa & " and codfirma = " & Firma & " and chapa = @Chapa and aquisitivoinicial = '" & Format(DataIni, "MM/dd/yyyy") & "' and Item = " & Item, New With {.Chapa = CInt(codigoTextBox.Text)})
            ' An empty result means no launch matches the current fields, so the method stops
            ' before any delete runs.
            If feriasLancamentoList.Count = 0 Then
                MsgBox("Selecione um registro para excluir.", vbInformation)
                Exit Sub
            End If

            ' Only the first matching launch supplies the payment date.
            If IsNothing(feriasLancamentoList(0).DataPagamento) Then
                mes = 0
            Else : mes = Month(feriasLancamentoList(0).DataPagamento)
            End If

            If IsNothing(feriasLancamentoList(0).DataPagamento) Then
                ano = 0
            Else : ano = Year(feriasLancamentoList(0).DataPagamento)
            End If

            ' The start of leave narrows the launch delete to the row shown on screen, while the
            ' Tb_ControleFerias_cc delete on the next line uses only the acquisition start.
            inicioGozoDate = CDate(inicioGozoTextBox.Text)
            ' The three deletes run in sequence and each one assigns blnExcluiu, so the check
            ' below sees only the AFTAI10 result.
            blnExcluiu = New FeriasLancamentoBusiness().Delete("DELETE FROM TbControleFeriasLancamento where codemp = " & Empresa & " and codfirma = " & Firma & " and chapa = @Chapa and aquisitivoinicial = '" & Format(DataIni, "MM/dd/yyyy") & "' and Item = " & Item & " and gozoinicial = '" & Format(inicioGozoDate, "MM/dd/yyyy") & "'", New With {.Chapa = CInt(codigoTextBox.Text)})
            blnExcluiu = New TbControleFeriasBusiness().Delete("DELETE FROM Tb_ControleFerias_cc where codemp = " & Empresa & " and codfirma = " & Firma & " and chapa = @Chapa and aquisitivoinicial = '" & Format(DataIni, "MM/dd/yyyy") & "'", New With {.Chapa = CInt(codigoTextBox.Text)})
            ' Removes AFTAI10 rows for the payment month and year, the form's Movimento and CODTAB
            ' 29, 30 or 31. For example, a payment date in July gives MES = 7 and ANO = that year.
            blnExcluiu = New LancamentoMensalBusiness().DeleteCF("DELETE FROM AFTAI10 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & ano & " AND MES = " & mes & " AND CHAPA = @Chapa AND MOVTO = " & Movimento & " AND (CODTAB = 29 OR CODTAB = 30 OR CODTAB = 31)", New With {.Chapa = CInt(codigoTextBox.Text)})

            If Not blnExcluiu Then
                MsgBox("Erro ao Deletar!", vbCritical)
                Exit Sub
            End If


            ' Leave and pecúnia days are set to zero before AtualizaSaldo, LimparParaExcluir and
            ' the reload run.
            Me.gozoTextBox.Text = 0
            Me.pecuniaTextBox.Text = 0
            mes = 0
            ano = 0

            Call AtualizaSaldo()

            Call LimparParaExcluir()

            ' After a delete the form moves to the record returned by GetFirst, not back to the
            ' same employee.
            controle = New ControleFeriasBusiness().GetFirst
            Call CarregarFuncionario(controle)
        End If

    End Sub

    ''' <summary>
    ''' On tab index 1 only the button states are reset. On any other tab the focused launch is read
    ''' back from the two grids through LerLancamento1, which replaces unsaved edits. Both paths end
    ''' with Trava(Inicio).
    ''' </summary>
    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click

        ' These untyped locals take whatever the grid cells return and are passed unchanged to
        ' LerLancamento1.
        Dim DataIni, GozoIni


        If Me.TabPrincipal.SelectedIndex = 1 Then
            novoButton.Enabled = True
            cancelarButton.Enabled = False
            salvarButton.Enabled = False
        Else
            salvarButton.Enabled = False
            ' codigo is the form-level employee code that GravarDataVerificacaoButton_Click and
            ' the grid click handler also use.
            codigo = controleGridView.GetFocusedRowCellValue("Codigo")
            DataIni = controleGridView.GetFocusedRowCellValue("AquisitivoInicial")
            GozoIni = lancamentoGridView.GetFocusedRowCellValue("GozoInicial")
            Call LerLancamento1(codigo, DataIni, GozoIni)
        End If

        Call Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>
    ''' Opens the search dialog modally. The dialog result is ignored, and an employee is loaded
    ''' only when the dialog has set its codigo.
    ''' </summary>
    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim formPesquisa As New PesquisaControleFeriasForm
        Dim resultado As Windows.Forms.DialogResult

        resultado = formPesquisa.ShowDialog()
        If Not formPesquisa.codigo Is Nothing Then

            controle = New ControleFeriasBusiness().GetFuncionarioFerias(formPesquisa.codigo)
            Call CarregarFuncionario(controle)
        End If
        ' The dialog is disposed whether or not an employee was chosen.
        formPesquisa.Dispose()
    End Sub

    ''' <summary>
    ''' When the verified box is checked, this either updates or inserts the verification row for
    ''' codigo, depending on whether VerificaControleFeriasVerificacao returns a count above zero.
    ''' It stamps the machine name, Usuario and the current time.
    ''' </summary>
    Private Sub GravarDataVerificacaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GravarDataVerificacaoButton.Click
        Dim Res As Boolean
        Dim Reg As Integer

        ' With the box unchecked nothing is written, yet the success message below still appears.
        If verificadoCheckBox.CheckState = CheckState.Checked Then

            Reg = New ControleFeriasVerificacaoBusiness().VerificaControleFeriasVerificacao(codigo)

            If Reg > 0 Then
                ' Concatenating CheckState puts its numeric value into the SQL, so Checked becomes
                ' Verificado = 1. DataVerificacao is bound as a Date when the text parses and as
                ' the raw text otherwise, and datahora uses the invariant yyyy-MM-ddTHH:mm:ss
                ' form.
                Res = New ControleFeriasVerificacaoBusiness().UpdateCF("update ControleFeriasVerificacao set Verificado =  " & verificadoCheckBox.CheckState & " , DataVerificacao = @DataVerificacao, maquina='" & System.Environment.MachineName & "' ,usuario='" & Usuario & "',datahora='" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = @Chapa", New With {.DataVerificacao = If(IsDate(dataVerificadoTextBox.Text), CDate(dataVerificadoTextBox.Text), dataVerificadoTextBox.Text), .Chapa = CInt(codigoTextBox.Text)})
            Else
                ' The insert takes CHAPA from codigo and DIGITO from digitoTextBox, while the
                ' update above filters on codigoTextBox.
                Res = New ControleFeriasVerificacaoBusiness().InsertCF("INSERT INTO ControleFeriasVerificacao (CODEMP, CODFIRMA, CHAPA, DIGITO, Verificado, DataVerificacao,maquina,usuario,datahora) VALUES (" & Empresa & ", " & Firma & ", " & codigo & ", " & digitoTextBox.Text & "," & verificadoCheckBox.CheckState & ", @DataVerificacao,'" & System.Environment.MachineName & "','" & Usuario & "','" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "')", New With {.DataVerificacao = If(IsDate(dataVerificadoTextBox.Text), CDate(dataVerificadoTextBox.Text), dataVerificadoTextBox.Text)})

            End If

            If (Not Res) Then
                MsgBox("Erro ao salvar!", vbCritical)
                Exit Sub
            End If

        End If
        MsgBox("Data gravada com sucesso.")
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Deletes a single acquisition period for the employee in the code box, together with its
    ''' launches, and then refreshes the period grid. There is a second confirmation when the
    ''' employee has launches.
    ''' </summary>
    Private Sub ExcluirAquisitivoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcluirAquisitivoButton.Click
        Dim Deletou As Boolean
        Dim lista As List(Of FeriasLancamento)

        ' A blank code box ends with a prompt to choose an employee.
        If Me.codigoTextBox.Text <> "" Then
            If MsgBox("Tem certeza que deseja excluir esse período aquisitivo do funcionário?", vbQuestion + vbYesNo + vbDefaultButton2, "Exclusão do Período Aquisitivo") = vbYes Then
                ' The select covers every launch of the employee, not just this period, so the
                ' second warning appears whenever the employee has any launch.
                lista = New FeriasLancamentoBusiness().FeriasLancamentoList("Select * from TbcontroleFeriasLancamento where  codemp = " & Empresa & " and codfirma = " & Firma & " and chapa = @Chapa", New With {.Chapa = CInt(Me.codigoTextBox.Text)})
                If lista.Count > 0 Then
                    If MsgBox("Os lançamentos feitos para o período aquisitivo serão perdidos. " & vbCrLf & "Deseja excluir o período aquisitivo?", vbQuestion + vbYesNo + vbDefaultButton2, "Exclusão do Período Aquisitivo") = vbNo Then
                        Exit Sub
                    End If
                End If
                ' Start and end dates are matched on day, month and year separately, so a time
                ' part on the stored values does not affect the match. Empresa and Firma are bound
                ' here as parameters through inferred anonymous-type member names.
                Deletou = New ControleFeriasBusiness().Delete("delete from ControleFerias where codemp = @Empresa and codfirma = @Firma and chapa = @Chapa and day(aquisitivoinicial) = " & Convert.ToDateTime(Me.inicialAquisitivoTextBox.Text).Day & " and month(aquisitivoinicial) = " & Month(CDate(Me.inicialAquisitivoTextBox.Text)) & " and year(aquisitivoinicial) = " & Year(CDate(Me.inicialAquisitivoTextBox.Text)) & " and day(aquisitivofinal) = " & Convert.ToDateTime(Me.finalAquisitivoTextBox.Text).Day & " and month(aquisitivofinal) = " & Month(CDate(Me.finalAquisitivoTextBox.Text)) & " and year(aquisitivofinal) = " & Year(CDate(Me.finalAquisitivoTextBox.Text)), New With {Empresa, Firma, .Chapa = CInt(Me.codigoTextBox.Text)})
                ' The launch delete matches the period start as an MM/dd/yyyy literal and the
                ' period end by its date parts.
                Deletou = New FeriasLancamentoBusiness().Delete("Delete from TbControleFeriasLancamento where codemp = " & Empresa & " and codfirma = " & Firma & " and chapa = @Chapa and aquisitivoinicial = '" & Format(CDate(Me.inicialAquisitivoTextBox.Text), "MM/dd/yyyy") & "' and day(aquisitivofinal) = " & Convert.ToDateTime(Me.finalAquisitivoTextBox.Text).Day & " and month(aquisitivofinal) = " & Month(CDate(Me.finalAquisitivoTextBox.Text)) & " and year(aquisitivofinal) = " & Year(CDate(Me.finalAquisitivoTextBox.Text)), New With {.Chapa = CInt(Me.codigoTextBox.Text)})
                ' Only the launch delete's result is checked, because Deletou is overwritten.
                If Not Deletou Then
                    MsgBox("Erro ao Deletar!", vbCritical)
                    Exit Sub
                End If
            End If
            ' AtualizaADO runs even when the first prompt was answered No.
            AtualizaADO()
        Else
            MsgBox("Escolha o funcionário que deseja excluir os períodos aquisitivos.")
        End If
    End Sub


    ''' <summary>
    ''' Reloads the acquisition periods for the code in the box into controleGridControl. A blank
    ''' box is first set to 0 so that the query still receives a value, and an empty result unbinds
    ''' the grid.
    ''' </summary>
    Public Function AtualizaADO()
        If Me.codigoTextBox.Text = "" Then
            Me.codigoTextBox.Text = 0
        End If
        controleList = New ControleFeriasBusiness().GetControleFerias(codigoTextBox.Text)

        If controleList.Count > 0 Then
            ' Newest acquisition period first.
            Me.controleList = (From x In controleList Order By x.AquisitivoInicial Descending).ToList
            controleGridControl.DataSource = controleList
            controleGridControl.RefreshDataSource()
        Else
            controleGridControl.DataSource = Nothing
        End If
    End Function

    ''' <summary>
    ''' Same flow as the single-period delete, but it removes every ControleFerias and launch row of
    ''' the employee. The grid is refreshed only when the launch delete succeeds.
    ''' </summary>
    Private Sub excluirTodosPeriodosAquisitivosButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirTodosPeriodosAquisitivosButton.Click
        Dim Deletou As Boolean
        Dim lista As List(Of FeriasLancamento)

        If Me.codigoTextBox.Text <> "" Then
            If MsgBox("Tem certeza que deseja excluir todos os períodos aquisitivos do funcionário?", vbQuestion + vbYesNo + vbDefaultButton2, "Exclusão do Período Aquisitivo") = vbYes Then
                lista = New FeriasLancamentoBusiness().FeriasLancamentoList("Select * from TbcontroleFeriasLancamento where  codemp = " & Empresa & " and codfirma = " & Firma & " and chapa = @Chapa", New With {.Chapa = CInt(Me.codigoTextBox.Text)})
                If lista.Count > 0 Then
                    If MsgBox("Todos os períodos e todos os lançamentos feitos para o funcionário serão perdidos. " & vbCrLf & "Deseja excluir os períodos aquisitivos?", vbQuestion + vbYesNo + vbDefaultButton2, "Exclusão do Período Aquisitivo") = vbNo Then
                        Exit Sub
                    End If
                End If
                ' Deletou from the ControleFerias delete is overwritten by the launch delete
                ' before it is checked.
                Deletou = New ControleFeriasBusiness().Delete("delete from controleferias where codemp = " & Empresa & " and codfirma = " & Firma & " and chapa = @Chapa", New With {.Chapa = CInt(Me.codigoTextBox.Text)})
                Deletou = New FeriasLancamentoBusiness().Delete("Delete from TbControleFeriasLancamento where codemp = " & Empresa & " and codfirma = " & Firma & " and chapa = @Chapa", New With {.Chapa = CInt(Me.codigoTextBox.Text)})
                If Not Deletou Then
                    MsgBox("Erro ao Deletar!", vbCritical)
                    Exit Sub
                End If
                AtualizaADO()
            End If
        Else
            MsgBox("Escolha o funcionário que deseja excluir os períodos aquisitivos.")
        End If

    End Sub

    ''' <summary>
    ''' Opens SelecaoForm with this form's Name in gbtela. After the modal dialog closes, its three
    ''' not-selected lists are copied into this form before the dialog is disposed.
    ''' </summary>
    Private Sub selecaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selecaoButton.Click
        Dim frmSelecao As New SelecaoForm

        frmSelecao.gbtela = Me.Name
        frmSelecao.ShowDialog()

        Me.funcionariosNaoSelecionadosList = frmSelecao.funcionariosNaoSelecionadosList
        Me.fucaoNaoSelecionadosList = frmSelecao.fucaoNaoSelecionadosList
        Me.rhResponsavelNaoSelecionadosList = frmSelecao.RHResponsavelNaoSelecionadosList
        frmSelecao.Dispose()
    End Sub

    ''' <summary>
    ''' Clicking a launch row saves the grid row handle in RANDLELancamento. It takes codigo and the
    ''' acquisition start from the period grid and the start of leave from the launch grid, then
    ''' clears the form and loads that launch.
    ''' </summary>
    Private Sub lancamentoGridView_RowCellClick(sender As System.Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles lancamentoGridView.RowCellClick

        Dim DataIni
        Dim GozoIni
        RANDLELancamento = Convert.ToInt32(lancamentoGridView.FocusedRowHandle)
        codigo = controleGridView.GetFocusedRowCellValue("Codigo")
        DataIni = controleGridView.GetFocusedRowCellValue("AquisitivoInicial")
        GozoIni = lancamentoGridView.GetFocusedRowCellValue("GozoInicial")
        Call LimparParaExcluir()

        Call LerLancamento1(codigo, DataIni, GozoIni)

    End Sub

    ''' <summary>
    ''' Re-enables the period, collective-leave and collective-notice groups and the selection
    ''' button. It is declared as a Function but returns nothing.
    ''' </summary>
    Public Function Destrava()

        periodoGroupBox.Enabled = True
        periodoGozoColetivoGroupBox.Enabled = True
        reciboAvisoColetivoGroupBox.Enabled = True
        selecaoButton.Enabled = True

    End Function
    ''' <summary>
    ''' Disables the new, change, delete and save buttons and returns nothing.
    ''' </summary>
    Public Function SomeBotao()

        novoButton.Enabled = False
        alterarButton.Enabled = False
        excluirButton.Enabled = False
        salvarButton.Enabled = False

    End Function

    ''' <summary>
    ''' Enter moves focus along a fixed chain: initial acquisition, final acquisition, payment
    ''' limit, update-all-periods, prescribed, absences, leave of absence, leave days, pecúnia,
    ''' balance, notes, then atualizarButton.
    ''' </summary>
    Private Sub aquisitivoFinalPerTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles aquisitivoFinalPerTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            limitePagamentoPerTextBox.Focus()
        End If
    End Sub

    Private Sub limitePagamentoPerTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles limitePagamentoPerTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            atualizaTodosPeriodosCheckBox.Focus()
        End If
    End Sub

    Private Sub atualizaTodosPeriodosCheckBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles atualizaTodosPeriodosCheckBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            prescritoCheckBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each KeyPress filter passes the key code to Utils.SoNumeros, and a result of 0 sets
    ''' e.Handled so the key never reaches the control. The same filter is attached to this CheckBox
    ''' and to the notes box.
    ''' </summary>
    Private Sub prescritoCheckBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles prescritoCheckBox.KeyPress
        Dim KeyAscii = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub prescritoCheckBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles prescritoCheckBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            faltasPeriodoTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Digit filter plus date mask: a slash is appended when the text holds 2 or 5 characters,
    ''' before the accepted key is inserted. Typing 1, 2, 3 gives "12/3", and continuing with 4, 5
    ''' gives "12/34/5".
    ''' </summary>
    Private Sub aquisitivoInicialPerTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles aquisitivoInicialPerTextBox.KeyPress
        Dim KeyAscii As Short

        KeyAscii = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
        ' Rejected keys (0) and backspace (8) are excluded, so backspacing at length 2 or 5 does
        ' not add a slash back.
        If (Len(aquisitivoInicialPerTextBox.Text) = 2 Or Len(aquisitivoInicialPerTextBox.Text) = 5) And Not KeyAscii = 8 And Not KeyAscii = 0 Then
            Me.aquisitivoInicialPerTextBox.Text = Me.aquisitivoInicialPerTextBox.Text + "/"
            ' Moves the caret to the end so the typed character lands after the new slash.
            Me.aquisitivoInicialPerTextBox.SelectionStart = Len(aquisitivoInicialPerTextBox.Text) + 1
        End If
    End Sub

    Private Sub aquisitivoInicialPerTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles aquisitivoInicialPerTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            aquisitivoFinalPerTextBox.Focus()
        End If
    End Sub

    Private Sub aquisitivoFinalPerTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles aquisitivoFinalPerTextBox.KeyPress
        Dim KeyAscii As Short

        KeyAscii = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
        ' Same mask as the initial acquisition box, applied to the final date.
        If (Len(aquisitivoFinalPerTextBox.Text) = 2 Or Len(aquisitivoFinalPerTextBox.Text) = 5) And Not KeyAscii = 8 And Not KeyAscii = 0 Then
            Me.aquisitivoFinalPerTextBox.Text = Me.aquisitivoFinalPerTextBox.Text + "/"
            Me.aquisitivoFinalPerTextBox.SelectionStart = Len(aquisitivoFinalPerTextBox.Text) + 1
        End If
    End Sub

    Private Sub faltasPeriodoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles faltasPeriodoTextBox.KeyPress
        Dim KeyAscii = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub faltasPeriodoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faltasPeriodoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            afastadoPeriodoTextBox.Focus()
        End If
    End Sub

    Private Sub afastadoPeriodoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles afastadoPeriodoTextBox.KeyPress
        Dim KeyAscii = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub afastadoPeriodoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles afastadoPeriodoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            gozoPeriodoTextBox.Focus()
        End If
    End Sub

    Private Sub gozoPeriodoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gozoPeriodoTextBox.KeyPress
        Dim KeyAscii = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub gozoPeriodoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gozoPeriodoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            pecuniaPeriodoTextBox.Focus()
        End If
    End Sub

    Private Sub pecuniaPeriodoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pecuniaPeriodoTextBox.KeyPress
        Dim KeyAscii = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pecuniaPeriodoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles pecuniaPeriodoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            saldoPeriodoTextBox.Focus()
        End If
    End Sub

    Private Sub saldoPeriodoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles saldoPeriodoTextBox.KeyPress
        Dim KeyAscii = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub saldoPeriodoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles saldoPeriodoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            observacaoPeriodoTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the notes box ends the chain by focusing ToolStrip1 and selecting atualizarButton.
    ''' </summary>
    Private Sub observacaoPeriodoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles observacaoPeriodoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ToolStrip1.Focus()
            atualizarButton.Select()
        End If
    End Sub

    Private Sub observacaoPeriodoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles observacaoPeriodoTextBox.KeyPress
        Dim KeyAscii = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Second Enter chain: cancellation date, convocation date, document type, document number,
    ''' document date.
    ''' </summary>
    Private Sub dataCancelamentoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataCancelamentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            dataConvocacaoTextBox.Focus()
        End If
    End Sub

    Private Sub dataCancelamentoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataCancelamentoTextBox.KeyPress
        Dim KeyAscii As Short

        KeyAscii = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

        ' Same slash mask as the acquisition dates.
        If (Len(dataCancelamentoTextBox.Text) = 2 Or Len(dataCancelamentoTextBox.Text) = 5) And Not KeyAscii = 8 And Not KeyAscii = 0 Then
            Me.dataCancelamentoTextBox.Text = Me.dataCancelamentoTextBox.Text + "/"
            Me.dataCancelamentoTextBox.SelectionStart = Len(dataCancelamentoTextBox.Text) + 1
        End If
    End Sub

    Private Sub dataConvocacaoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataConvocacaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tipoDocumentoComboBox.Focus()
        End If
    End Sub

    Private Sub dataConvocacaoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataConvocacaoTextBox.KeyPress
        Dim KeyAscii = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

        ' Same slash mask, here on the convocation date.
        If (Len(dataConvocacaoTextBox.Text) = 2 Or Len(dataConvocacaoTextBox.Text) = 5) And Not KeyAscii = 8 And Not KeyAscii = 0 Then
            Me.dataConvocacaoTextBox.Text = Me.dataConvocacaoTextBox.Text + "/"
            Me.dataConvocacaoTextBox.SelectionStart = Len(dataConvocacaoTextBox.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' Delete clears the combo's selection through late binding on sender, and Enter moves on to
    ''' the document number.
    ''' </summary>
    Private Sub tipoDocumentoComboBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipoDocumentoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                sender.selectedindex = -1
            Case Keys.Enter
                numeroDocumentoTextBox.Focus()
        End Select
    End Sub

    Private Sub numeroDocumentoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles numeroDocumentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            dataDocumentoTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Document number accepts only the keys that Utils.SoNumeros does not turn into 0.
    ''' </summary>
    Private Sub numeroDocumentoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numeroDocumentoTextBox.KeyPress
        Dim KeyAscii = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

End Class

' Edits an employee's vacation acquisition periods and prints vacation reports for the form. A
' grid row click stores the employee code and the row's original period dates in codigo, AqIni and
' AqFim, and the row handle in RANDLE. atualizarButton_Click later uses these to find the rows to
' rewrite in three tables, then reloads controleList into the grid and refocuses the saved row.
' Each report handler loads a Stimulsoft template from a fixed folder, registers data under names
' the template must define, then compiles and shows it. Flyout panels are opened with the form
' disabled, and the handlers that close them enable it again.
Imports Business
Imports FolhaPagamento.EnumHelper
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraSplashScreen
Imports System.Globalization
Imports System.IO

Partial Public Class ControleFeriasForm
    Inherits Form

    ''' <summary>
    ''' Utils.Trava sets the toolbar buttons. This method only sets the code field: it is editable
    ''' for a new record, and read-only and greyed while an existing record is edited, because the
    ''' code identifies the record.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        'Trata os botões
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)
        'Trata os campos
        If (botoes = EnumHelper.Botoes.Editar) Then
            ' The Novo branch leaves BackColor as it is, so the field keeps whatever colour it had
            ' before.
            If Operacao = EnumHelper.OperacaoNet.Novo Then
                codigoTextBox.ReadOnly = False
            ElseIf Operacao = EnumHelper.OperacaoNet.Alteracao Then
                codigoTextBox.ReadOnly = True
                codigoTextBox.BackColor = SystemColors.ControlLight
            End If

        ElseIf (botoes = EnumHelper.Botoes.Inicio) Then
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = SystemColors.Window
        End If

    End Sub


    ''' <summary>
    ''' Disables the whole form while the flyout is open, so only the flyout can be used. The
    ''' handlers that close it set Enabled back to True.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Me.Enabled = False
        principalFlyoutPanel.FlyoutPanel.ShowPopup()
        ToolStrip1.Focus()
    End Sub

    Private Sub cancelarRelatorioButton_Click(sender As Object, e As EventArgs) Handles cancelarRelatorioButton.Click
        Me.Enabled = True
        FlyoutPanel1.HideBeakForm()
        botoesToolStrip.Focus()
    End Sub

    Private Sub controleGridView_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles controleGridView.RowCellClick
        ' Saved so that atualizarButton_Click can restore focus to this row after it reloads the
        ' grid.
        RANDLE = Convert.ToInt32(controleGridView.FocusedRowHandle)
        ' Only the edit image column opens the period editor. Every other cell still loads the
        ' row, so both branches set the same keys.
        If e.Column.Name = "colImageAlterar" Then
            Me.Enabled = False
            principalFlyoutPanel.FlyoutPanel.ShowPopup()
            ToolStrip1.Focus()
            ' codigo, AqIni and AqFim are the row's dates before any edit. The UPDATE WHERE
            ' clauses match on them, which lets the dates themselves be changed.
            codigo = controleGridView.GetFocusedRowCellValue("Codigo")
            AqIni = controleGridView.GetFocusedRowCellValue("AquisitivoInicial")
            AqFim = controleGridView.GetFocusedRowCellValue("Aquisitivofinal")
            Carregar(codigo, AqIni, AqFim)
        Else
            codigo = controleGridView.GetFocusedRowCellValue("Codigo")
            AqIni = controleGridView.GetFocusedRowCellValue("AquisitivoInicial")
            AqFim = controleGridView.GetFocusedRowCellValue("Aquisitivofinal")
            Carregar(codigo, AqIni, AqFim)
        End If


    End Sub

    Private Sub atualizarButton_Click(sender As Object, e As EventArgs) Handles atualizarButton.Click
        Dim retorno As Boolean
        ' Required fields are checked in screen order. The first empty one gets a message and
        ' focus, and nothing is written.
        If aquisitivoInicialPerTextBox.Text = "" Then
            MsgBox("Campo Aquisitivo Inicial obrigatório em branco!", MsgBoxStyle.Information)
            aquisitivoInicialPerTextBox.Focus()
            Exit Sub
        End If
        If aquisitivoFinalPerTextBox.Text = "" Then
            MsgBox("Campo Aquisitivo Final obrigatório em branco!", MsgBoxStyle.Information)
            aquisitivoFinalPerTextBox.Focus()
            Exit Sub
        End If
        If limitePagamentoPerTextBox.Text = "" Then
            MsgBox("Campo Limite Pagamento obrigatório em branco!", MsgBoxStyle.Information)
            limitePagamentoPerTextBox.Focus()
            Exit Sub
        End If

        If faltasPeriodoTextBox.Text = "" Then
            MsgBox("Campo Faltas obrigatório em branco!", MsgBoxStyle.Information)
            faltasPeriodoTextBox.Focus()
            Exit Sub
        End If

        If afastadoPeriodoTextBox.Text = "" Then
            MsgBox("Campo Afastado obrigatório em branco!", MsgBoxStyle.Information)
            afastadoPeriodoTextBox.Focus()
            Exit Sub
        End If

        If gozoPeriodoTextBox.Text = "" Then
            MsgBox("Campo Gozo obrigatório em branco!", MsgBoxStyle.Information)
            gozoPeriodoTextBox.Focus()
            Exit Sub
        End If

        If pecuniaPeriodoTextBox.Text = "" Then
            MsgBox("Campo Pecúnia obrigatório em branco!", MsgBoxStyle.Information)
            pecuniaPeriodoTextBox.Focus()
            Exit Sub
        End If

        If saldoPeriodoTextBox.Text = "" Then
            MsgBox("Campo Saldo obrigatório em branco!", MsgBoxStyle.Information)
            saldoPeriodoTextBox.Focus()
            Exit Sub
        End If

        Dim faltas As String = ""
        Dim afastado As String = ""
        Dim gozo As String = ""
        Dim pecunia As String = ""
        Dim saldo As String = ""
        ' NumeroSql turns user-typed numbers into invariant SQL literals. Under pt-BR, for
        ' example, "2,5" becomes "2.5", and text that does not parse stops the save.
        If Not NumeroSql(faltasPeriodoTextBox.Text, faltas) Then
            MsgBox("Campo Faltas inválido!", MsgBoxStyle.Information)
            faltasPeriodoTextBox.Focus()
            Exit Sub
        End If
        If Not NumeroSql(afastadoPeriodoTextBox.Text, afastado) Then
            MsgBox("Campo Afastado inválido!", MsgBoxStyle.Information)
            afastadoPeriodoTextBox.Focus()
            Exit Sub
        End If
        If Not NumeroSql(gozoPeriodoTextBox.Text, gozo) Then
            MsgBox("Campo Gozo inválido!", MsgBoxStyle.Information)
            gozoPeriodoTextBox.Focus()
            Exit Sub
        End If
        If Not NumeroSql(pecuniaPeriodoTextBox.Text, pecunia) Then
            MsgBox("Campo Pecúnia inválido!", MsgBoxStyle.Information)
            pecuniaPeriodoTextBox.Focus()
            Exit Sub
        End If
        If Not NumeroSql(saldoPeriodoTextBox.Text, saldo) Then
            MsgBox("Campo Saldo inválido!", MsgBoxStyle.Information)
            saldoPeriodoTextBox.Focus()
            Exit Sub
        End If


        ' Dates are written as MM/dd/yyyy and the audit stamp as ISO yyyy-MM-ddTHH:mm:ss in the
        ' invariant culture. Prescrito gets the CheckState's numeric value: 0 when unchecked, 1
        ' when checked. Single quotes in Observacao are doubled so the text stays inside its SQL
        ' literal.
        retorno = New ControleFeriasBusiness().Update("update ControleFerias SET AquisitivoInicial = '" & CDate(aquisitivoInicialPerTextBox.Text).ToString("MM/dd/yyyy") & "', AquisitivoFinal = '" & CDate(aquisitivoFinalPerTextBox.Text).ToString("MM/dd/yyyy") & "', LimitePagamento = '" & CDate(limitePagamentoPerTextBox.Text).ToString("MM/dd/yyyy") & "', FaltasInjustificadas = " & faltas & ", Afastado = " & afastado & ", Gozo = " & gozo & ", Pecunia = " & pecunia & ", Saldo = " & saldo & ", Prescrito = " & prescritoCheckBox.CheckState & " , alt = -1, Maquina = '" & Environment.MachineName & "', Usuario = '" & Usuario & "', DataHora = '" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', Observacao = '" & observacaoPeriodoTextBox.Text.Replace("'", "''") & "' WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " AND AQUISITIVOINICIAL = '" & CDate(AqIni).ToString("MM/dd/yyyy") & "' and aquisitivofinal = '" & CDate(AqFim).ToString("MM/dd/yyyy") & "'")
        ' The three tables are written one after another. If a later update fails, the method
        ' exits with the earlier tables already changed.
        If retorno = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The entry table gets only the three period dates, and its rows are matched on the same
        ' original key.
        retorno = New FeriasLancamentoBusiness().Update("update TbControleFeriasLancamento SET AquisitivoInicial = '" & CDate(aquisitivoInicialPerTextBox.Text).ToString("MM/dd/yyyy") & "', Aquisitivofinal='" & CDate(aquisitivoFinalPerTextBox.Text).ToString("MM/dd/yyyy") & "',limitepagamento='" & CDate(limitePagamentoPerTextBox.Text).ToString("MM/dd/yyyy") & "', Maquina = '" & Environment.MachineName & "', Usuario = '" & Usuario & "', DataHora = '" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " AND AQUISITIVOINICIAL = '" & CDate(AqIni).ToString("MM/dd/yyyy") & "' and AquisitivoFinal = '" & CDate(AqFim).ToString("MM/dd/yyyy") & "'")
        If retorno = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' This table stores only the period start, so it is matched on the original start alone.
        retorno = New TbControleFeriasBusiness().Update("update tb_controleferias_cc SET AquisitivoInicial = '" & CDate(aquisitivoInicialPerTextBox.Text).ToString("MM/dd/yyyy") & "', Maquina = '" & Environment.MachineName & "', Usuario = '" & Usuario & "', DataHora = '" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " AND AQUISITIVOINICIAL = '" & CDate(AqIni).ToString("MM/dd/yyyy") & "'")
        If retorno = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Carries the edited month and day over to the employee's other periods from
        ' PeriodoAquisitivoList, while each period keeps its own year.
        If atualizaTodosPeriodosCheckBox.CheckState = CheckState.Checked Then
            controleList = New ControleFeriasBusiness().PeriodoAquisitivoList(codigo, CDate(AqIni))
            If controleList.Count > 0 Then
                For Each controle In controleList
                    Dim dataInicio = controle.AquisitivoInicial
                    Dim dataInicioPeriodo As DateTime
                    Dim dataFimPeriodo As DateTime
                    Dim dataPagamento As DateTime
                    'Trata aquisitivo inicial
                    dataInicioPeriodo = DateSerial(Year(controle.AquisitivoInicial), Month(aquisitivoInicialPerTextBox.Text), Convert.ToDateTime(aquisitivoInicialPerTextBox.Text).Day)
                    'Trata aquisitivo final
                    dataFimPeriodo = DateSerial(Year(controle.Aquisitivofinal), Month(aquisitivoFinalPerTextBox.Text), Convert.ToDateTime(aquisitivoFinalPerTextBox.Text).Day)
                    'Trata limite de pagamento
                    dataPagamento = DateSerial(Year(controle.LimitePagamento), Month(limitePagamentoPerTextBox.Text), Convert.ToDateTime(limitePagamentoPerTextBox.Text).Day)


                    ' Each period is found by its own stored start date, dataInicio, which is
                    ' captured before the new dates are computed. AquisitivoInicial is nullable,
                    ' so .Value is needed.
                    retorno = New ControleFeriasBusiness().Update("UPDATE ControleFerias SET AquisitivoInicial = '" & dataInicioPeriodo.ToString("MM/dd/yyyy") & "', Aquisitivofinal = '" & dataFimPeriodo.ToString("MM/dd/yyyy") & "', LimitePagamento = '" & dataPagamento.ToString("MM/dd/yyyy") & "', alt = -1, Maquina = '" & Environment.MachineName & "', Usuario = '" & Usuario & "', DataHora = '" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " AND AquisitivoInicial = '" & dataInicio.Value.ToString("MM/dd/yyyy") & "'")
                    If retorno = False Then
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If


                    retorno = New FeriasLancamentoBusiness().Update("UPDATE TbControleFeriasLancamento SET AquisitivoInicial = '" & dataInicioPeriodo.ToString("MM/dd/yyyy") & "', Aquisitivofinal = '" & dataFimPeriodo.ToString("MM/dd/yyyy") & "', Maquina = '" & Environment.MachineName & "', Usuario = '" & Usuario & "', DataHora = '" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " AND AquisitivoInicial = '" & dataInicio.Value.ToString("MM/dd/yyyy") & "'")
                    If retorno = False Then
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If


                    retorno = New TbControleFeriasBusiness().Update("UPDATE tb_controleferias_cc SET AquisitivoInicial = '" & dataInicioPeriodo.ToString("MM/dd/yyyy") & "', Maquina = '" & Environment.MachineName & "', Usuario = '" & Usuario & "', DataHora = '" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND chapa = " & codigo & " AND aquisitivoinicial = '" & dataInicio.Value.ToString("MM/dd/yyyy") & "'")
                    If retorno = False Then
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                Next
            End If

        End If


        ' Keeps the "prescribed" label in step with the check box that was just saved.
        If prescritoCheckBox.CheckState = CheckState.Unchecked Then
            prescritoLabel.Visible = False
        Else
            prescritoLabel.Visible = True
        End If
        controleList.Clear()
        'Carrega controle de férias
        controleList = New ControleFeriasBusiness().GetControleFerias(codigo)
        If controleList.Count > 0 Then
            controleList = controleList.OrderByDescending(Function(x) x.AquisitivoInicial).ToList
            controleGridControl.DataSource = controleList
            controleGridControl.RefreshDataSource()
        Else
            controleGridControl.DataSource = Nothing
        End If
        controleGridView.FocusedRowHandle = RANDLE
        MsgBox("Operação concluída com sucesso!", MsgBoxStyle.Information)
        ' Re-enables the form that the row click disabled and closes the editor flyout.
        Me.Enabled = True
        FlyoutPanel1.HideBeakForm()
        botoesToolStrip.Focus()
    End Sub

    ''' <summary>
    ''' Builds a ControleFerias entity from the editor fields. Each date goes through MM/dd/yyyy
    ''' text and back to Date, which keeps only the day. Alt = True matches the alt = -1 in the SQL
    ''' path, since VB's True is -1 as an integer.
    ''' </summary>
    Private Function AlimentaControleFerias() As ControleFerias
        Dim controleFerias As New ControleFerias
        controleFerias.AquisitivoInicial = CDate(CDate(aquisitivoInicialPerTextBox.Text).ToString("MM/dd/yyyy"))
        controleFerias.Aquisitivofinal = CDate(CDate(aquisitivoFinalPerTextBox.Text).ToString("MM/dd/yyyy"))
        controleFerias.LimitePagamento = CDate(CDate(limitePagamentoPerTextBox.Text).ToString("MM/dd/yyyy"))
        controleFerias.FaltasInjustificadas = faltasPeriodoTextBox.Text
        controleFerias.Afastado = afastadoPeriodoTextBox.Text
        controleFerias.Gozo = gozoPeriodoTextBox.Text
        controleFerias.Pecunia = pecuniaPeriodoTextBox.Text
        controleFerias.Saldo = saldoPeriodoTextBox.Text
        controleFerias.Prescrito = prescritoCheckBox.CheckState
        controleFerias.Alt = True
        controleFerias.Observacao = observacaoPeriodoTextBox.Text
        controleFerias.Codigo = codigo
        controleFerias.AqIni = CDate(CDate(AqIni).ToString("MM/dd/yyyy"))
        controleFerias.AqFim = CDate(CDate(AqFim).ToString("MM/dd/yyyy"))
        Return controleFerias
    End Function
    ''' <summary>
    ''' Same conversion as AlimentaControleFerias, limited to the fields the entry table stores,
    ''' plus the original AqIni/AqFim key.
    ''' </summary>
    Private Function AlimentaFeriasLancamento() As FeriasLancamento
        Dim feriasLancamento As New FeriasLancamento
        feriasLancamento.AquisitivoInicial = CDate(CDate(aquisitivoInicialPerTextBox.Text).ToString("MM/dd/yyyy"))
        feriasLancamento.AquisitivoFinal = CDate(CDate(aquisitivoFinalPerTextBox.Text).ToString("MM/dd/yyyy"))
        feriasLancamento.LimitePagamento = CDate(CDate(limitePagamentoPerTextBox.Text).ToString("MM/dd/yyyy"))
        feriasLancamento.Codigo = codigo
        feriasLancamento.AqIni = CDate(CDate(AqIni).ToString("MM/dd/yyyy"))
        feriasLancamento.AqFim = CDate(CDate(AqFim).ToString("MM/dd/yyyy"))
        Return feriasLancamento
    End Function
    ''' <summary>
    ''' Carries only the new period start and the original AqIni, matching what the
    ''' tb_controleferias_cc update touches.
    ''' </summary>
    Private Function AlimentaTbControleFerias() As TbControleFerias
        Dim tbControleFerias As New TbControleFerias
        tbControleFerias.AquisitivoInicial = CDate(CDate(aquisitivoInicialPerTextBox.Text).ToString("MM/dd/yyyy"))
        tbControleFerias.Codigo = codigo
        tbControleFerias.AqIni = CDate(CDate(AqIni).ToString("MM/dd/yyyy"))
        Return tbControleFerias
    End Function

    ''' <summary>
    ''' Parses with the user's culture, where NumberStyles.Number allows signs, whitespace,
    ''' thousands and decimal separators but no exponent or currency symbol. The result is rewritten
    ''' in the invariant culture. Example in pt-BR: "1.250,5" gives "1250.5". Empty or non-numeric
    ''' text returns False and leaves valor unchanged.
    ''' </summary>
    Private Shared Function NumeroSql(ByVal texto As String, ByRef valor As String) As Boolean
        Dim numero As Decimal
        If Not Decimal.TryParse(texto, NumberStyles.Number, CultureInfo.CurrentCulture, numero) Then
            Return False
        End If
        valor = numero.ToString(CultureInfo.InvariantCulture)
        Return True
    End Function


    ''' <summary>
    ''' Works out the next entry number for the current employee and period start: the value from
    ''' SelecionaItem plus one, or 1 when it returns nothing. Any exception is caught and leaves
    ''' itemLanc as it was.
    ''' </summary>
    Public Function SelecionaItem()
        Try
            Dim aux
            DataIni = CDate(CDate(inicialAquisitivoTextBox.Text).ToString("MM/dd/yyyy"))
            aux = New FeriasLancamentoBusiness().SelecionaItem(codigo, DataIni)
            If Not IsNothing(aux) Then
                itemLanc = aux + 1
            Else
                itemLanc = 1
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Resets itemLanc to 0 and clears the entry fields. SelectedIndex -1 leaves the type combo
    ''' with no selection.
    ''' </summary>
    Public Function LimparParaExcluir()
        itemLanc = 0
        faltasInjustificadasTextBox.Text = ""
        afastadoTextBox.Text = ""
        inicioGozoTextBox.Text = ""
        finalGozoTextBox.Text = ""
        gozoTextBox.Text = ""
        pecuniaTextBox.Text = ""
        competenciaCalculoTextBox.Text = ""
        DataPagamento = "00:00:00"
        dataComunicacaoTextBox.Text = ""
        tipoComboBox.SelectedIndex = -1
        verificadoCheckBox.CheckState = CheckState.Unchecked
        dataVerificadoTextBox.Text = ""
        portariaTextBox.Text = ""

    End Function

    ''' <summary>
    ''' The notice of the entry on screen: its days, communication date and ordinance, with the
    ''' employee and the acquisition period it belongs to.
    ''' </summary>
    Private Sub AvisoFeriasButton_Click(sender As Object, e As EventArgs) Handles AvisoFeriasButton.Click
        ' An empty gozo start means no entry is loaded, and the lookup below needs that date as
        ' part of its key.
        If inicioGozoTextBox.Text = "" Then
            MsgBox("Favor selecionar o lançamento que deseja imprimir!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The entry is found by employee code, period start and gozo start, all read from the
        ' screen. CInt and CDate throw if those fields hold text that does not convert.
        Dim aviso As FeriasLancamento = New FeriasLancamentoBusiness().GetFeriasLancamento1(CInt(codigoTextBox.Text), CDate(inicialAquisitivoTextBox.Text), CDate(inicioGozoTextBox.Text))
        If aviso Is Nothing Then
            MsgBox("Favor selecionar o lançamento que deseja imprimir!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The template is checked before the report object is created, so a missing file only
        ' shows a message.
        If Not File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_AvisoFerias.mrt") Then
            MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' These fields are overwritten with the on-screen values so the printed notice shows the
        ' employee and period currently displayed.
        aviso.funcionario = CInt(codigoTextBox.Text)
        aviso.aquisitivoInicial = CDate(inicialAquisitivoTextBox.Text)
        aviso.aquisitivoFinal = CDate(finalAquisitivoTextBox.Text)
        Dim avisoReport As New Stimulsoft.Report.StiReport
        avisoReport.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_AvisoFerias.mrt")
        ' "Ferias" and "Firma" must match data source names inside the template, and "nome" and
        ' "usuario" must exist as variables in its dictionary.
        avisoReport.RegData("Ferias", New List(Of FeriasLancamento) From {aviso})
        avisoReport.RegData("Firma", New FirmaBusiness().GetFirma)
        avisoReport.Dictionary.Variables("nome").Value = nomeTextBox.Text
        avisoReport.Dictionary.Variables("usuario").Value = [Shared].Usuario
        avisoReport.Compile()
        avisoReport.Show()
    End Sub

    Private Sub ReciboFeriasButton_Click(sender As Object, e As EventArgs) Handles ReciboFeriasButton.Click
        ' Both receipt buttons pass only the employee code, as text, and open their form modally.
        Dim reciboFeriasForm As New ReciboFeriasForm
        reciboFeriasForm.codigo = codigoTextBox.Text
        reciboFeriasForm.ShowDialog()
    End Sub

    Private Sub ReciboCTPSButton_Click(sender As Object, e As EventArgs) Handles ReciboCTPSButton.Click
        Dim relCTPSForm As New RelCTPSForm
        relCTPSForm.codigo = codigoTextBox.Text
        relCTPSForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the filter flyout for the verified-entries report with the rest of the form disabled.
    ''' </summary>
    Private Sub relacaoVerificadosButton_Click(sender As Object, e As EventArgs) Handles relacaoVerificadosButton.Click
        Me.Enabled = False
        FlyoutPanelControl1.FlyoutPanel.ShowPopup()
        ToolStrip2.Focus()
    End Sub

    Private Sub imprimirVerificadoButton_Click(sender As Object, e As EventArgs) Handles imprimirVerificadoButton.Click
        Dim relacaoREport As New Stimulsoft.Report.StiReport
        Dim firmaAtual = New FirmaBusiness().GetFirma
        Dim condicao As String = ""
        ' Filter by the two check boxes. Neither checked gives an isnull condition on A7.CHAPA.
        ' Only "not verified" checked gives CFV.Verificado IS NULL. Only "verified" checked gives
        ' Verificado = 1. Both checked add no condition.
        If verificadosCheckBox.CheckState = CheckState.Unchecked And naoVerificadosCheckBox.CheckState = CheckState.Unchecked Then
            condicao = " AND isnull(A7.CHAPA)"
        ElseIf verificadosCheckBox.CheckState = CheckState.Unchecked And naoVerificadosCheckBox.CheckState = CheckState.Checked Then
            condicao = " AND CFV.Verificado IS NULL"
        ElseIf verificadosCheckBox.CheckState = CheckState.Checked And naoVerificadosCheckBox.CheckState = CheckState.Unchecked Then
            condicao = " AND CFV.Verificado = 1"
        End If

        ' A filter is added only when its description field is filled, and its code is first
        ' checked as a number by NumeroSql.
        If Not descricaoInicialTextBox.Text = "" Then
            Dim chapa As String = ""
            If Not NumeroSql(funcionarioInicialTextBox.Text, chapa) Then
                MsgBox("Campo Funcionário inválido!", MsgBoxStyle.Information)
                funcionarioInicialTextBox.Focus()
                Exit Sub
            End If
            condicao &= " AND A7.CHAPA = " & chapa
        End If

        If Not descricaoFuncaoInicialTextBox.Text = "" Then
            Dim funcao As String = ""
            If Not NumeroSql(funcaoInicialTextBox.Text, funcao) Then
                MsgBox("Campo Função inválido!", MsgBoxStyle.Information)
                funcaoInicialTextBox.Focus()
                Exit Sub
            End If
            condicao &= " AND A7.CGFUNCAO = " & funcao
        End If

        If Not descricaoRhControleTextBox.Text = "" Then
            Dim rhControle As String = ""
            If Not NumeroSql(rhControleTextBox.Text, rhControle) Then
                MsgBox("Campo RH Controle inválido!", MsgBoxStyle.Information)
                rhControleTextBox.Focus()
                Exit Sub
            End If
            condicao &= " AND A7.RHControle = " & rhControle
        End If
        ' The accumulated condition text is passed to RelacaoVerificados. An empty result shows no
        ' report and no message.
        controleList = New ControleFeriasBusiness().RelacaoVerificados(condicao)
        If controleList.Count > 0 Then
            ' On a missing template, restores the cursor and form state and closes any open splash
            ' screen before reporting the error.
            If Not File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_RelacaoVerificados.mrt") Then
                Me.Enabled = True
                Me.Cursor = Cursors.Arrow
                Application.DoEvents()
                SplashScreenManager.CloseForm(False, True)
                Me.Enabled = True
                MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                Exit Sub
            End If
            relacaoREport.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_RelacaoVerificados.mrt")

            ' The radio buttons choose the order by code or by name. If neither is checked, no
            ' data is registered under "FolPagResumida".
            If numericaRadioButton.Checked Then
                relacaoREport.RegData("FolPagResumida", controleList.OrderBy(Function(x) x.Codigo).ToList)
            ElseIf alfabeticaRadioButton.Checked Then
                relacaoREport.RegData("FolPagResumida", controleList.OrderBy(Function(x) x.Nome).ToList)
            End If
            relacaoREport.Compile()
            relacaoREport.Show()
        End If
    End Sub

End Class

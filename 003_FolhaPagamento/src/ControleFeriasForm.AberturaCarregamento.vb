' Loads an employee's vacation-control data into this form and keeps a per-period day balance up
' to date. On load the window is centred, the first control record is fetched and passed to
' CarregarFuncionario. That method fills the employee header and period grid, then hands one
' acquisition period to Carregar. Carregar fills the period, absence, prescription and
' verification fields, then calls LerLancamento1 and LerLancamento to fill the rest-period and
' receipt fields from vacation entries; Limpar resets those fields when no entry exists. State
' passes between these methods through form-level fields such as controle, controleList, codigo,
' Item and feriasLancamento. AtualizaSaldoGeracao separately recomputes the day entitlement from
' absence counters and saves gozo, pecúnia and balance.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Imports Business
Imports System.Drawing.Printing
Imports Factory

Partial Public Class ControleFeriasForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are declared WithEvents so that Handles clauses elsewhere in the class can attach to
    ''' the convocation save and delete buttons.
    ''' </summary>
    Private WithEvents ToolStrip5 As ToolStrip
    Private WithEvents gravarConvocacaoFeriasButton As ToolStripButton
    Private WithEvents excluirConvocacaoFeriasButton As ToolStripButton
    Private WithEvents ToolStripSeparator17 As ToolStripSeparator

    ''' <summary>
    ''' Returns True when any ControleFeriasForm appears in Application.OpenForms, which includes
    ''' this instance once it is shown. The result is typed Object because no return type is
    ''' declared.
    ''' </summary>
    Public Function VerificaAbertura()

        Dim open = Application.OpenForms().OfType(Of ControleFeriasForm).Any

        If open = True Then
            Return True

        Else
            Return False

        End If


    End Function
    Private Sub ControleFeriasForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area. For example, a working width of
        ' 1920 and a form width of 1000 give X = 460; CInt rounds odd differences.
        Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Height) / 2))

        Activate()

        ' Sets the form-level controle field before loading, and Carregar later reads
        ' Ferias_Prescrita from this field.
        controle = New ControleFeriasBusiness().GetFirst()

        CarregarFuncionario(controle)
        Trava(EnumHelper.Botoes.Inicio)

        botoesToolStrip.Focus()
        ' Selecting novoButton after focusing the toolbar makes it the target of the first
        ' keyboard action.
        novoButton.Select()

    End Sub
    ''' <summary>
    ''' Does nothing when controle is Nothing, so the form keeps whatever it showed before.
    ''' </summary>
    Public Sub CarregarFuncionario(ByVal controle As ControleFerias)

        If controle IsNot Nothing Then

            codigoTextBox.Text = controle.Codigo
            ' The form-level codigo is the chapa that AtualizaSaldoGeracao filters its entry
            ' totals by.
            codigo = controle.Codigo
            digitoTextBox.Text = controle.DIGITO
            nomeTextBox.Text = controle.Nome
            ' A value that is not a date, such as an empty one, shows as a blank box.
            dataAdmissaoTextBox.Text = IIf(IsDate(controle.DTAADMISSAO) = False, "", controle.DTAADMISSAO)

            controleList = New ControleFeriasBusiness().GetControleFerias(controle.Codigo)

            If controleList.Count > 0 Then

                ' Element 0 is taken before the descending sort below, so the period loaded is
                ' whichever one GetControleFerias returns first, not necessarily the most recent.
                Carregar(controle.Codigo, controleList(0).AquisitivoInicial, controleList(0).Aquisitivofinal)

            End If

            ' Runs after Carregar, so any fields it sets are filled after the period fields.
            ATUALIZA_FALTAS(controle.Codigo, False)


            If controleList.Count > 0 Then

                ' Replaces the shared controleList with a sorted copy so the grid lists the newest
                ' acquisition period first.
                controleList = ((From p In controleList Order By p.AquisitivoInicial Descending Select p).ToList)

                controleGridControl.DataSource = controleList
                controleGridControl.RefreshDataSource()
            Else
                ' Unbinding the grid stops a previous employee's periods from staying visible.
                controleGridControl.DataSource = Nothing
            End If

        End If

    End Sub
    ''' <summary>
    ''' Each block is guarded separately: the verification state and the entry lookups run even when
    ''' no control record matches the period.
    ''' </summary>
    Public Sub Carregar(ByVal Codigo As Integer, ByVal AquisitivoInicial As Date, ByVal Aquisitivofinal As Date)


        Dim controleFerias = New ControleFeriasBusiness().VerificaControleFerias(Codigo, AquisitivoInicial, Aquisitivofinal)


        If controleFerias IsNot Nothing Then

            ' The period and payment limit are written to two sets of boxes, one for the main tab
            ' and one for the period section.
            inicialAquisitivoTextBox.Text = controleFerias.AquisitivoInicial
            finalAquisitivoTextBox.Text = controleFerias.Aquisitivofinal
            If controleFerias.LimitePagamento Is Nothing Then

                limitePagamentoTextBox.Text = ""

            Else
                limitePagamentoTextBox.Text = controleFerias.LimitePagamento

            End If
            aquisitivoInicialPerTextBox.Text = controleFerias.AquisitivoInicial
            aquisitivoFinalPerTextBox.Text = controleFerias.Aquisitivofinal
            If controleFerias.LimitePagamento Is Nothing Then

                limitePagamentoPerTextBox.Text = ""

            Else
                limitePagamentoPerTextBox.Text = controleFerias.LimitePagamento

            End If

            ' A limit strictly before today gives "Vencidas". A limit ten days ago is Vencidas; a
            ' limit of today is still Normais. With no limit the status is blank.
            If controleFerias.LimitePagamento IsNot Nothing Then

                If controleFerias.LimitePagamento.Value.Date < Now.Date Then

                    situacaoTextBox.Text = "Vencidas"
                Else
                    situacaoTextBox.Text = "Normais"
                End If

            Else
                situacaoTextBox.Text = ""
            End If

            ' When there are no unexcused absences, both absence boxes show 0 instead of staying
            ' blank.
            If IsNothing(controleFerias.FaltasInjustificadas) Then

                faltasInjustificadasTextBox.Text = 0
                faltasPeriodoTextBox.Text = 0

            Else

                faltasInjustificadasTextBox.Text = controleFerias.FaltasInjustificadas
                faltasPeriodoTextBox.Text = controleFerias.FaltasInjustificadas

            End If

            If IsNothing(controleFerias.Afastado) Then

                afastadoTextBox.Text = 0
                afastadoPeriodoTextBox.Text = 0

            Else

                afastadoTextBox.Text = controleFerias.Afastado
                afastadoPeriodoTextBox.Text = controleFerias.Afastado

            End If

            ' When gozo, pecúnia or saldo is Nothing the box is left untouched, so text from an
            ' earlier load stays visible.
            If Not IsNothing(controleFerias.Gozo) Then

                gozoPeriodoTextBox.Text = controleFerias.Gozo

            End If

            If Not IsNothing(controleFerias.Pecunia) Then

                pecuniaPeriodoTextBox.Text = controleFerias.Pecunia

            End If

            If Not IsNothing(controleFerias.Saldo) Then

                saldoPeriodoTextBox.Text = controleFerias.Saldo
            End If

            If Not IsNothing(controleFerias.Prescrito) Then


                ' Prescrito is assigned directly as a CheckState, so 0 gives Unchecked, 1 gives
                ' Checked and 2 gives Indeterminate.
                prescritoCheckBox.CheckState = controleFerias.Prescrito

                ' This reads the form-level controle field, not a parameter. The label appears
                ' only when the period is prescribed and the employee record is flagged too; And
                ' evaluates both sides.
                If controleFerias.Prescrito = 1 And controle.Ferias_Prescrita = True Then
                    prescritoLabel.Visible = True
                Else
                    prescritoLabel.Visible = False
                End If

            Else
                prescritoLabel.Visible = False
                prescritoCheckBox.CheckState = CheckState.Unchecked
            End If

        End If

        ' The verification lookup is keyed only by employee code, not by period.
        controleFeriasVerificacao = New ControleFeriasVerificacaoBusiness().GetFeriasVerificacao(Codigo)


        If controleFeriasVerificacao IsNot Nothing Then

            'VERIFICADOS E DATA DE VERIFICAÇÃO
            If controleFeriasVerificacao.Verificado = True Then
                verificadoCheckBox.CheckState = CheckState.Checked
            Else
                verificadoCheckBox.CheckState = CheckState.Unchecked
            End If

            ' A null verification date leaves the previous text in the box.
            If Not IsNothing(controleFeriasVerificacao.DataVerificacao) Then

                dataVerificadoTextBox.Text = controleFeriasVerificacao.DataVerificacao
            End If

        End If

        'aquisitivo
        Dim gozoInicial = New FeriasLancamentoBusiness().VerificaGozoInicial(AquisitivoInicial)

        ' The gozo-start lookup is keyed only by AquisitivoInicial; no employee code is passed.
        If gozoInicial IsNot Nothing Then

            ' LerLancamento1 runs first and fills only empty boxes, so its values win for those
            ' fields. LerLancamento then overwrites competência, tipo and observação. If
            ' LerLancamento finds no entry, its Limpar call clears what was filled here.
            LerLancamento1(Codigo, AquisitivoInicial, gozoInicial.GozoInicial)

        End If

        LerLancamento(Codigo, AquisitivoInicial, Aquisitivofinal)

    End Sub
    Public Sub Limpar()

        ' Clears the rest-period and receipts group boxes through the shared helper. Because the
        ' loaders fill only empty boxes, this must run before another period is read.
        Utils.Limpar(periodoGozoGroupBox, Nothing)
        Utils.Limpar(recibosGroupBox, Nothing)
        pagarIntegralCheckBox.CheckState = CheckState.Unchecked
        observacaoTextBox.Clear()
        lancamentoGridControl.DataSource = Nothing

    End Sub
    ''' <summary>
    ''' The parameters are untyped, so the values reach the business call late-bound. Any exception
    ''' is discarded, which can leave the form partly filled with no message.
    ''' </summary>
    Public Function LerLancamento(ByVal codigo, ByVal AquisitivoInicial, ByVal Aquisitivofinal)

        Try

            'descanso, recibo, acerto

            Dim feriasLancamento = New FeriasLancamentoBusiness().GetFeriasLancamento(codigo, AquisitivoInicial, Aquisitivofinal)

            If feriasLancamento IsNot Nothing Then

                ' The form-level Item records which entry is currently shown.
                Item = feriasLancamento.Item

                ' Each of these boxes is filled only while it is empty, so an existing value is
                ' never overwritten.
                If inicioGozoTextBox.Text = "" And Not IsNothing(feriasLancamento.GozoInicial) Then
                    inicioGozoTextBox.Text = feriasLancamento.GozoInicial
                End If
                If finalGozoTextBox.Text = "" And Not IsNothing(feriasLancamento.GozoFinal) Then
                    finalGozoTextBox.Text = feriasLancamento.GozoFinal
                End If
                If gozoTextBox.Text = "" And Not IsNothing(feriasLancamento.Gozo) Then
                    gozoTextBox.Text = feriasLancamento.Gozo
                End If
                If pecuniaTextBox.Text = "" And Not IsNothing(feriasLancamento.Pecunia) Then
                    pecuniaTextBox.Text = feriasLancamento.Pecunia
                End If
                If Not IsNothing(feriasLancamento.DataPagamento) Then
                    ' Competência is always overwritten and shown as month/year of the payment
                    ' date.
                    competenciaCalculoTextBox.Text = Format(feriasLancamento.DataPagamento, "MM/yyyy")
                End If
                If dataComunicacaoTextBox.Text = "" And Not IsNothing(feriasLancamento.DataComunicacao) Then
                    dataComunicacaoTextBox.Text = feriasLancamento.DataComunicacao
                End If

                ' TipoConcessao is 1-based while the combo index is 0-based, so type 1 selects
                ' index 0.
                tipoComboBox.SelectedIndex = feriasLancamento.TipoConcessao - 1

                ' Only the exact string "Sim" checks the integral-payment box; any other value
                ' clears it.
                If feriasLancamento.Integral = "Sim" Then
                    pagarIntegralCheckBox.CheckState = CheckState.Checked
                Else
                    pagarIntegralCheckBox.CheckState = CheckState.Unchecked
                End If
                If portariaTextBox.Text = "" And Not IsNothing(feriasLancamento.Portaria) Then
                    portariaTextBox.Text = feriasLancamento.Portaria
                End If


                If Not IsNothing(feriasLancamento.Observacao) Then
                    observacaoTextBox.Text = feriasLancamento.Observacao
                Else
                    observacaoTextBox.Text = ""
                End If
                ' The grid lists every entry for the employee and acquisition start, not only the
                ' one shown in the boxes.
                Dim feriaslancamentoList = New FeriasLancamentoBusiness().VerificaLancamento(codigo, Aquisitivoinicial)

                lancamentoGridControl.DataSource = feriaslancamentoList
                lancamentoGridControl.Refresh()

            Else
                Limpar()

            End If


        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Behaves like LerLancamento but selects the entry by gozo start. The result goes into the
    ''' shared feriasLancamento field. This method leaves the integral box and the entry grid
    ''' binding untouched.
    ''' </summary>
    Public Function LerLancamento1(ByVal codigo, ByVal AquisitivoInicial, ByVal GozoInicial)

        Try


            'descanso, recibo, acerto
            feriasLancamento = New FeriasLancamentoBusiness().GetFeriasLancamento1(codigo, AquisitivoInicial, GozoInicial)

            If feriasLancamento IsNot Nothing Then
                ' The focused grid row is set from RANDLELancamento before the boxes are filled.
                lancamentoGridView.FocusedRowHandle = RANDLELancamento

                Item = feriasLancamento.Item

                If inicioGozoTextBox.Text = "" And Not IsNothing(feriasLancamento.GozoInicial) Then
                    inicioGozoTextBox.Text = feriasLancamento.GozoInicial
                End If
                If finalGozoTextBox.Text = "" And Not IsNothing(feriasLancamento.GozoFinal) Then
                    finalGozoTextBox.Text = feriasLancamento.GozoFinal
                End If
                If gozoTextBox.Text = "" And Not IsNothing(feriasLancamento.Gozo) Then
                    gozoTextBox.Text = feriasLancamento.Gozo
                End If
                If pecuniaTextBox.Text = "" And Not IsNothing(feriasLancamento.Pecunia) Then
                    pecuniaTextBox.Text = feriasLancamento.Pecunia
                End If
                If Not IsNothing(feriasLancamento.DataPagamento) Then
                    competenciaCalculoTextBox.Text = Format(feriasLancamento.DataPagamento, "MM/yyyy")
                End If
                If dataComunicacaoTextBox.Text = "" And Not IsNothing(feriasLancamento.DataComunicacao) Then
                    dataComunicacaoTextBox.Text = feriasLancamento.DataComunicacao
                End If

                tipoComboBox.SelectedIndex = feriasLancamento.TipoConcessao - 1

                If portariaTextBox.Text = "" And Not IsNothing(feriasLancamento.Portaria) Then
                    portariaTextBox.Text = feriasLancamento.Portaria
                End If

                If Not IsNothing(feriasLancamento.Observacao) Then
                    observacaoTextBox.Text = feriasLancamento.Observacao
                Else
                    observacaoTextBox.Text = ""
                End If

            Else
                Limpar()

            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Recomputes and saves the remaining vacation days for one acquisition period. Exceptions are
    ''' discarded; only a False update result is reported.
    ''' </summary>
    Public Function AtualizaSaldoGeracao(Optional ByVal ai As Date? = Nothing)

        Try

            Dim ai1

            ' ai is used only when it is a date and its string form does not start with "00".
            ' Otherwise ai1 stays unset.
            If IsDate(ai) AndAlso Mid(ai.Value, 1, 2) <> "00" Then
                ai1 = ai
            End If

            ' Sums gozo and pecúnia already recorded for this employee, company, firm and
            ' acquisition start, with the date written as MM/dd/yyyy.
            Dim feriaslancamentoSaldo = New FeriasLancamentoBusiness().VerificaSaldoGozoPecunia("select sum(Gozo) ,sum(Pecunia) from TbControleFeriaslancamento where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & codigo & " and aquisitivoinicial = '" & Format(ai1, "MM/dd/yyyy") & "'")

            ' The chapa here comes from codigoTextBox rather than the codigo field; non-numeric
            ' text makes CInt throw, and the outer Catch absorbs that.
            Dim COntroleFeriasDIas = New TbControleFeriasBusiness().VerificaSaldoDias("select sum(dias) from tb_controleferias_cc where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & CInt(codigoTextBox.Text) & " and aquisitivoinicial = '" & Format(ai1, "MM/dd/yyyy") & "'")

            ' Full entitlement is 30 days, reduced below according to the form-level counters
            ' QtFaltas, QtAfastado and QtAuxilio.
            Dim qtFaltasAfastadoMes As Integer = 30

            ' Company 62 counts only unexcused absences: more than 10 reduces the entitlement to
            ' 20.
            If [Shared].Empresa = 62 Then
                If QtFaltas > 10 Then
                    qtFaltasAfastadoMes = 20
                End If

            ElseIf [Shared].Empresa = 15 Then

                ' Company 15 drops to 20 from 6 absences upward.
                If QtFaltas >= 6 Then
                    qtFaltasAfastadoMes = 20
                End If

            Else

                ' For other companies absences and leave are added together: 6–14 give 24 days,
                ' 15–23 give 18, 24–32 give 12. Below 6 the entitlement stays at 30.
                If QtFaltas + QtAfastado >= 6 And QtFaltas + QtAfastado <= 14 Then
                    qtFaltasAfastadoMes = 24
                End If

                If QtFaltas + QtAfastado >= 15 And QtFaltas + QtAfastado <= 23 Then
                    qtFaltasAfastadoMes = 18
                End If

                If QtFaltas + QtAfastado >= 24 And QtFaltas + QtAfastado <= 32 Then
                    qtFaltasAfastadoMes = 12
                End If

                ' Above 32 the entitlement is 0, except for company 39, which keeps 7.
                If [Shared].Empresa <> 39 Then

                    If QtFaltas + QtAfastado > 32 Then
                        qtFaltasAfastadoMes = 0
                    End If

                Else

                    If QtFaltas + QtAfastado > 32 Then
                        qtFaltasAfastadoMes = 7
                    End If

                End If

                ' More than 180 auxílio days cancels the entitlement, overriding the tiers; this
                ' applies only in this last company branch.
                If QtAuxilio > 180 Then
                    qtFaltasAfastadoMes = 0
                End If

            End If

            ' The balance is entitlement minus gozo and pecúnia, plus cost-centre days. For
            ' example, 8 absences give 24, and gozo 10, pecúnia 5 and dias 2 give 24 − 15 + 2 =
            ' 11.
            Dim saldoGeracao = qtFaltasAfastadoMes - (IIf(Not IsNothing(feriaslancamentoSaldo.Gozo), feriaslancamentoSaldo.Gozo, 0) + IIf(Not IsNothing(feriaslancamentoSaldo.Pecunia), feriaslancamentoSaldo.Pecunia, 0))
            saldoGeracao = saldoGeracao + IIf(IsNothing(COntroleFeriasDIas.Dias), 0, COntroleFeriasDIas.Dias)

            ' With the same numbers the gozo saved is 10 − 2 = 8, and pecúnia is saved as 5.
            Dim GozoSaldoCC = IIf(Not IsNothing(feriaslancamentoSaldo.Gozo), feriaslancamentoSaldo.Gozo, 0) - IIf(IsNothing(COntroleFeriasDIas.Dias), 0, COntroleFeriasDIas.Dias)

            Dim pecuniaSaldoCC = IIf(Not IsNothing(feriaslancamentoSaldo.Pecunia), feriaslancamentoSaldo.Pecunia, 0)

            Dim Update = New ControleFeriasBusiness().UpdateGozoPecunia(codigo, ai1, GozoSaldoCC, pecuniaSaldoCC, saldoGeracao, COntroleFeriasDIas.Dias)

            ' Only an explicit False from the update shows the error box; success is silent.
            If Update = False Then
                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "UpdateGozoPecunia")
                Exit Function
            End If


        Catch ex As Exception

        End Try

    End Function

End Class

Imports System.IO
Imports Stimulsoft.Report
Imports Business
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Public Class RPPSForm
    Inherits System.Windows.Forms.Form


#Region "Gerar"

    ''' <summary>
    ''' Runs the export for the chosen period. After checking the inputs and saving the settings,
    ''' each checked layout is read and validated in a fixed order: orgão, atos normativos, cargos,
    ''' pessoas with their dependants, histórico funcional, dependentes, benefícios, contribuições,
    ''' composição and dedução de tempo. Each stage refills its own form-level list and marks every
    ''' row Invalido (0) or Pendente (2). The first stage with an invalid row restores the form,
    ''' offers a report of those rows and ends the click. GeraTodos runs only when every checked
    ''' stage passes.
    ''' </summary>
    Private Sub gerarButton_Click(sender As System.Object, e As System.EventArgs) Handles gerarButton.Click

        ' Limpar runs before any input is checked, so even a click that stops at the first empty
        ' box has already been through it. The same call comes again before each early exit after
        ' a failed stage, which means both ends of an aborted click pass through Limpar.
        Limpar()

        ' Only emptiness is checked here. Each stage later assigns these texts to Integer
        ' variables, so they must hold whole numbers.
        If mesInicioTextBox.Text = "" Then
            ' These messages appear while the form is still in its normal state. Busy mode (wait
            ' cursor, visible frame, disabled button) is entered only after the settings have been
            ' saved, so an early exit here has nothing to undo.
            MsgBox("Favor selecionar Mês Inicial!", MsgBoxStyle.Information)
            ' Focus puts the caret in the box that failed, so the user can fill it and click again
            ' without hunting for it. Each check exits at once, so only the first empty box in the
            ' order start month, start year, end month, end year is ever reported.
            mesInicioTextBox.Focus()
            Exit Sub
        End If

        ' The start year, end month and end year follow the same pattern as the start month: one
        ' message, focus on the offending box, and Exit Sub. Whitespace is not trimmed, so a box
        ' holding only a space passes this test and fails later when converted to Integer.
        If anoInicioTextBox.Text = "" Then
            MsgBox("Favor selecionar Ano Inicial!", MsgBoxStyle.Information)
            anoInicioTextBox.Focus()
            Exit Sub
        End If

        If mesFinalTextBox.Text = "" Then
            MsgBox("Favor selecionar Mês Final!", MsgBoxStyle.Information)
            mesFinalTextBox.Focus()
            Exit Sub
        End If

        If anoFinalTextBox.Text = "" Then
            MsgBox("Favor selecionar Ano Final!", MsgBoxStyle.Information)
            anoFinalTextBox.Focus()
            Exit Sub
        End If

        ' This only requires at least one checked layout. Every stage below reads its own
        ' checkbox, so several layouts can run in one click.
        Dim selectedCheckbox = GroupBox1.Controls.OfType(Of CheckBox).FirstOrDefault(Function(n) n.Checked)

        ' Controls lists only the direct children of GroupBox1, so OfType(Of CheckBox) sees only
        ' checkboxes placed straight on the group. FirstOrDefault stops at the first checked one
        ' and returns Nothing when none is checked, which is the case tested below.
        If selectedCheckbox Is Nothing Then
            MsgBox("Favor selecionar um Leiaute para Gerar!", MsgBoxStyle.Information)
            ' Focus always goes to the orgão checkbox, the first layout in the run order,
            ' whichever layouts the user may have meant to pick.
            orgaoCheckBox.Focus()
            Exit Sub
        End If

        ' The folder is tested only for emptiness here; whether it exists is checked after
        ' GeraTodos.
        If destinoTextBox.Text = "" Then
            ' The destination is tested for emptiness only. An unusable path still lets every
            ' stage run, and the user hears about it only at the very end, after GeraTodos has
            ' already been called.
            MsgBox("Favor selecionar um Destino para o Arquivo!", MsgBoxStyle.Information)
            destinoTextBox.Focus()
            Exit Sub
        End If

        ' AlimentaObjeto builds the settings object from the form, and the result is kept in the
        ' form-level RPPS field. That same object is passed to Insert or Update just below, so it
        ' must be assigned before the VerificaCodigo test.
        RPPS = AlimentaObjeto()

        Dim inserted As Boolean
        Dim cod As Integer

        ' A code of 0 inserts the settings built by AlimentaObjeto; any other code updates them.
        ' This happens before any validation, so the settings are saved even when a later stage
        ' ends the click.
        cod = New RPPSBusiness().VerificaCodigo(Me.Id)

        If cod = 0 Then
            ' Every business call in this method creates a new RPPSBusiness or FirmaBusiness
            ' instance for that single call. No instance is kept between calls, so no state
            ' carries over from one query to the next through the business object.
            inserted = New RPPSBusiness().Insert(RPPS)
        Else
            ' Update receives the same RPPS object that Insert would have received. Only the code
            ' returned by VerificaCodigo decides which of the two is called.
            inserted = New RPPSBusiness().Update(RPPS)
        End If


        ' Errors while switching the form into busy mode are swallowed so that validation still
        ' runs.
        Try
            ' The wait cursor, the visible principalFrame and the disabled gerarButton together
            ' form busy mode. Every early exit and the final block restore all three (arrow
            ' cursor, hidden frame, enabled button) before any message box is shown.
            Me.Cursor = Cursors.WaitCursor
            principalFrame.Visible = True
            gerarButton.Enabled = False
            ' DoEvents lets the cursor, frame and disabled button repaint before the long loops.
            ' The disabled button also keeps a second click from starting while the loops pump
            ' messages.
            Application.DoEvents()
        Catch
        End Try

        ' _OrgaoRPPSList holds the raw query result for this click only. orgaoRPPSList, without
        ' the underscore, is the form-level list that receives the built rows and that the counter
        ' and report read.
        Dim _OrgaoRPPSList As List(Of OrgaoRPPS)
        ' orgaoInvalido is a local Integer, so it starts at 0 on every click. It stays 0 when the
        ' layout is unchecked or the query is empty, and then the abort test further down is False
        ' and the run goes on.
        Dim orgaoInvalido As Integer

        ' Each stage body runs only when its own checkbox is checked. An unchecked layout is not
        ' queried, and its list and checkbox image are not touched anywhere in this method.
        If orgaoCheckBox.Checked Then

            ' The form-level list is cleared so that a second click does not add rows to those
            ' left by the previous run.
            orgaoRPPSList.Clear()

            _OrgaoRPPSList = New List(Of OrgaoRPPS)

            ' Orgao is called with no arguments, so the period boxes have no influence on which
            ' entity rows are checked. The result is used through Count right away and must
            ' therefore be a list, even an empty one.
            _OrgaoRPPSList = New RPPSBusiness().Orgao
            ' An empty result only sets the pending image. orgaoInvalido stays 0, so the run goes
            ' on to the next layout.
            If _OrgaoRPPSList.Count = 0 Then
                ' The pending image marks a layout that had nothing to validate. The other two
                ' images, ok and cancel, are set only after at least one row has been built and
                ' counted.
                orgaoCheckBox.Image = My.Resources.pendencia
            ElseIf _OrgaoRPPSList.Count > 0 Then
                ' TextoLabel names the stage that is running, so the user can tell which layout
                ' the shared progress bar belongs to. Each later stage overwrites it with its own
                ' name.
                TextoLabel.Text = "Orgão"
                ' The shared progress bar is reset and sized again for each stage.
                arquivoProgressBar.EditValue = 0
                ' Maximum equals the row count and the bar is stepped once per row, so it is full
                ' when the loop ends. For example, 4 rows give Maximum 4 and four steps from 0 to
                ' 4.
                arquivoProgressBar.Properties.Maximum = _OrgaoRPPSList.Count

                ' Rows are handled in the order the query returns them and appended in that same
                ' order. The form-level list, and therefore the report built from it, keeps the
                ' query order.
                For Each item As OrgaoRPPS In _OrgaoRPPSList
                    ' A new OrgaoRPPS is created on each pass. List.Add stores a reference rather
                    ' than a copy, so reusing one object across passes would make every entry in
                    ' the list point to the last row built.
                    Dim _OrgaoRPPS As New OrgaoRPPS

                    ' Validity here depends only on the record VerificaOrgaoRPPS returns; no field
                    ' of item is passed to it.
                    Dim temp = New RPPSBusiness().VerificaOrgaoRPPS()

                    ' A missing record, or any of CodigoEntidade, Poder, NaturezaJuridica,
                    ' RazaoSocial or CNPJ being Nothing, marks the row invalid. The row is still
                    ' copied in full so the report can show it.
                    If temp Is Nothing OrElse temp.CodigoEntidade Is Nothing OrElse temp.Poder Is Nothing OrElse temp.NaturezaJuridica Is Nothing OrElse temp.RazaoSocial Is Nothing OrElse temp.CNPJ Is Nothing Then
                        ' The text "orgao" is written on both valid and invalid rows. It is a
                        ' fixed tag for the layout and does not depend on item.
                        _OrgaoRPPS.Orgao = "orgao"
                        _OrgaoRPPS.CodigoEntidade = item.CodigoEntidade
                        ' Poder "3" is written as "1"; every other value passes unchanged. Both
                        ' branches apply the same rule.
                        If item.Poder = "3" Then
                            ' A Nothing Poder compares unequal to "3" and is passed on as Nothing.
                            ' For example, Poder "3" becomes "1", while Poder "2" or Nothing are
                            ' copied unchanged.
                            _OrgaoRPPS.Poder = "1"
                        Else
                            _OrgaoRPPS.Poder = item.Poder
                        End If
                        ' Apart from Poder, every orgão field is copied from item without any
                        ' change. The check above reads temp, not item, so the values written here
                        ' are the query's own values, even for a row marked invalid.
                        _OrgaoRPPS.NaturezaJuridica = item.NaturezaJuridica
                        _OrgaoRPPS.RazaoSocial = item.RazaoSocial
                        _OrgaoRPPS.CNPJ = item.CNPJ
                        _OrgaoRPPS.CEP = item.CEP
                        _OrgaoRPPS.Endereco = item.Endereco
                        _OrgaoRPPS.Numero = item.Numero
                        _OrgaoRPPS.Bairro = item.Bairro
                        _OrgaoRPPS.Complemento = item.Complemento
                        _OrgaoRPPS.CodigoIBGE = item.CodigoIBGE
                        _OrgaoRPPS.Telefone = item.Telefone
                        _OrgaoRPPS.Celular = item.Celular
                        _OrgaoRPPS.Email = item.Email
                        ' Status 0 goes with Status.Invalido and 2 with Status.Pendente. The
                        ' counters and reports test only the number 0, so the number and the
                        ' description must be kept in step on every row.
                        _OrgaoRPPS.Status = EnumHelper.Status.Invalido
                        _OrgaoRPPS.StatusDescricao = Status.Invalido.ToString

                        ' The row is appended to orgaoRPPSList, the list the invalid counter and
                        ' the report query read. Because that list was cleared at the start of the
                        ' stage, only rows from this click are in it.
                        orgaoRPPSList.Add(_OrgaoRPPS)
                        _OrgaoRPPS = New OrgaoRPPS

                    Else

                        _OrgaoRPPS.Orgao = "orgao"
                        _OrgaoRPPS.CodigoEntidade = item.CodigoEntidade
                        If item.Poder = "3" Then
                            _OrgaoRPPS.Poder = "1"
                        Else
                            _OrgaoRPPS.Poder = item.Poder
                        End If
                        _OrgaoRPPS.NaturezaJuridica = item.NaturezaJuridica
                        _OrgaoRPPS.RazaoSocial = item.RazaoSocial
                        _OrgaoRPPS.CNPJ = item.CNPJ
                        _OrgaoRPPS.CEP = item.CEP
                        _OrgaoRPPS.Endereco = item.Endereco
                        _OrgaoRPPS.Numero = item.Numero
                        _OrgaoRPPS.Bairro = item.Bairro
                        _OrgaoRPPS.Complemento = item.Complemento
                        _OrgaoRPPS.CodigoIBGE = item.CodigoIBGE
                        _OrgaoRPPS.Telefone = item.Telefone
                        _OrgaoRPPS.Celular = item.Celular
                        _OrgaoRPPS.Email = item.Email
                        ' Valid and invalid orgão rows differ only in Status and StatusDescricao.
                        ' The copied fields and the Poder rule are the same in both branches.
                        _OrgaoRPPS.Status = EnumHelper.Status.Pendente
                        _OrgaoRPPS.StatusDescricao = Status.Pendente.ToString

                        orgaoRPPSList.Add(_OrgaoRPPS)
                        _OrgaoRPPS = New OrgaoRPPS

                    End If
                    ' DoEvents on every row keeps the form responsive and lets the bar repaint
                    ' during long queries.
                    Application.DoEvents()
                    ' EditValue is incremented in place after each row, starting from the 0 set
                    ' before the loop, so after the last row it equals Count.
                    arquivoProgressBar.EditValue += 1
                Next

                ' The count covers only this run because the form-level list was cleared at the
                ' start of the stage.
                For Each orgaoRPPS As OrgaoRPPS In orgaoRPPSList
                    If orgaoRPPS.Status = EnumHelper.Status.Invalido Then
                        orgaoInvalido = orgaoInvalido + 1
                    End If
                Next

                ' Since the counter can only grow from 0, exactly one of the two images is set
                ' here: ok when no row is invalid, cancel otherwise.
                If orgaoInvalido = 0 Then
                    orgaoCheckBox.Image = My.Resources.ok
                ElseIf orgaoInvalido > 0 Then
                    orgaoCheckBox.Image = My.Resources.cancelarButton
                End If

            End If

1:
            ' On any invalid row the form leaves busy mode before the modal question, since the
            ' click ends right after.
            If orgaoInvalido > 0 Then
                ' The form leaves busy mode before the question appears, so the user can read the
                ' modal box and the report with a normal cursor and an enabled button.
                Me.Cursor = Cursors.Arrow
                principalFrame.Visible = False
                gerarButton.Enabled = True
                ' DoEvents lets the restored cursor, hidden frame and enabled button repaint
                ' before MsgBox blocks the form.
                Application.DoEvents()

                ' Yes shows the report of invalid rows. Either answer ends the click without
                ' writing any file.
                If MsgBox("Foram encontrados " & orgaoInvalido & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?",
                       MsgBoxStyle.YesNo) = Windows.Forms.DialogResult.Yes Then
                    ' A fresh StiReport is created for each request, so no data or template state
                    ' from an earlier report in the same session is reused.
                    Dim report As New StiReport()
                    ' The company record is fetched only when the user answers Yes, and it is
                    ' registered under the name "Firma" for the template.
                    Dim objFirma As Firma = New FirmaBusiness().GetFirma

                    ' The report template is loaded from a fixed absolute path and must exist
                    ' there on the running machine.
                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_EntidadeRPPS.mrt")
                    ' Clearing the template's own databases leaves the objects registered with
                    ' RegData as the only data sources.
                    report.Dictionary.Databases.Clear()

                    ' Shared is a VB keyword, so Business.[Shared] needs brackets to be used as a
                    ' name. The current user from there fills the template variable usuario, and
                    ' that name must match a variable defined in the template.
                    report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario

                    ' The names passed to RegData, "Firma" here and "Orgao" just below, must match
                    ' the data source names the template expects. Each stage registers its invalid
                    ' rows under its own name.
                    report.RegData("Firma", objFirma)
                    ' Only rows with Status 0 are passed. ToList makes a separate list, so
                    ' clearing the form-level list below does not change the data already given to
                    ' the report.
                    report.RegData("Orgao", (From x In orgaoRPPSList
                                             Where x.Status = EnumHelper.Status.Invalido).ToList)

                    ' Compile prepares the loaded template with the registered data before Show
                    ' displays it. Both run only on a Yes answer, and neither affects whether the
                    ' click ends.
                    report.Compile()
                    report.Show()
                End If

            End If

            ' Any invalid row stops the whole click: later layouts are not checked and GeraTodos
            ' is not called.
            If orgaoInvalido > 0 Then
                ' Emptying the stage list leaves no partial rows from a failed run in the
                ' form-level list. The report already holds its own list, so clearing here does
                ' not change what it shows.
                orgaoRPPSList.Clear()
                ' Limpar runs before every early exit, just as at the start of the click.
                Limpar()
                Exit Sub
            End If

        End If

        ' AtoRPPSList is the query result for this click; AtoNormativoRPPSList is the form-level
        ' list of built rows, read by the counter and the report.
        Dim AtoRPPSList As List(Of AtoNormativoRPPS)
        ' atoInvalido starts at 0 and is increased only inside this stage. An unchecked or empty
        ' act layout leaves it at 0, so the abort test below does not fire.
        Dim atoInvalido As Integer

        If atoNormativoCheckBox.Checked Then

            ' The act list is emptied before the query, so a second click does not count or report
            ' acts left over from the first.
            AtoNormativoRPPSList.Clear()

            AtoRPPSList = New List(Of AtoNormativoRPPS)

            ' AtoNormativo is also called with no arguments, so every act it returns is checked
            ' whatever period is selected in the boxes.
            AtoRPPSList = New RPPSBusiness().AtoNormativo
            If AtoRPPSList.Count = 0 Then
                atoNormativoCheckBox.Image = My.Resources.pendencia
            ElseIf AtoRPPSList.Count > 0 Then

                ' The label and bar are reset for the act stage just as they were for orgão. The
                ' bar's Maximum is set to the act count.
                TextoLabel.Text = "Atos Normativos"
                arquivoProgressBar.EditValue = 0
                arquivoProgressBar.Properties.Maximum = AtoRPPSList.Count

                For Each item As AtoNormativoRPPS In AtoRPPSList
                    ' A new AtoNormativoRPPS per pass keeps every appended row a separate object,
                    ' for the same reason as in the orgão stage.
                    Dim AtoRPPS As New AtoNormativoRPPS

                    ' Each act is rechecked by its own NumeroAtoNormativo.
                    Dim temp = New RPPSBusiness().VerificaAtoNormativoRPPS(item.NumeroAtoNormativo)

                    ' A missing record, or any of CNPJEntidade, TipoAtoNormativo,
                    ' NumeroAtoNormativo, AnoAtoNormativo or DataVigenciaAtoNormativo being
                    ' Nothing, marks the act invalid.
                    If temp Is Nothing OrElse temp.CNPJEntidade Is Nothing OrElse temp.TipoAtoNormativo Is Nothing OrElse temp.NumeroAtoNormativo Is Nothing OrElse temp.AnoAtoNormativo Is Nothing OrElse temp.DataVigenciaAtoNormativo Is Nothing Then
                        ' Invalid acts are copied field by field as returned. ResumoEmenta keeps
                        ' any line breaks, so the report shows the stored text.
                        AtoRPPS.AtoNormativo = "atonormativo"
                        AtoRPPS.CNPJEntidade = item.CNPJEntidade
                        AtoRPPS.TipoAtoNormativo = item.TipoAtoNormativo
                        AtoRPPS.NumeroAtoNormativo = item.NumeroAtoNormativo
                        AtoRPPS.AnoAtoNormativo = item.AnoAtoNormativo
                        ' DataPublicacaoAtoNormativo, DataRevogacao, ResumoEmenta and Ementa are
                        ' copied but play no part in the validity test; only the fields the check
                        ' reads from temp decide the status.
                        AtoRPPS.DataPublicacaoAtoNormativo = item.DataPublicacaoAtoNormativo
                        AtoRPPS.DataVigenciaAtoNormativo = item.DataVigenciaAtoNormativo
                        AtoRPPS.DataRevogacao = item.DataRevogacao
                        AtoRPPS.ResumoEmenta = item.ResumoEmenta
                        AtoRPPS.Ementa = item.Ementa
                        AtoRPPS.Status = EnumHelper.Status.Invalido
                        AtoRPPS.StatusDescricao = Status.Invalido.ToString

                        AtoNormativoRPPSList.Add(AtoRPPS)
                        AtoRPPS = New AtoNormativoRPPS

                    Else

                        ' Apart from the line-break removal in ResumoEmenta and the status, valid
                        ' acts carry the same fields as invalid ones.
                        AtoRPPS.AtoNormativo = "atonormativo"
                        AtoRPPS.CNPJEntidade = item.CNPJEntidade
                        AtoRPPS.TipoAtoNormativo = item.TipoAtoNormativo
                        AtoRPPS.NumeroAtoNormativo = item.NumeroAtoNormativo
                        AtoRPPS.AnoAtoNormativo = item.AnoAtoNormativo
                        AtoRPPS.DataPublicacaoAtoNormativo = item.DataPublicacaoAtoNormativo
                        AtoRPPS.DataVigenciaAtoNormativo = item.DataVigenciaAtoNormativo
                        AtoRPPS.DataRevogacao = item.DataRevogacao
                        ' Only Pendente rows have CR and LF removed from ResumoEmenta, so the
                        ' summary stays on a single line; invalid rows keep it as stored. A
                        ' Nothing summary is passed through unchanged, because Replace cannot be
                        ' called on it.
                        If item.ResumoEmenta Is Nothing Then
                            AtoRPPS.ResumoEmenta = item.ResumoEmenta
                        Else
                            ' Replace runs on CR first and then on LF, so a CRLF pair, a lone CR
                            ' and a lone LF all disappear, and no space is put in their place. For
                            ' example, "Lei" & vbCrLf & "nova" becomes "Leinova". Ementa is not
                            ' cleaned this way.
                            AtoRPPS.ResumoEmenta = item.ResumoEmenta.Replace(vbCr, "").Replace(vbLf, "")
                        End If

                        AtoRPPS.Ementa = item.Ementa
                        AtoRPPS.Status = EnumHelper.Status.Pendente
                        AtoRPPS.StatusDescricao = Status.Pendente.ToString

                        AtoNormativoRPPSList.Add(AtoRPPS)
                        AtoRPPS = New AtoNormativoRPPS

                    End If
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next

                ' Counting starts only after every act has been built, so one invalid act still
                ' lets the remaining acts be checked and counted before the stage stops.
                For Each atoNormativoRPPS As AtoNormativoRPPS In AtoNormativoRPPSList
                    If atoNormativoRPPS.Status = EnumHelper.Status.Invalido Then
                        atoInvalido = atoInvalido + 1
                    End If
                Next

                ' The image reflects this click's count alone, because the act list was cleared at
                ' the start of the stage.
                If atoInvalido = 0 Then
                    atoNormativoCheckBox.Image = My.Resources.ok
                ElseIf atoInvalido > 0 Then
                    atoNormativoCheckBox.Image = My.Resources.cancelarButton
                End If

            End If

2:
            ' This abort block mirrors the orgão one: restore the form, ask whether to show the
            ' report, then empty the list and leave.
            If atoInvalido > 0 Then
                Me.Cursor = Cursors.Arrow
                principalFrame.Visible = False
                gerarButton.Enabled = True
                Application.DoEvents()

                If MsgBox("Foram encontrados " & atoInvalido & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?",
                       MsgBoxStyle.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim report As New StiReport()
                    Dim objFirma As Firma = New FirmaBusiness().GetFirma

                    ' Each stage loads its own template file. A template is read only when the
                    ' user answers Yes, so a missing file is met only at that point.
                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_AtoNormativoRPPS.mrt")
                    report.Dictionary.Databases.Clear()

                    report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario

                    report.RegData("Firma", objFirma)
                    ' Invalid acts are registered as "AtoNormativo"; only rows with Status 0 reach
                    ' the report.
                    report.RegData("AtoNormativo", (From x In AtoNormativoRPPSList
                                                    Where x.Status = EnumHelper.Status.Invalido).ToList)

                    report.Compile()
                    report.Show()
                End If

            End If

            ' Any invalid act ends the click here. Positions, persons and every later layout are
            ' not checked, and GeraTodos is not called.
            If atoInvalido > 0 Then
                AtoNormativoRPPSList.Clear()
                Limpar()
                Exit Sub
            End If

        End If

        Dim _CargosRPPSList As List(Of CargosRPPS)
        ' cargoInvalido is local and starts at 0, like the counters of the earlier stages.
        Dim cargoInvalido As Integer

        If cargosCheckBox.Checked Then

            ' The position list is emptied so that rows from a previous click are neither counted
            ' nor reported again.
            CargosRPPSList.Clear()

            _CargosRPPSList = New List(Of CargosRPPS)

            ' Assigning text to an Integer converts it implicitly, so a non-numeric month or year
            ' throws here.
            Dim mesInicio As Integer = mesInicioTextBox.Text
            ' Every stage that needs the period repeats these four conversions and builds the same
            ' inicio and final strings, so a change to the date format has to be made in each of
            ' those stages.
            Dim anoInicio As Integer = anoInicioTextBox.Text
            Dim mesFinal As Integer = mesFinalTextBox.Text
            ' No range check is applied to these numbers. Month 13 of 2023 is turned into
            ' "2023-13-01" and passed to the query as it is.
            Dim anoFinal As Integer = anoFinalTextBox.Text

            ' Format pads the month to two digits: month 3 of 2023 gives "2023-03-01".
            Dim inicio As String = anoInicio & "-" & Format(mesInicio, "00") & "-" & "01"
            ' The end date always uses day 28, which exists in every month: month 12 of 2023 gives
            ' "2023-12-28".
            Dim final As String = anoFinal & "-" & Format(mesFinal, "00") & "-" & "28"

            ' Cargos receives the two period strings in yyyy-MM-dd form. The same strings are
            ' passed again, unchanged, to the per-position check inside the loop.
            _CargosRPPSList = New RPPSBusiness().Cargos(inicio, final)
            If _CargosRPPSList.Count = 0 Then
                cargosCheckBox.Image = My.Resources.pendencia
            ElseIf _CargosRPPSList.Count > 0 Then

                ' The label switches to "Cargos", and the bar is reset and sized to the number of
                ' positions.
                TextoLabel.Text = "Cargos"
                arquivoProgressBar.EditValue = 0
                arquivoProgressBar.Properties.Maximum = _CargosRPPSList.Count

                For Each item As CargosRPPS In _CargosRPPSList
                    ' A new CargosRPPS per pass keeps each appended position separate.
                    Dim _CargosRPPS As New CargosRPPS

                    ' Each position is rechecked with the same period and its own
                    ' CodigoCargoEntidade.
                    Dim temp = New RPPSBusiness().VerificaCargosRPPS(inicio, final, item.CodigoCargoEntidade)

                    ' A missing record, or a Nothing CNPJEntidade, CodigoCargoEntidade or
                    ' NomeCargo, marks the position invalid.
                    If temp Is Nothing OrElse temp.CNPJEntidade Is Nothing OrElse temp.CodigoCargoEntidade Is Nothing OrElse temp.NomeCargo Is Nothing Then
                        _CargosRPPS.Cargo = "cargo"
                        _CargosRPPS.CNPJEntidade = item.CNPJEntidade
                        _CargosRPPS.CodigoCarreiraEntidade = item.CodigoCarreiraEntidade
                        _CargosRPPS.NomeCarreira = item.NomeCarreira
                        _CargosRPPS.CodigoCargoEntidade = item.CodigoCargoEntidade
                        _CargosRPPS.NomeCargo = item.NomeCargo
                        ' Especial, Acumulavel and JornadaTrabalhoSemanal are copied on both
                        ' branches but are not part of the validity test.
                        _CargosRPPS.Especial = item.Especial
                        _CargosRPPS.Acumulavel = item.Acumulavel
                        _CargosRPPS.JornadaTrabalhoSemanal = item.JornadaTrabalhoSemanal
                        _CargosRPPS.Status = EnumHelper.Status.Invalido
                        _CargosRPPS.StatusDescricao = Status.Invalido.ToString

                        ' Invalid positions go into CargosRPPSList without RegimeJuridico or
                        ' DedicacaoExclusiva, so the report row has neither value filled.
                        CargosRPPSList.Add(_CargosRPPS)
                        _CargosRPPS = New CargosRPPS

                    Else

                        _CargosRPPS.Cargo = "cargo"
                        _CargosRPPS.CNPJEntidade = item.CNPJEntidade
                        _CargosRPPS.CodigoCarreiraEntidade = item.CodigoCarreiraEntidade
                        _CargosRPPS.NomeCarreira = item.NomeCarreira
                        _CargosRPPS.CodigoCargoEntidade = item.CodigoCargoEntidade
                        _CargosRPPS.NomeCargo = item.NomeCargo
                        _CargosRPPS.Especial = item.Especial
                        _CargosRPPS.Acumulavel = item.Acumulavel
                        _CargosRPPS.JornadaTrabalhoSemanal = item.JornadaTrabalhoSemanal
                        ' A missing RegimeJuridico is written as 2, and DedicacaoExclusiva is
                        ' always 0. Both are set only on Pendente rows.
                        If item.RegimeJuridico Is Nothing Then
                            ' For example, a position whose RegimeJuridico is Nothing is written
                            ' with 2, while one holding 1 keeps 1.
                            _CargosRPPS.RegimeJuridico = 2
                        Else
                            _CargosRPPS.RegimeJuridico = item.RegimeJuridico
                        End If
                        ' DedicacaoExclusiva is written as 0 whatever the query returned for the
                        ' position.
                        _CargosRPPS.DedicacaoExclusiva = 0
                        _CargosRPPS.Status = EnumHelper.Status.Pendente
                        _CargosRPPS.StatusDescricao = Status.Pendente.ToString

                        CargosRPPSList.Add(_CargosRPPS)
                        _CargosRPPS = New CargosRPPS

                    End If
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next

                ' The counter reads only rows from this click, since CargosRPPSList was cleared
                ' when the stage began.
                For Each cargoRPPS As CargosRPPS In CargosRPPSList
                    If cargoRPPS.Status = EnumHelper.Status.Invalido Then
                        cargoInvalido = cargoInvalido + 1
                    End If
                Next

                If cargoInvalido = 0 Then
                    cargosCheckBox.Image = My.Resources.ok
                ElseIf cargoInvalido > 0 Then
                    cargosCheckBox.Image = My.Resources.cancelarButton
                End If

            End If

3:
            ' The position abort works like the earlier ones: leave busy mode, offer the report,
            ' then clear and exit.
            If cargoInvalido > 0 Then
                Me.Cursor = Cursors.Arrow
                principalFrame.Visible = False
                gerarButton.Enabled = True
                Application.DoEvents()

                If MsgBox("Foram encontrados " & cargoInvalido & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?",
                       MsgBoxStyle.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim report As New StiReport()
                    Dim objFirma As Firma = New FirmaBusiness().GetFirma

                    ' Invalid positions are shown with their own template and registered as
                    ' "Cargos".
                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_CargosRPPS.mrt")
                    report.Dictionary.Databases.Clear()

                    report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario

                    report.RegData("Firma", objFirma)
                    report.RegData("Cargos", (From x In CargosRPPSList
                                              Where x.Status = EnumHelper.Status.Invalido).ToList)

                    report.Compile()
                    report.Show()
                End If

            End If


            ' Any invalid position stops the click before persons, history and every later stage.
            If cargoInvalido > 0 Then
                CargosRPPSList.Clear()
                Limpar()
                Exit Sub
            End If

        End If

        ' Pessoas holds the titular query result and _PessoasDependenteRPPSList the dependant
        ' query result. Rows built from both end up in the single form-level PessoasRPPSList.
        Dim Pessoas As List(Of PessoasRPPS)
        Dim _PessoasDependenteRPPSList As List(Of PessoasRPPS)
        ' Two counters are kept because titulars and dependants are checked, counted and reported
        ' in two separate passes within the same checkbox.
        Dim pessoasInvalido As Integer
        Dim dependentesInvalido As Integer

        If pessoasCheckBox.Checked Then

            ' PessoasRPPSList is cleared once, before the titular pass, so that titular and
            ' dependant rows from this click both accumulate in it.
            PessoasRPPSList.Clear()

            Pessoas = New List(Of PessoasRPPS)

            _PessoasDependenteRPPSList = New List(Of PessoasRPPS)

            Dim mesInicio As Integer = mesInicioTextBox.Text
            Dim anoInicio As Integer = anoInicioTextBox.Text
            Dim mesFinal As Integer = mesFinalTextBox.Text
            Dim anoFinal As Integer = anoFinalTextBox.Text

            Dim inicio As String = anoInicio & "-" & Format(mesInicio, "00") & "-" & "01"
            Dim final As String = anoFinal & "-" & Format(mesFinal, "00") & "-" & "28"

            ' Pessoas receives both the date strings and the separate year and month integers for
            ' the same period.
            Pessoas = New RPPSBusiness().Pessoas(inicio, final, anoInicio, anoFinal, mesInicio, mesFinal)
            ' An empty titular result sets no image here. The pending image is decided only after
            ' the dependants have been read.
            If Pessoas.Count = 0 Then
            ElseIf Pessoas.Count > 0 Then
                ' The label reads "Pessoas" for the titular pass, and the bar is sized to the
                ' titular count.
                TextoLabel.Text = "Pessoas"
                arquivoProgressBar.EditValue = 0
                arquivoProgressBar.Properties.Maximum = Pessoas.Count

                For Each item As PessoasRPPS In Pessoas
                    ' A new PessoasRPPS per pass keeps each appended person a separate object.
                    Dim _PessoasRPPS As New PessoasRPPS

                    ' Each person is rechecked by Codigo alone, without the period.
                    Dim temp = New RPPSBusiness().VerificaPessoasRPPS(item.Codigo)

                    ' A person is invalid when the record is missing, NOME or CPF is empty, or
                    ' Sexo, EstadoCivil or DataNascimento is Nothing.
                    If temp Is Nothing OrElse ((temp.NOME = "" Or temp.Sexo Is Nothing Or temp.EstadoCivil Is Nothing Or temp.CPF = "") OrElse temp.DataNascimento Is Nothing) Then
                        ' The tag "pessoa" is written on titular and dependant rows alike, so
                        ' nothing in a PessoasRPPSList row records which of the two queries
                        ' produced it.
                        _PessoasRPPS.Segurado = "pessoa"
                        _PessoasRPPS.Codigo = item.Codigo
                        _PessoasRPPS.Nome = item.Nome
                        ' Unlike the Pendente branch, Sexo and EstadoCivil here come from the
                        ' check record temp (Nothing when there is no record), not from item.
                        _PessoasRPPS.Sexo = If(temp Is Nothing, Nothing, temp.Sexo)
                        _PessoasRPPS.EstadoCivil = If(temp Is Nothing, Nothing, temp.EstadoCivil)
                        ' Cor, Escolaridade, Formacao and Deficiente are taken from item on both
                        ' titular branches.
                        _PessoasRPPS.Cor = item.Cor
                        _PessoasRPPS.Escolaridade = item.Escolaridade
                        _PessoasRPPS.Formacao = item.Formacao
                        _PessoasRPPS.Deficiente = item.Deficiente

                        ' A CPF shorter than 11 characters is left-padded with zeros, e.g.
                        ' "123456789" becomes "00123456789"; longer values pass unchanged.
                        ' A missing CPF stays Nothing.
                        If item.CPF IsNot Nothing AndAlso item.CPF.Length < 11 Then
                            ' The second argument "0" is a one-character String that is converted
                            ' to the Char PadLeft expects.
                            _PessoasRPPS.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _PessoasRPPS.CPF = item.CPF
                        End If

                        ' The document fields from NumeroRG to FolhaRegNascimento are copied as
                        ' returned; none of them is tested.
                        _PessoasRPPS.NumeroRG = item.NumeroRG
                        _PessoasRPPS.OrgaoExpRG = item.OrgaoExpRG
                        _PessoasRPPS.UFRG = item.UFRG
                        _PessoasRPPS.DataExpedicaoRG = item.DataExpedicaoRG
                        _PessoasRPPS.NIS = item.NIS
                        _PessoasRPPS.NumCertReservista = item.NumCertReservista
                        _PessoasRPPS.NumTituloEleitoral = item.NumTituloEleitoral
                        _PessoasRPPS.ZonaEleitoral = item.ZonaEleitoral
                        _PessoasRPPS.SecaoTituloEleitoral = item.SecaoTituloEleitoral
                        _PessoasRPPS.UFEleitoral = item.UFEleitoral
                        _PessoasRPPS.NumDocNacIdentidade = item.NumDocNacIdentidade
                        _PessoasRPPS.OrgaoEmissorDNI = item.OrgaoEmissorDNI
                        _PessoasRPPS.UFDNI = item.UFDNI
                        _PessoasRPPS.DataEmissaoDNI = item.DataEmissaoDNI
                        _PessoasRPPS.NumeroCTPS = item.NumeroCTPS
                        _PessoasRPPS.SerieCTPS = item.SerieCTPS
                        _PessoasRPPS.UFCTPS = item.UFCTPS
                        _PessoasRPPS.DataEmissaoCTPS = item.DataEmissaoCTPS
                        _PessoasRPPS.NumeroCNH = item.NumeroCNH
                        _PessoasRPPS.OrgaoEmissorCNH = item.OrgaoEmissorCNH
                        _PessoasRPPS.UFCNH = item.UFCNH
                        _PessoasRPPS.DataEmissaoCNH = item.DataEmissaoCNH
                        _PessoasRPPS.DataValidadeCNH = item.DataValidadeCNH
                        _PessoasRPPS.CategoriaCNH = item.CategoriaCNH
                        _PessoasRPPS.NumeroRegNascimento = item.NumeroRegNascimento
                        _PessoasRPPS.LivroRegNascimento = item.LivroRegNascimento
                        _PessoasRPPS.FolhaRegNascimento = item.FolhaRegNascimento
                        ' The check read DataNascimento from temp, while the value copied here
                        ' comes from item, so the report shows the query's date.
                        _PessoasRPPS.DataNascimento = item.DataNascimento

                        _PessoasRPPS.CidadeNascimento = item.CidadeNascimento
                        _PessoasRPPS.UFNascimento = item.UFNascimento
                        _PessoasRPPS.NomePai = item.NomePai
                        _PessoasRPPS.NomeMae = item.NomeMae
                        _PessoasRPPS.CEP = item.CEP
                        _PessoasRPPS.Endereco = item.Endereco
                        _PessoasRPPS.Numero = item.Numero
                        _PessoasRPPS.Bairro = item.Bairro
                        _PessoasRPPS.Complemento = item.Complemento
                        _PessoasRPPS.Cidade = item.Cidade
                        _PessoasRPPS.UF = item.UF
                        _PessoasRPPS.DDDTelefone = item.DDDTelefone
                        _PessoasRPPS.Telefone = item.Telefone
                        _PessoasRPPS.DDDCelular = item.DDDCelular
                        _PessoasRPPS.Celular = item.Celular
                        _PessoasRPPS.Email = item.Email
                        ' Invalid titular rows leave PaisNacionalidade and TipoLogradouro unset,
                        ' because those two are filled only on the Pendente branch.
                        _PessoasRPPS.Status = EnumHelper.Status.Invalido
                        _PessoasRPPS.StatusDescricao = Status.Invalido.ToString

                        PessoasRPPSList.Add(_PessoasRPPS)
                        _PessoasRPPS = New PessoasRPPS

                    Else

                        ' Valid titular rows take Sexo and EstadoCivil from item, unlike the
                        ' invalid branch, which reads them from temp.
                        _PessoasRPPS.Segurado = "pessoa"
                        _PessoasRPPS.Codigo = item.Codigo
                        _PessoasRPPS.Nome = item.Nome
                        _PessoasRPPS.Sexo = item.Sexo
                        _PessoasRPPS.EstadoCivil = item.EstadoCivil
                        _PessoasRPPS.Cor = item.Cor
                        _PessoasRPPS.Escolaridade = item.Escolaridade
                        _PessoasRPPS.Formacao = item.Formacao
                        _PessoasRPPS.Deficiente = item.Deficiente

                        ' This branch reads item.CPF.Length without testing for Nothing. The check
                        ' above tested temp.CPF, not item.CPF, so a titular reaching this point
                        ' must have a CPF in item.
                        If item.CPF.Length < 11 Then
                            _PessoasRPPS.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _PessoasRPPS.CPF = item.CPF
                        End If

                        _PessoasRPPS.NumeroRG = item.NumeroRG
                        _PessoasRPPS.OrgaoExpRG = item.OrgaoExpRG
                        _PessoasRPPS.UFRG = item.UFRG
                        _PessoasRPPS.DataExpedicaoRG = item.DataExpedicaoRG
                        _PessoasRPPS.NIS = item.NIS
                        _PessoasRPPS.NumCertReservista = item.NumCertReservista
                        _PessoasRPPS.NumTituloEleitoral = item.NumTituloEleitoral
                        _PessoasRPPS.ZonaEleitoral = item.ZonaEleitoral
                        _PessoasRPPS.SecaoTituloEleitoral = item.SecaoTituloEleitoral
                        _PessoasRPPS.UFEleitoral = item.UFEleitoral
                        _PessoasRPPS.NumDocNacIdentidade = item.NumDocNacIdentidade
                        _PessoasRPPS.OrgaoEmissorDNI = item.OrgaoEmissorDNI
                        _PessoasRPPS.UFDNI = item.UFDNI
                        _PessoasRPPS.DataEmissaoDNI = item.DataEmissaoDNI
                        _PessoasRPPS.NumeroCTPS = item.NumeroCTPS
                        _PessoasRPPS.SerieCTPS = item.SerieCTPS
                        _PessoasRPPS.UFCTPS = item.UFCTPS
                        _PessoasRPPS.DataEmissaoCTPS = item.DataEmissaoCTPS
                        _PessoasRPPS.NumeroCNH = item.NumeroCNH
                        _PessoasRPPS.OrgaoEmissorCNH = item.OrgaoEmissorCNH
                        _PessoasRPPS.UFCNH = item.UFCNH
                        _PessoasRPPS.DataEmissaoCNH = item.DataEmissaoCNH
                        _PessoasRPPS.DataValidadeCNH = item.DataValidadeCNH
                        _PessoasRPPS.CategoriaCNH = item.CategoriaCNH
                        _PessoasRPPS.NumeroRegNascimento = item.NumeroRegNascimento
                        _PessoasRPPS.LivroRegNascimento = item.LivroRegNascimento
                        _PessoasRPPS.FolhaRegNascimento = item.FolhaRegNascimento
                        _PessoasRPPS.DataNascimento = item.DataNascimento

                        _PessoasRPPS.CidadeNascimento = item.CidadeNascimento
                        _PessoasRPPS.UFNascimento = item.UFNascimento
                        _PessoasRPPS.NomePai = item.NomePai
                        _PessoasRPPS.NomeMae = item.NomeMae
                        _PessoasRPPS.CEP = item.CEP
                        _PessoasRPPS.Endereco = item.Endereco
                        _PessoasRPPS.Numero = item.Numero
                        _PessoasRPPS.Bairro = item.Bairro
                        _PessoasRPPS.Complemento = item.Complemento
                        _PessoasRPPS.Cidade = item.Cidade
                        _PessoasRPPS.UF = item.UF
                        _PessoasRPPS.DDDTelefone = item.DDDTelefone
                        _PessoasRPPS.Telefone = item.Telefone
                        _PessoasRPPS.DDDCelular = item.DDDCelular
                        _PessoasRPPS.Celular = item.Celular
                        _PessoasRPPS.Email = item.Email
                        ' PaisNacionalidade and TipoLogradouro are filled only on Pendente rows.
                        _PessoasRPPS.PaisNacionalidade = item.PaisNacionalidade
                        _PessoasRPPS.TipoLogradouro = item.TipoLogradouro
                        ' Titular rows marked Pendente carry every field that invalid titular rows
                        ' carry, plus the two filled just above.
                        _PessoasRPPS.Status = EnumHelper.Status.Pendente
                        _PessoasRPPS.StatusDescricao = Status.Pendente.ToString

                        PessoasRPPSList.Add(_PessoasRPPS)
                        _PessoasRPPS = New PessoasRPPS

                    End If
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next

                ' The titular count covers only titular rows, since the dependant rows have not
                ' been appended yet at this point.
                For Each pessoaRPPS As PessoasRPPS In PessoasRPPSList
                    If pessoaRPPS.Status = EnumHelper.Status.Invalido Then
                        pessoasInvalido = pessoasInvalido + 1
                    End If
                Next

                ' This image is provisional: when dependants are found, it is replaced after their
                ' count.
                If pessoasInvalido = 0 Then
                    pessoasCheckBox.Image = My.Resources.ok
                ElseIf pessoasInvalido > 0 Then
                    pessoasCheckBox.Image = My.Resources.cancelarButton
                End If

            End If


4:
            ' A titular failure ends the click before any dependant query runs.
            If pessoasInvalido > 0 Then
                Me.Cursor = Cursors.Arrow
                principalFrame.Visible = False
                gerarButton.Enabled = True
                Application.DoEvents()

                If MsgBox("Foram encontrados " & pessoasInvalido & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?",
                       MsgBoxStyle.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim report As New StiReport()
                    Dim objFirma As Firma = New FirmaBusiness().GetFirma

                    ' Invalid titulars are reported with the servidores template under the name
                    ' "Servidores".
                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ServidoresRPPS.mrt")
                    report.Dictionary.Databases.Clear()

                    report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario

                    report.RegData("Firma", objFirma)
                    report.RegData("Servidores", (From x In PessoasRPPSList
                                                  Where x.Status = EnumHelper.Status.Invalido).ToList)

                    report.Compile()
                    report.Show()
                End If

            End If

            ' All titular persons must be valid before their dependants are read.
            If pessoasInvalido > 0 Then
                ' Clearing here removes the titular rows, which are the only rows in the list at
                ' this point.
                PessoasRPPSList.Clear()
                Limpar()
                Exit Sub
            End If

            ' Dependant persons are appended to the same PessoasRPPSList as the titular persons
            ' and are built with the same layout, so the list holds titulars first and then
            ' dependants. This step runs even when the titular query returned no rows.
            _PessoasDependenteRPPSList = New RPPSBusiness().PessoasDependente(inicio, final)
            ' An empty dependant result leaves the titular image in place and dependentesInvalido
            ' at 0, so the run goes on to the next layout.
            If _PessoasDependenteRPPSList.Count = 0 Then
            ElseIf _PessoasDependenteRPPSList.Count > 0 Then
                ' The label is not changed here, so it still reads "Pessoas" while the dependants
                ' load.
                arquivoProgressBar.EditValue = 0
                ' The bar is reset and sized to the dependant count; the label is left as it was.
                arquivoProgressBar.Properties.Maximum = _PessoasDependenteRPPSList.Count

                For Each item As PessoasRPPS In _PessoasDependenteRPPSList

                    ' A new PessoasRPPS per dependant keeps each appended row separate from the
                    ' titular rows already in the list.
                    Dim _PessoasRPPS As New PessoasRPPS

                    ' Dependants are rechecked by Codigo within the same period.
                    Dim temp = New RPPSBusiness().VerificaPessoasDependenteRPPS(item.Codigo, inicio, final)

                    ' Dependants use the same test as titular persons, except that EstadoCivil is
                    ' not required.
                    If temp Is Nothing OrElse ((temp.NOME = "" OrElse temp.Sexo Is Nothing OrElse temp.CPF = "") OrElse temp.DataNascimento Is Nothing) Then
                        ' Invalid dependant rows copy the same fields as invalid titular rows
                        ' except Formacao, which is not set here.
                        _PessoasRPPS.Segurado = "pessoa"
                        _PessoasRPPS.Codigo = item.Codigo
                        _PessoasRPPS.Nome = item.Nome
                        _PessoasRPPS.Sexo = If(temp Is Nothing, Nothing, temp.Sexo)
                        _PessoasRPPS.EstadoCivil = If(temp Is Nothing, Nothing, temp.EstadoCivil)
                        _PessoasRPPS.Cor = item.Cor
                        _PessoasRPPS.Escolaridade = item.Escolaridade
                        _PessoasRPPS.Deficiente = item.Deficiente

                        ' Unlike the invalid titular branch, this one reads item.CPF.Length
                        ' without a Nothing test, so a dependant must have a CPF in item to get
                        ' past this line.
                        If item.CPF.Length < 11 Then
                            _PessoasRPPS.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _PessoasRPPS.CPF = item.CPF
                        End If

                        _PessoasRPPS.NumeroRG = item.NumeroRG
                        _PessoasRPPS.OrgaoExpRG = item.OrgaoExpRG
                        _PessoasRPPS.UFRG = item.UFRG
                        _PessoasRPPS.DataExpedicaoRG = item.DataExpedicaoRG
                        _PessoasRPPS.NIS = item.NIS
                        _PessoasRPPS.NumCertReservista = item.NumCertReservista
                        _PessoasRPPS.NumTituloEleitoral = item.NumTituloEleitoral
                        _PessoasRPPS.ZonaEleitoral = item.ZonaEleitoral
                        _PessoasRPPS.SecaoTituloEleitoral = item.SecaoTituloEleitoral
                        _PessoasRPPS.UFEleitoral = item.UFEleitoral
                        _PessoasRPPS.NumDocNacIdentidade = item.NumDocNacIdentidade
                        _PessoasRPPS.OrgaoEmissorDNI = item.OrgaoEmissorDNI
                        _PessoasRPPS.UFDNI = item.UFDNI
                        _PessoasRPPS.DataEmissaoDNI = item.DataEmissaoDNI
                        _PessoasRPPS.NumeroCTPS = item.NumeroCTPS
                        _PessoasRPPS.SerieCTPS = item.SerieCTPS
                        _PessoasRPPS.UFCTPS = item.UFCTPS
                        _PessoasRPPS.DataEmissaoCTPS = item.DataEmissaoCTPS
                        _PessoasRPPS.NumeroCNH = item.NumeroCNH
                        _PessoasRPPS.OrgaoEmissorCNH = item.OrgaoEmissorCNH
                        _PessoasRPPS.UFCNH = item.UFCNH
                        _PessoasRPPS.DataEmissaoCNH = item.DataEmissaoCNH
                        _PessoasRPPS.DataValidadeCNH = item.DataValidadeCNH
                        _PessoasRPPS.CategoriaCNH = item.CategoriaCNH
                        _PessoasRPPS.NumeroRegNascimento = item.NumeroRegNascimento
                        _PessoasRPPS.LivroRegNascimento = item.LivroRegNascimento
                        _PessoasRPPS.FolhaRegNascimento = item.FolhaRegNascimento

                        _PessoasRPPS.DataNascimento = item.DataNascimento
                        _PessoasRPPS.CidadeNascimento = item.CidadeNascimento
                        _PessoasRPPS.UFNascimento = item.UFNascimento
                        _PessoasRPPS.NomePai = item.NomePai
                        _PessoasRPPS.NomeMae = item.NomeMae
                        _PessoasRPPS.CEP = item.CEP
                        _PessoasRPPS.Endereco = item.Endereco
                        _PessoasRPPS.Numero = item.Numero
                        _PessoasRPPS.Bairro = item.Bairro
                        _PessoasRPPS.Complemento = item.Complemento
                        _PessoasRPPS.Cidade = item.Cidade
                        _PessoasRPPS.UF = item.UF
                        ' Only Telefone and Celular are set; DDDTelefone and DDDCelular stay unset
                        ' on dependant rows of both kinds.
                        _PessoasRPPS.Telefone = item.Telefone
                        _PessoasRPPS.Celular = item.Celular
                        _PessoasRPPS.Email = item.Email
                        _PessoasRPPS.Status = EnumHelper.Status.Invalido
                        _PessoasRPPS.StatusDescricao = Status.Invalido.ToString

                        PessoasRPPSList.Add(_PessoasRPPS)
                        _PessoasRPPS = New PessoasRPPS

                    Else

                        ' Dependant Pendente rows omit Formacao, the DDD fields, PaisNacionalidade
                        ' and TipoLogradouro, all of which titular Pendente rows receive.
                        _PessoasRPPS.Segurado = "pessoa"
                        _PessoasRPPS.Codigo = item.Codigo
                        _PessoasRPPS.Nome = item.Nome
                        _PessoasRPPS.Sexo = item.Sexo
                        _PessoasRPPS.EstadoCivil = item.EstadoCivil
                        _PessoasRPPS.Cor = item.Cor
                        _PessoasRPPS.Escolaridade = item.Escolaridade
                        _PessoasRPPS.Deficiente = item.Deficiente

                        If item.CPF.Length < 11 Then
                            _PessoasRPPS.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _PessoasRPPS.CPF = item.CPF
                        End If

                        _PessoasRPPS.NumeroRG = item.NumeroRG
                        _PessoasRPPS.OrgaoExpRG = item.OrgaoExpRG
                        _PessoasRPPS.UFRG = item.UFRG
                        _PessoasRPPS.DataExpedicaoRG = item.DataExpedicaoRG
                        _PessoasRPPS.NIS = item.NIS
                        _PessoasRPPS.NumCertReservista = item.NumCertReservista
                        _PessoasRPPS.NumTituloEleitoral = item.NumTituloEleitoral
                        _PessoasRPPS.ZonaEleitoral = item.ZonaEleitoral
                        _PessoasRPPS.SecaoTituloEleitoral = item.SecaoTituloEleitoral
                        _PessoasRPPS.UFEleitoral = item.UFEleitoral
                        _PessoasRPPS.NumDocNacIdentidade = item.NumDocNacIdentidade
                        _PessoasRPPS.OrgaoEmissorDNI = item.OrgaoEmissorDNI
                        _PessoasRPPS.UFDNI = item.UFDNI
                        _PessoasRPPS.DataEmissaoDNI = item.DataEmissaoDNI
                        _PessoasRPPS.NumeroCTPS = item.NumeroCTPS
                        _PessoasRPPS.SerieCTPS = item.SerieCTPS
                        _PessoasRPPS.UFCTPS = item.UFCTPS
                        _PessoasRPPS.DataEmissaoCTPS = item.DataEmissaoCTPS
                        _PessoasRPPS.NumeroCNH = item.NumeroCNH
                        _PessoasRPPS.OrgaoEmissorCNH = item.OrgaoEmissorCNH
                        _PessoasRPPS.UFCNH = item.UFCNH
                        _PessoasRPPS.DataEmissaoCNH = item.DataEmissaoCNH
                        _PessoasRPPS.DataValidadeCNH = item.DataValidadeCNH
                        _PessoasRPPS.CategoriaCNH = item.CategoriaCNH
                        _PessoasRPPS.NumeroRegNascimento = item.NumeroRegNascimento
                        _PessoasRPPS.LivroRegNascimento = item.LivroRegNascimento
                        _PessoasRPPS.FolhaRegNascimento = item.FolhaRegNascimento
                        _PessoasRPPS.DataNascimento = item.DataNascimento

                        _PessoasRPPS.CidadeNascimento = item.CidadeNascimento
                        _PessoasRPPS.UFNascimento = item.UFNascimento
                        _PessoasRPPS.NomePai = item.NomePai
                        _PessoasRPPS.NomeMae = item.NomeMae
                        _PessoasRPPS.CEP = item.CEP
                        _PessoasRPPS.Endereco = item.Endereco
                        _PessoasRPPS.Numero = item.Numero
                        _PessoasRPPS.Bairro = item.Bairro
                        _PessoasRPPS.Complemento = item.Complemento
                        _PessoasRPPS.Cidade = item.Cidade
                        _PessoasRPPS.UF = item.UF
                        _PessoasRPPS.Telefone = item.Telefone
                        _PessoasRPPS.Celular = item.Celular
                        _PessoasRPPS.Email = item.Email
                        _PessoasRPPS.Status = EnumHelper.Status.Pendente
                        _PessoasRPPS.StatusDescricao = Status.Pendente.ToString

                        PessoasRPPSList.Add(_PessoasRPPS)
                        _PessoasRPPS = New PessoasRPPS

                    End If
                    ' DoEvents and the bar step come after each dependant has been appended,
                    ' matching the titular pass.
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next


                ' This count runs over the whole PessoasRPPSList, which already holds the titular
                ' rows. Those are all Pendente at this point, because any invalid titular row
                ' ended the click before dependants were read. The total is therefore the number
                ' of invalid dependant rows.
                For Each pessoaRPPS As PessoasRPPS In PessoasRPPSList
                    ' A titular row is never Invalido here, so for example three invalid
                    ' dependants give a count of 3 however many titulars precede them.
                    If pessoaRPPS.Status = EnumHelper.Status.Invalido Then
                        dependentesInvalido = dependentesInvalido + 1
                    End If
                Next

                ' This overwrites the image set after the titular check.
                If dependentesInvalido = 0 Then
                    ' This overwrites the image set after the titular count, so the final image
                    ' reflects the dependants whenever any were found.
                    pessoasCheckBox.Image = My.Resources.ok
                ElseIf dependentesInvalido > 0 Then
                    pessoasCheckBox.Image = My.Resources.cancelarButton
                End If

            End If

11:
            ' A dependant failure leaves busy mode and asks about the report, just as a titular
            ' failure does.
            If dependentesInvalido > 0 Then
                Me.Cursor = Cursors.Arrow
                principalFrame.Visible = False
                gerarButton.Enabled = True
                Application.DoEvents()

                If MsgBox("Foram encontrados " & dependentesInvalido & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?",
                       MsgBoxStyle.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim report As New StiReport()
                    Dim objFirma As Firma = New FirmaBusiness().GetFirma

                    ' Dependant persons use the same report template and the same data name as the
                    ' titular persons.
                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ServidoresRPPS.mrt")
                    report.Dictionary.Databases.Clear()

                    report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario

                    report.RegData("Firma", objFirma)
                    ' The full PessoasRPPSList is filtered, but only dependant rows can be invalid
                    ' at this point, so the report shows only dependants.
                    report.RegData("Servidores", (From x In PessoasRPPSList
                                                  Where x.Status = EnumHelper.Status.Invalido).ToList)

                    report.Compile()
                    report.Show()
                End If
            End If


            ' Clearing here removes both the titular and the dependant rows, since they share the
            ' one list.
            If dependentesInvalido > 0 Then
                PessoasRPPSList.Clear()
                Limpar()
                Exit Sub
            End If

            ' The pending image is shown only when both the titular and the dependant queries were
            ' empty. A non-empty side has already set ok or cancel.
            If Pessoas.Count = 0 And _PessoasDependenteRPPSList.Count = 0 Then
                ' For example, zero titulars and zero dependants give pending, while zero titulars
                ' and two valid dependants keep the ok image set above.
                pessoasCheckBox.Image = My.Resources.pendencia
            End If


        End If

        Dim _HistoricoFuncionalRPPSList As List(Of HistoricoFuncionalRPPS)
        ' historicofuncionalInvalido is set back to 0 before counting, and it is only changed
        ' inside this stage.
        Dim historicofuncionalInvalido As Integer

        If historicoFuncionalCheckBox.Checked Then

            ' The form-level history list is emptied before the query, so each click builds its
            ' rows afresh.
            HistoricoFuncionaRPPSList.Clear()

            _HistoricoFuncionalRPPSList = New List(Of HistoricoFuncionalRPPS)

            Dim mesInicio As Integer = mesInicioTextBox.Text
            Dim anoInicio As Integer = anoInicioTextBox.Text
            Dim mesFinal As Integer = mesFinalTextBox.Text
            Dim anoFinal As Integer = anoFinalTextBox.Text

            Dim inicio As String = anoInicio & "-" & Format(mesInicio, "00") & "-" & "01"
            Dim final As String = anoFinal & "-" & Format(mesFinal, "00") & "-" & "28"

            ' HistoricoFuncional takes the same period strings as the other dated stages.
            _HistoricoFuncionalRPPSList = New RPPSBusiness().HistoricoFuncional(inicio, final)
            If _HistoricoFuncionalRPPSList.Count = 0 Then
                historicoFuncionalCheckBox.Image = My.Resources.pendencia
            ElseIf _HistoricoFuncionalRPPSList.Count > 0 Then
                ' The label and bar are reset for the history stage, and the bar is sized to the
                ' number of records returned, not to the number of rows built.
                TextoLabel.Text = "Histórico Funcional"
                arquivoProgressBar.EditValue = 0
                arquivoProgressBar.Properties.Maximum = _HistoricoFuncionalRPPSList.Count

                ' item has no declared type; its type comes from the list returned by
                ' HistoricoFuncional.
                For Each item In _HistoricoFuncionalRPPSList

                    ' A new HistoricoFuncionalRPPS per record. A terminated record adds this
                    ' object and a copy of it, and any other record adds only this one.
                    Dim _HistoricoFuncionalRPPS As New HistoricoFuncionalRPPS

                    ' The history check is keyed by the Ano, Mes and CodigoNaEntidade of each row.
                    Dim temp = New RPPSBusiness().VerificaHistoricoFuncionalRPPS(item.Ano, item.Mes, item.CodigoNaEntidade)


                    ' Unlike the other stages, the history row is filled once before the status is
                    ' decided, so valid and invalid rows carry exactly the same fields.
                    _HistoricoFuncionalRPPS.VinculoFuncional = "historicofuncional"
                    ' Same 11-digit zero padding as for persons.
                    If item.CPFSegurado.Length < 11 Then
                        ' The insured CPF is padded here without a Nothing test, so
                        ' item.CPFSegurado must hold text before this line is reached.
                        _HistoricoFuncionalRPPS.CPFSegurado = item.CPFSegurado.PadLeft(11, "0")
                    Else
                        _HistoricoFuncionalRPPS.CPFSegurado = item.CPFSegurado
                    End If
                    _HistoricoFuncionalRPPS.DataNascimento = item.DataNascimento
                    _HistoricoFuncionalRPPS.CodigoNaEntidade = item.CodigoNaEntidade

                    ' Order matters here. VINCRAIS 30 and 50 are tested before CATEGORIA, so a row
                    ' with CATEGORIA 20 and VINCRAIS 30 gets 1, not 4. CATEGORIA 12 and 1 map only
                    ' together with VINCRAIS 10. Every other combination falls through to 99.
                    If item.VINCRAIS = 30 Then
                        ' For example, VINCRAIS 30 gives 1 and VINCRAIS 50 gives 3, whatever
                        ' CATEGORIA holds.
                        _HistoricoFuncionalRPPS.IdTipoVinculo = 1
                    ElseIf item.VINCRAIS = 50 Then
                        _HistoricoFuncionalRPPS.IdTipoVinculo = 3
                    ElseIf item.CATEGORIA = 20 Then
                        _HistoricoFuncionalRPPS.IdTipoVinculo = 4
                    ElseIf item.CATEGORIA = 12 And item.VINCRAIS = 10 Then
                        ' For example, CATEGORIA 12 with VINCRAIS 10 gives 5, while CATEGORIA 12
                        ' with VINCRAIS 20 matches no branch and gets 99.
                        _HistoricoFuncionalRPPS.IdTipoVinculo = 5
                    ElseIf item.CATEGORIA = 1 And item.VINCRAIS = 10 Then
                        _HistoricoFuncionalRPPS.IdTipoVinculo = 6
                    Else
                        _HistoricoFuncionalRPPS.IdTipoVinculo = 99
                    End If


                    ' The ingress, posse, movement and termination fields are copied from item
                    ' unchanged. The split for terminated records below then overwrites
                    ' DataDesligamento, DataMovimentacao and the situation fields.
                    _HistoricoFuncionalRPPS.DataIngressoServicoPublico = item.DataIngressoServicoPublico
                    _HistoricoFuncionalRPPS.TipoAtoNorIngServicoPublico = item.TipoAtoNorIngServicoPublico
                    _HistoricoFuncionalRPPS.NumeroAtoNorIngServicoPublico = item.NumeroAtoNorIngServicoPublico
                    _HistoricoFuncionalRPPS.AnoAtoNorIngServicoPublico = item.AnoAtoNorIngServicoPublico
                    _HistoricoFuncionalRPPS.CNPJEntidade = item.CNPJEntidade
                    _HistoricoFuncionalRPPS.CodigoCargo = item.CodigoCargo
                    _HistoricoFuncionalRPPS.DataPosseCargo = item.DataPosseCargo
                    _HistoricoFuncionalRPPS.TipoAtoNormativoPosseCargo = item.TipoAtoNormativoPosseCargo
                    _HistoricoFuncionalRPPS.NumeroAtoNormativoPosseCargo = item.NumeroAtoNormativoPosseCargo
                    _HistoricoFuncionalRPPS.AnoAtoNormativoPosseCargo = item.AnoAtoNormativoPosseCargo
                    _HistoricoFuncionalRPPS.DataExercicioCargo = item.DataExercicioCargo
                    _HistoricoFuncionalRPPS.DataMovimentacao = item.DataMovimentacao
                    _HistoricoFuncionalRPPS.RegimePrevidenciario = item.RegimePrevidenciario
                    ' The SituacaoFuncional copied here is what a row keeps whenever the mapping
                    ' tables below match no ATIVID value.
                    _HistoricoFuncionalRPPS.SituacaoFuncional = item.SituacaoFuncional
                    _HistoricoFuncionalRPPS.CodigoSecao = item.CodigoSecao
                    _HistoricoFuncionalRPPS.DescricaoSecao = item.DescricaoSecao
                    _HistoricoFuncionalRPPS.DataDesligamento = item.DataDesligamento
                    _HistoricoFuncionalRPPS.TipoAtoNormatinoDesligamento = item.TipoAtoNormatinoDesligamento
                    _HistoricoFuncionalRPPS.NumeroAtoNormatinoDesligamento = item.NumeroAtoNormatinoDesligamento
                    _HistoricoFuncionalRPPS.AnoAtoNormativoDesligamento = item.AnoAtoNormativoDesligamento

                    ' The negated group lists the fields that must all be present, plus non-zero
                    ' CodigoCargo and CodigoCargoMovFun. If any of them is missing the group is
                    ' False, the negation True, and the row invalid. When temp is Nothing the
                    ' negation is already True, so OrElse stops before temp.DataPosseCargoMovFun
                    ' is read. That last test sits outside the negation, so a missing
                    ' DataPosseCargoMovFun on its own marks the row invalid. Status is set here,
                    ' before the termination split below, so the two rows built from one
                    ' terminated record start with the same status.
                    If Not (Not temp Is Nothing AndAlso Not temp.CodigoNaEntidade Is Nothing AndAlso Not temp.CPFSegurado Is Nothing AndAlso Not temp.DataIngressoServicoPublico Is Nothing AndAlso Not temp.RegimePrevidenciario Is Nothing AndAlso Not temp.CNPJEntidade Is Nothing AndAlso Not temp.CodigoSecao Is Nothing AndAlso Not temp.CodigoCargo Is Nothing AndAlso temp.CodigoCargo <> 0 AndAlso Not temp.DataPosseCargo Is Nothing AndAlso Not temp.SituacaoFuncional Is Nothing AndAlso Not temp.DataMovimentacao Is Nothing AndAlso Not temp.CodigoNaEntidadeMovFun Is Nothing AndAlso Not temp.SituacaoFuncionalMovFun Is Nothing AndAlso Not temp.CodigoSecaoMovFun Is Nothing AndAlso Not temp.CodigoCargoMovFun Is Nothing AndAlso temp.CodigoCargoMovFun <> 0) OrElse temp.DataPosseCargoMovFun Is Nothing Then
                        ' Both rows of a terminated record take the status decided here, because
                        ' the copy is made from this object after Status has been set.
                        _HistoricoFuncionalRPPS.Status = EnumHelper.Status.Invalido
                        _HistoricoFuncionalRPPS.StatusDescricao = Status.Invalido.ToString
                    Else
                        _HistoricoFuncionalRPPS.Status = EnumHelper.Status.Pendente
                        _HistoricoFuncionalRPPS.StatusDescricao = Status.Pendente.ToString
                    End If


                    ' A record whose DataDesligamento is a valid date becomes two rows: first the
                    ' active period, then a copy that carries the termination. The list therefore
                    ' holds both the entry and the exit movement for the same bond, one after the
                    ' other. Records without a termination date produce a single row.
                    If IsDate(item.DataDesligamento) Then

                        'primeiro RegisroMaior
                        _HistoricoFuncionalRPPS.DataDesligamento = Nothing
                        ' On the active row the termination date is cleared and the movement date
                        ' becomes the posse date; its situation is fixed at 1 just below.
                        _HistoricoFuncionalRPPS.DataMovimentacao = _HistoricoFuncionalRPPS.DataPosseCargo

                        ' These lookups overwrite ATIVID, TIPMOVTO and DEMRAIS on item itself,
                        ' each keyed by CodigoNaEntidade.
                        item.ATIVID = New RPPSBusiness().RetornaATIVID(item.CodigoNaEntidade)
                        item.TIPMOVTO = New RPPSBusiness().RetornaTIPMOVTO(item.CodigoNaEntidade)
                        item.DEMRAIS = New RPPSBusiness().RetornaDEMRAIS(item.CodigoNaEntidade)

                        ' The active row always gets situation 1 on both fields, whatever ATIVID,
                        ' TIPMOVTO or DEMRAIS would give in the mapping tables.
                        _HistoricoFuncionalRPPS.SituacaoFuncional = 1
                        _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 1

                        ' The active row is added before the copy is made, so it comes first of
                        ' the pair and carries situation 1.
                        HistoricoFuncionaRPPSList.Add(_HistoricoFuncionalRPPS)

                        'Segundo Maior Registro
                        Dim sublist As New List(Of HistoricoFuncionalRPPS)
                        Dim Clone As List(Of HistoricoFuncionalRPPS)
                        ' sublist exists only to hand the single row to CopyList, which takes and
                        ' returns a list. Clone(0) is the copied row.
                        sublist.Add(_HistoricoFuncionalRPPS)
                        ' The second row is edited through Clone(0) after the first row has
                        ' already been added to the list. The two rows stay distinct only if
                        ' CopyList returns new objects rather than the same references.
                        Clone = CopyList(sublist)

                        ' The closing row takes the termination date as both its termination date
                        ' and its movement date.
                        Clone(0).DataDesligamento = item.DataDesligamento
                        ' For example, a bond with posse on 2 March 2015 and termination on 30
                        ' June 2023 gives an active row with movement date 2 March 2015 and no
                        ' termination date, then a closing row with 30 June 2023 in both fields.
                        Clone(0).DataMovimentacao = item.DataDesligamento

                        ' The closing row's situation comes from the lookups ending in Maior,
                        ' keyed by CodigoNaEntidade, not from the values the history query
                        ' returned for item.
                        Clone(0).ATIVID = New RPPSBusiness().RetornaATIVIDMaior(item.CodigoNaEntidade)
                        ' TIPMOVTO and DEMRAIS for the closing row come from the lookups ending in
                        ' Maior, just as ATIVID does, all keyed by CodigoNaEntidade.
                        Clone(0).TIPMOVTO = New RPPSBusiness().RetornaTIPMOVTOMaior(item.CodigoNaEntidade)
                        Clone(0).DEMRAIS = New RPPSBusiness().RetornaDEMRAISMaior(item.CodigoNaEntidade)

                        ' This table sets SituacaoFuncional, and SituacaoFuncionalMovFun always
                        ' gets the same value. ATIVID 0 is resolved by TIPMOVTO; ATIVID 1 is
                        ' resolved by DEMRAIS first and then TIPMOVTO; ATIVID 2 always gives 1.
                        ' Any other ATIVID leaves the situation the copy carried from the active
                        ' row. This table must stay identical to the one used for records without
                        ' termination further down.
                        If Clone(0).ATIVID = 0 Then
                            ' For ATIVID 0, TIPMOVTO 20 gives 1, TIPMOVTO 10 gives 15, and a value
                            ' such as 8 that is not listed falls through to 18.
                            If Clone(0).TIPMOVTO = 1 Or Clone(0).TIPMOVTO = 2 Or Clone(0).TIPMOVTO = 20 Then
                                Clone(0).SituacaoFuncional = 1
                                Clone(0).SituacaoFuncionalMovFun = 1
                            ElseIf Clone(0).TIPMOVTO = 6 Or Clone(0).TIPMOVTO = 10 Then
                                Clone(0).SituacaoFuncional = 15
                                Clone(0).SituacaoFuncionalMovFun = 15
                            ElseIf Clone(0).TIPMOVTO = 7 Or Clone(0).TIPMOVTO = 18 Then
                                Clone(0).SituacaoFuncional = 2
                                Clone(0).SituacaoFuncionalMovFun = 2
                            ElseIf Clone(0).TIPMOVTO = 9 Then
                                Clone(0).SituacaoFuncional = 14
                                Clone(0).SituacaoFuncionalMovFun = 14
                            ElseIf Clone(0).TIPMOVTO = 17 Then
                                ' Under ATIVID 0, TIPMOVTO 17 gives 6, 19 gives 4 and 21 gives 5;
                                ' these are the only codes mapped to those situations in this
                                ' branch.
                                Clone(0).SituacaoFuncional = 6
                                Clone(0).SituacaoFuncionalMovFun = 6
                            ElseIf Clone(0).TIPMOVTO = 19 Then
                                Clone(0).SituacaoFuncional = 4
                                Clone(0).SituacaoFuncionalMovFun = 4
                            ElseIf Clone(0).TIPMOVTO = 21 Then
                                Clone(0).SituacaoFuncional = 5
                                Clone(0).SituacaoFuncionalMovFun = 5
                            Else
                                Clone(0).SituacaoFuncional = 18
                                Clone(0).SituacaoFuncionalMovFun = 18
                            End If
                        ElseIf Clone(0).ATIVID = 1 Then
                            ' DEMRAIS is tested before TIPMOVTO, so a row with DEMRAIS 10 and
                            ' TIPMOVTO 4 gets 19, not 18. TIPMOVTO decides only when DEMRAIS
                            ' matches none of the listed codes, and 18 is the fallback when
                            ' neither matches.
                            If Clone(0).DEMRAIS = 10 Then
                                Clone(0).SituacaoFuncional = 19
                                Clone(0).SituacaoFuncionalMovFun = 19
                            ElseIf Clone(0).DEMRAIS = 11 Or Clone(0).DEMRAIS = 12 Then
                                Clone(0).SituacaoFuncional = 18
                                Clone(0).SituacaoFuncionalMovFun = 18
                            ElseIf Clone(0).DEMRAIS = 70 Or Clone(0).DEMRAIS = 71 Then
                                Clone(0).SituacaoFuncional = 2
                                Clone(0).SituacaoFuncionalMovFun = 2
                            ElseIf Clone(0).DEMRAIS = 72 Or Clone(0).DEMRAIS = 78 Then
                                Clone(0).SituacaoFuncional = 4
                                Clone(0).SituacaoFuncionalMovFun = 4
                            ElseIf Clone(0).DEMRAIS = 73 Or Clone(0).DEMRAIS = 74 Or Clone(0).DEMRAIS = 76 Then
                                Clone(0).SituacaoFuncional = 6
                                Clone(0).SituacaoFuncionalMovFun = 6
                            ElseIf Clone(0).DEMRAIS = 75 Then
                                Clone(0).SituacaoFuncional = 5
                                Clone(0).SituacaoFuncionalMovFun = 5
                            ElseIf Clone(0).DEMRAIS = 79 Or Clone(0).DEMRAIS = 80 Then
                                Clone(0).SituacaoFuncional = 14
                                Clone(0).SituacaoFuncionalMovFun = 14
                            ElseIf Clone(0).TIPMOVTO = 4 Then
                                Clone(0).SituacaoFuncional = 18
                                Clone(0).SituacaoFuncionalMovFun = 18
                            ElseIf Clone(0).TIPMOVTO = 3 Or Clone(0).TIPMOVTO = 5 Then
                                Clone(0).SituacaoFuncional = 19
                                Clone(0).SituacaoFuncionalMovFun = 19
                            Else
                                Clone(0).SituacaoFuncional = 18
                                Clone(0).SituacaoFuncionalMovFun = 18
                            End If
                        ElseIf Clone(0).ATIVID = 2 Then
                            ' Because the copy was taken after the active row got situation 1, an
                            ' ATIVID other than 0, 1 or 2 leaves the closing row at 1 as well.
                            Clone(0).SituacaoFuncional = 1
                            Clone(0).SituacaoFuncionalMovFun = 1
                        End If



                        ' The closing row is added right after the active row, so the two stay
                        ' next to each other in the list.
                        HistoricoFuncionaRPPSList.Add(Clone(0))

                    Else

                        ' Records without termination use the same mapping as the closing row, but
                        ' read the ATIVID, TIPMOVTO and DEMRAIS returned by the history query for
                        ' this row. For an ATIVID other than 0, 1 or 2, SituacaoFuncional keeps
                        ' the value copied from item above and SituacaoFuncionalMovFun is left
                        ' unset.
                        If item.ATIVID = 0 Then
                            ' This is the same table as the one for the closing row. For example,
                            ' ATIVID 0 with TIPMOVTO 7 gives 2 on both situation fields.
                            If item.TIPMOVTO = 1 Or item.TIPMOVTO = 2 Or item.TIPMOVTO = 20 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 1
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 1
                            ElseIf item.TIPMOVTO = 6 Or item.TIPMOVTO = 10 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 15
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 15
                            ElseIf item.TIPMOVTO = 7 Or item.TIPMOVTO = 18 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 2
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 2
                            ElseIf item.TIPMOVTO = 9 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 14
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 14
                            ElseIf item.TIPMOVTO = 17 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 6
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 6
                            ElseIf item.TIPMOVTO = 19 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 4
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 4
                            ElseIf item.TIPMOVTO = 21 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 5
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 5
                            Else
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 18
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 18
                            End If
                        ElseIf item.ATIVID = 1 Then
                            ' For example, ATIVID 1 with DEMRAIS 72 gives 4, and ATIVID 1 with
                            ' DEMRAIS 0 and TIPMOVTO 5 gives 19.
                            If item.DEMRAIS = 10 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 19
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 19
                            ElseIf item.DEMRAIS = 11 Or item.DEMRAIS = 12 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 18
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 18
                            ElseIf item.DEMRAIS = 70 Or item.DEMRAIS = 71 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 2
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 2
                            ElseIf item.DEMRAIS = 72 Or item.DEMRAIS = 78 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 4
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 4
                            ElseIf item.DEMRAIS = 73 Or item.DEMRAIS = 74 Or item.DEMRAIS = 76 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 6
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 6
                            ElseIf item.DEMRAIS = 75 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 5
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 5
                            ElseIf item.DEMRAIS = 79 Or item.DEMRAIS = 80 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 14
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 14
                            ElseIf item.TIPMOVTO = 4 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 18
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 18
                            ElseIf item.TIPMOVTO = 3 Or item.TIPMOVTO = 5 Then
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 19
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 19
                            Else
                                _HistoricoFuncionalRPPS.SituacaoFuncional = 18
                                _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 18
                            End If
                        ElseIf item.ATIVID = 2 Then
                            _HistoricoFuncionalRPPS.SituacaoFuncional = 1
                            _HistoricoFuncionalRPPS.SituacaoFuncionalMovFun = 1
                        End If

                        ' A record without termination adds exactly one row, after its situation
                        ' has been mapped.
                        HistoricoFuncionaRPPSList.Add(_HistoricoFuncionalRPPS)
                    End If


                    ' The bar advances once per history record, so a terminated record producing
                    ' two rows still counts as a single step.
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next

                ' The counter is reset before counting all rows of this stage, including both rows
                ' of each terminated record.
                historicofuncionalInvalido = 0
                ' For example, one invalid terminated record counts as 2 here, because both of its
                ' rows carry Status 0.
                For Each historico In HistoricoFuncionaRPPSList
                    If historico.Status = EnumHelper.Status.Invalido Then
                        historicofuncionalInvalido = historicofuncionalInvalido + 1
                    End If
                Next

                ' The image reflects the number of rows rather than records, but any count above 0
                ' gives the same cancel image.
                If historicofuncionalInvalido = 0 Then
                    historicoFuncionalCheckBox.Image = My.Resources.ok
                ElseIf historicofuncionalInvalido > 0 Then
                    historicoFuncionalCheckBox.Image = My.Resources.cancelarButton
                End If
            End If


5:
            ' The history abort follows the same sequence as the earlier stages: restore the form,
            ' ask about the report, then clear and exit.
            If historicofuncionalInvalido > 0 Then
                Me.Cursor = Cursors.Arrow
                principalFrame.Visible = False
                gerarButton.Enabled = True
                Application.DoEvents()

                If MsgBox("Foram encontrados " & historicofuncionalInvalido & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?",
                       MsgBoxStyle.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim report As New StiReport()
                    Dim objFirma As Firma = New FirmaBusiness().GetFirma

                    ' Invalid history rows use the vínculo funcional template and are registered
                    ' as "VinculoFuncional".
                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_VinculoFuncionalRPPS.mrt")
                    report.Dictionary.Databases.Clear()

                    report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario

                    report.RegData("Firma", objFirma)
                    report.RegData("VinculoFuncional", (From x In HistoricoFuncionaRPPSList
                                                        Where x.Status = EnumHelper.Status.Invalido).ToList)

                    report.Compile()
                    report.Show()
                End If
            End If

            ' A history failure stops the click before dependants, benefits, contributions and
            ' deductions.
            If historicofuncionalInvalido > 0 Then
                HistoricoFuncionaRPPSList.Clear()
                Limpar()
                Exit Sub
            End If

        End If

        'Dependentes

        If dependentesCheckBox.Checked Then

            ' dependenteInvalido is declared inside this If, so it exists only for this stage and
            ' starts at 0 on each click.
            Dim dependenteInvalido As Integer
            ' The form-level list is cleared so repeated clicks start empty.
            DependentesRPPSList.Clear()

            ' _dependentesRGPS is created empty and then replaced by the query result on the next
            ' assignment.
            Dim _dependentesRGPS As New List(Of DependentesRPPS)

            Dim mesInicio As Integer = mesInicioTextBox.Text
            Dim anoInicio As Integer = anoInicioTextBox.Text
            Dim mesFinal As Integer = mesFinalTextBox.Text
            Dim anoFinal As Integer = anoFinalTextBox.Text

            Dim inicio As String = anoInicio & "-" & Format(mesInicio, "00") & "-" & "01"
            Dim final As String = anoFinal & "-" & Format(mesFinal, "00") & "-" & "28"

            ' Dependentes receives the same period strings as the other dated stages.
            _dependentesRGPS = New RPPSBusiness().Dependentes(inicio, final)
            If _dependentesRGPS.Count = 0 Then
                dependentesCheckBox.Image = My.Resources.pendencia
            ElseIf _dependentesRGPS.Count > 0 Then
                ' The label and bar are reset, with the bar sized to the dependant count.
                TextoLabel.Text = "Dependentes"
                arquivoProgressBar.EditValue = 0
                arquivoProgressBar.Properties.Maximum = _dependentesRGPS.Count

                For Each item As DependentesRPPS In _dependentesRGPS
                    ' This stage steps the bar at the start of each pass, before the row is built,
                    ' while most stages step it after the row is added.
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                    ' A new DependentesRPPS per dependant keeps each appended row separate.
                    Dim _dependesRGPS As New DependentesRPPS

                    ' Each dependant is rechecked by period, insured code and dependant code.
                    Dim temp = New RPPSBusiness().VerificaDependentesRPPS(inicio, final, item.CodigoSegurado, item.CodigoDependente)

                    ' A missing record, or a Nothing CPFSegurado, Nome, DataNascimento, Sexo or
                    ' TipoDependente, marks the dependant invalid.
                    If temp Is Nothing OrElse temp.CPFSegurado Is Nothing OrElse temp.Nome Is Nothing OrElse temp.DataNascimento Is Nothing OrElse temp.Sexo Is Nothing OrElse temp.TipoDependente Is Nothing Then
                        _dependesRGPS.Dependente = "dependente"
                        ' Only the invalid branch guards CPFSegurado against Nothing. The
                        ' dependant's own CPF is read with Length in both branches, so it must
                        ' hold text.
                        If item.CPFSegurado IsNot Nothing AndAlso item.CPFSegurado.Length < 11 Then
                            _dependesRGPS.CPFSegurado = item.CPFSegurado.PadLeft(11, "0")
                        Else
                            _dependesRGPS.CPFSegurado = item.CPFSegurado
                        End If
                        ' DataNascimentoSegurado is copied from item on both branches and is not
                        ' part of the test.
                        _dependesRGPS.DataNascimentoSegurado = item.DataNascimentoSegurado
                        ' The dependant's own CPF gets the same 11-digit padding as the insured's.
                        If item.CPF.Length < 11 Then
                            _dependesRGPS.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _dependesRGPS.CPF = item.CPF
                        End If
                        ' DataNascimento and TipoDependente are copied from item even though the
                        ' test read them from temp.
                        _dependesRGPS.DataNascimento = item.DataNascimento
                        _dependesRGPS.TipoDependente = item.TipoDependente
                        _dependesRGPS.Status = EnumHelper.Status.Invalido
                        _dependesRGPS.StatusDescricao = Status.Invalido.ToString()

                        ' Invalid dependant rows leave IRRF, SalarioFamilia, Previdenciario and
                        ' Trabalha unset.
                        DependentesRPPSList.Add(_dependesRGPS)
                        _dependesRGPS = New DependentesRPPS
                    Else
                        _dependesRGPS.Dependente = "dependente"
                        ' On the Pendente branch CPFSegurado is read with Length directly; the
                        ' check made sure temp.CPFSegurado was present, not item.CPFSegurado.
                        If item.CPFSegurado.Length < 11 Then
                            _dependesRGPS.CPFSegurado = item.CPFSegurado.PadLeft(11, "0")
                        Else
                            _dependesRGPS.CPFSegurado = item.CPFSegurado
                        End If
                        _dependesRGPS.DataNascimentoSegurado = item.DataNascimentoSegurado
                        If item.CPF.Length < 11 Then
                            _dependesRGPS.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _dependesRGPS.CPF = item.CPF
                        End If
                        _dependesRGPS.DataNascimento = item.DataNascimento
                        _dependesRGPS.TipoDependente = item.TipoDependente
                        ' IRRF, SalarioFamilia, Previdenciario and Trabalha are set only on
                        ' Pendente rows.
                        _dependesRGPS.IRRF = item.IRRF
                        _dependesRGPS.SalarioFamilia = item.SalarioFamilia
                        _dependesRGPS.Previdenciario = item.Previdenciario
                        _dependesRGPS.Trabalha = item.Trabalha
                        _dependesRGPS.Status = EnumHelper.Status.Pendente
                        _dependesRGPS.StatusDescricao = Status.Pendente.ToString()

                        DependentesRPPSList.Add(_dependesRGPS)
                        _dependesRGPS = New DependentesRPPS
                    End If

                Next

                ' The counting loop reuses the name item, which is legal because the previous
                ' loop's item is no longer in scope.
                For Each item As DependentesRPPS In DependentesRPPSList
                    If item.Status = EnumHelper.Status.Invalido Then
                        dependenteInvalido = dependenteInvalido + 1
                    End If
                Next

                ' Exactly one image is set, since the counter is never negative.
                If dependenteInvalido = 0 Then
                    dependentesCheckBox.Image = My.Resources.ok
                ElseIf dependenteInvalido > 0 Then
                    dependentesCheckBox.Image = My.Resources.cancelarButton
                End If

            End If

6:
            ' A dependant failure restores the form before the question, as in every other stage.
            If dependenteInvalido > 0 Then
                Me.Cursor = Cursors.Arrow
                principalFrame.Visible = False
                gerarButton.Enabled = True
                Application.DoEvents()

                If MsgBox("Foram encontrados " & dependenteInvalido & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?",
                       MsgBoxStyle.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim report As New StiReport()
                    Dim objFirma As Firma = New FirmaBusiness().GetFirma

                    ' Invalid dependants are reported with their own template under the name
                    ' "Dependentes".
                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_DependentesRPPS.mrt")
                    report.Dictionary.Databases.Clear()

                    report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario

                    report.RegData("Firma", objFirma)
                    report.RegData("Dependentes", (From x In DependentesRPPSList
                                                   Where x.Status = EnumHelper.Status.Invalido).ToList)

                    report.Compile()
                    report.Show()
                End If
            End If

            ' Any invalid dependant ends the click before benefits, contributions and deductions.
            If dependenteInvalido > 0 Then
                DependentesRPPSList.Clear()
                Limpar()
                Exit Sub
            End If

        End If

        'Beneficios

        If beneficiosCheckBox.Checked Then

            ' beneficioInvalido is local to this stage and covers rows from all three benefit
            ' queries together.
            Dim beneficioInvalido As Integer
            ' The list is cleared once here, so rows from all three benefit queries accumulate in
            ' it.
            BeneficioRPPSList.Clear()

            ' _BeneficioRPPS is the working list, refilled by each of the three benefit queries in
            ' turn.
            Dim _BeneficioRPPS As New List(Of BeneficioRPPS)

            Dim mesInicio As Integer = mesInicioTextBox.Text
            Dim anoInicio As Integer = anoInicioTextBox.Text
            Dim mesFinal As Integer = mesFinalTextBox.Text
            Dim anoFinal As Integer = anoFinalTextBox.Text

            Dim inicio As String = anoInicio & "-" & Format(mesInicio, "00") & "-" & "01"
            Dim final As String = anoFinal & "-" & Format(mesFinal, "00") & "-" & "28"

            'Beneficio Auxílio-Doença

            _BeneficioRPPS = New RPPSBusiness().BeneficioAuxilioDoenca(inicio, final)
            ' Each benefit query may set the pending image when it is empty, but that image is
            ' overwritten after the three queries by the ok or cancel image from the final count.
            If _BeneficioRPPS.Count = 0 Then
                beneficiosCheckBox.Image = My.Resources.pendencia
            End If

            ' A separate If, rather than ElseIf, is used here; the empty case has already been
            ' handled above and does not skip anything that follows.
            If _BeneficioRPPS.Count > 0 Then
                ' Each of the three benefit kinds sets its own label and resets the bar to its own
                ' row count.
                TextoLabel.Text = "Beneficio auxílio-doença"
                arquivoProgressBar.EditValue = 0
                arquivoProgressBar.Properties.Maximum = _BeneficioRPPS.Count

                For Each item In _BeneficioRPPS

                    ' A new BeneficioRPPS per sick-leave row keeps each appended row separate.
                    Dim _BeneficioRPPS1 As New BeneficioRPPS

                    ' VB gives Not a lower precedence than the comparison operators, so "Not
                    ' item.DataNascimento Is Nothing = False" reads as Not ((DataNascimento Is
                    ' Nothing) = False). That is True exactly when DataNascimento is Nothing, and
                    ' the InicioBeneficio clause works the same way. Or does not short-circuit, so
                    ' every clause is evaluated for every row. A sick-leave row is invalid when
                    ' CNPJEntidade or CPF is Nothing, when either date is missing, or when
                    ' MatriculaBeneficio is 0.
                    If item.CNPJEntidade Is Nothing Or item.CPF Is Nothing Or Not item.DataNascimento Is Nothing = False Or item.MatriculaBeneficio = 0 Or Not item.InicioBeneficio Is Nothing = False Then
                        _BeneficioRPPS1.Beneficio = "beneficio"
                        _BeneficioRPPS1.CNPJEntidade = item.CNPJEntidade
                        ' CPF can be Nothing on this branch, so the padding is guarded; a Nothing
                        ' CPF is copied as Nothing.
                        If item.CPF IsNot Nothing AndAlso item.CPF.Length < 11 Then
                            _BeneficioRPPS1.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _BeneficioRPPS1.CPF = item.CPF
                        End If
                        ' Invalid sick-leave rows use the current culture's short date pattern,
                        ' while Pendente rows use the "yyyy/MM/dd" format below, so the two kinds
                        ' of row can show the same date differently.
                        _BeneficioRPPS1.DataNascimento = If(item.DataNascimento Is Nothing, Nothing, item.DataNascimento.Value.ToShortDateString)
                        ' Sick-leave rows always get TipoBeneficio 1 and pension rows 6;
                        ' retirement rows keep the type returned by the query.
                        _BeneficioRPPS1.TipoBeneficio = 1
                        ' MatriculaBeneficio is copied as returned, and it is 0 whenever a zero
                        ' matrícula was the reason the row is invalid.
                        _BeneficioRPPS1.MatriculaBeneficio = item.MatriculaBeneficio
                        _BeneficioRPPS1.InicioBeneficio = If(item.InicioBeneficio Is Nothing, Nothing, item.InicioBeneficio.Value.ToShortDateString)
                        ' Payment start is always taken from InicioBeneficio; there is no separate
                        ' payment date.
                        _BeneficioRPPS1.InicioPagamento = If(item.InicioBeneficio Is Nothing, Nothing, item.InicioBeneficio.Value.ToShortDateString)
                        ' FimBeneficio stays Nothing for a benefit with no end date.
                        If Not item.FimBeneficio Is Nothing Then _BeneficioRPPS1.FimBeneficio = item.FimBeneficio.Value.ToShortDateString : Else: _BeneficioRPPS1.FimBeneficio = Nothing
                        ' DiasBeneficio is copied without conversion on both sick-leave branches.
                        _BeneficioRPPS1.DiasBeneficio = item.DiasBeneficio
                        ' Prorrogacao is 0 on every benefit row.
                        _BeneficioRPPS1.Prorrogacao = 0
                        ' ValorBeneficio and IdPlanoBeneficio are copied as returned on every
                        ' benefit row.
                        _BeneficioRPPS1.ValorBeneficio = item.ValorBeneficio
                        _BeneficioRPPS1.IdPlanoBeneficio = item.IdPlanoBeneficio
                        _BeneficioRPPS1.Status = EnumHelper.Status.Invalido
                        _BeneficioRPPS1.StatusDescricao = Status.Invalido.ToString()

                        BeneficioRPPSList.Add(_BeneficioRPPS1)
                    Else
                        _BeneficioRPPS1.Beneficio = "beneficio"
                        _BeneficioRPPS1.CNPJEntidade = item.CNPJEntidade
                        ' CPF cannot be Nothing on this branch, because a Nothing CPF sent the row
                        ' to the invalid branch, so Length is read directly.
                        If item.CPF.Length < 11 Then
                            _BeneficioRPPS1.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _BeneficioRPPS1.CPF = item.CPF
                        End If
                        ' In a custom format string "/" stands for the current culture's date
                        ' separator. A birth date of 7 May 1980 gives "1980/05/07" only where that
                        ' separator is "/".
                        _BeneficioRPPS1.DataNascimento = item.DataNascimento.Value.ToString("yyyy/MM/dd")
                        _BeneficioRPPS1.TipoBeneficio = 1
                        _BeneficioRPPS1.MatriculaBeneficio = item.MatriculaBeneficio
                        ' DataNascimento and InicioBeneficio both hold values on this branch,
                        ' since either one missing made the row invalid, so .Value can be read
                        ' directly.
                        _BeneficioRPPS1.InicioBeneficio = item.InicioBeneficio.Value.ToShortDateString
                        _BeneficioRPPS1.InicioPagamento = item.InicioBeneficio.Value.ToShortDateString
                        ' FimBeneficio is optional, so it is turned into short-date text only when
                        ' present and is otherwise left as Nothing.
                        If Not item.FimBeneficio Is Nothing Then _BeneficioRPPS1.FimBeneficio = item.FimBeneficio.Value.ToShortDateString : Else: _BeneficioRPPS1.FimBeneficio = Nothing
                        _BeneficioRPPS1.DiasBeneficio = item.DiasBeneficio
                        _BeneficioRPPS1.Prorrogacao = 0
                        _BeneficioRPPS1.ValorBeneficio = item.ValorBeneficio
                        _BeneficioRPPS1.IdPlanoBeneficio = item.IdPlanoBeneficio
                        _BeneficioRPPS1.Status = EnumHelper.Status.Pendente
                        _BeneficioRPPS1.StatusDescricao = Status.Pendente.ToString()

                        BeneficioRPPSList.Add(_BeneficioRPPS1)
                    End If

                    ' DoEvents and the bar step come after each sick-leave row has been appended.
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1

                Next

            End If

            'Beneficio Aposentado

            _BeneficioRPPS.Clear()

            ' The retirement query replaces the working list; its rows are added to the same
            ' BeneficioRPPSList as the sick-leave rows.
            _BeneficioRPPS = New RPPSBusiness().BeneficioAposentado(inicio, final)
            ' An empty retirement result sets pending again, even if the sick-leave query had
            ' rows, until the final count replaces it.
            If _BeneficioRPPS.Count = 0 Then
                beneficiosCheckBox.Image = My.Resources.pendencia
            End If
            If _BeneficioRPPS.Count > 0 Then
                ' The label switches to the retirement text and the bar restarts from 0 with the
                ' retirement row count.
                TextoLabel.Text = "Beneficio aposentado"
                arquivoProgressBar.EditValue = 0
                arquivoProgressBar.Properties.Maximum = _BeneficioRPPS.Count

                For Each item In _BeneficioRPPS


                    ' A new BeneficioRPPS per retirement row keeps the appended rows separate.
                    Dim _BeneficioRPPS1 As New BeneficioRPPS

                    ' The retirement test is the same expression as the sick-leave test, including
                    ' the way Not binds after the comparisons.
                    If item.CNPJEntidade Is Nothing Or item.CPF Is Nothing Or Not item.DataNascimento Is Nothing = False Or item.MatriculaBeneficio = 0 Or Not item.InicioBeneficio Is Nothing = False Then
                        _BeneficioRPPS1.Beneficio = "beneficio"
                        _BeneficioRPPS1.CNPJEntidade = item.CNPJEntidade
                        If item.CPF IsNot Nothing AndAlso item.CPF.Length < 11 Then
                            _BeneficioRPPS1.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _BeneficioRPPS1.CPF = item.CPF
                        End If
                        ' Here the dates are copied as returned. Only the sick-leave rows and the
                        ' Pendente retirement birth date are turned into text.
                        _BeneficioRPPS1.DataNascimento = item.DataNascimento
                        ' Retirement rows keep the TipoBeneficio returned by the query on both
                        ' branches.
                        _BeneficioRPPS1.TipoBeneficio = item.TipoBeneficio
                        _BeneficioRPPS1.MatriculaBeneficio = item.MatriculaBeneficio
                        ' The one-line If ... Else form assigns the value when present and Nothing
                        ' otherwise; the dates on retirement rows keep their returned type rather
                        ' than being turned into text.
                        If item.InicioBeneficio Is Nothing Then _BeneficioRPPS1.InicioBeneficio = Nothing : Else: _BeneficioRPPS1.InicioBeneficio = item.InicioBeneficio
                        ' InicioPagamento again takes InicioBeneficio, as on sick-leave rows.
                        If item.InicioBeneficio Is Nothing Then _BeneficioRPPS1.InicioPagamento = Nothing : Else: _BeneficioRPPS1.InicioPagamento = item.InicioBeneficio
                        If item.FimBeneficio Is Nothing Then _BeneficioRPPS1.FimBeneficio = Nothing : Else: _BeneficioRPPS1.FimBeneficio = item.FimBeneficio
                        ' DiasBeneficio is copied in the same guarded form as the dates.
                        If item.DiasBeneficio Is Nothing Then _BeneficioRPPS1.DiasBeneficio = Nothing : Else: _BeneficioRPPS1.DiasBeneficio = item.DiasBeneficio
                        _BeneficioRPPS1.Prorrogacao = 0
                        _BeneficioRPPS1.ValorBeneficio = item.ValorBeneficio
                        _BeneficioRPPS1.IdPlanoBeneficio = item.IdPlanoBeneficio
                        _BeneficioRPPS1.Status = EnumHelper.Status.Invalido
                        _BeneficioRPPS1.StatusDescricao = Status.Invalido.ToString()

                        BeneficioRPPSList.Add(_BeneficioRPPS1)
                    Else
                        _BeneficioRPPS1.Beneficio = "beneficio"
                        _BeneficioRPPS1.CNPJEntidade = item.CNPJEntidade
                        ' CPF cannot be Nothing on this branch, because a Nothing CPF made the row
                        ' invalid.
                        If item.CPF.Length < 11 Then
                            _BeneficioRPPS1.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _BeneficioRPPS1.CPF = item.CPF
                        End If
                        ' DataNascimento holds a value on this branch, because a missing birth
                        ' date made the row invalid, so .Value can be read directly.
                        _BeneficioRPPS1.DataNascimento = item.DataNascimento.Value.ToString("yyyy/MM/dd")
                        _BeneficioRPPS1.TipoBeneficio = item.TipoBeneficio
                        _BeneficioRPPS1.MatriculaBeneficio = item.MatriculaBeneficio
                        If item.InicioBeneficio Is Nothing Then _BeneficioRPPS1.InicioBeneficio = Nothing : Else: _BeneficioRPPS1.InicioBeneficio = item.InicioBeneficio
                        If item.InicioBeneficio Is Nothing Then _BeneficioRPPS1.InicioPagamento = Nothing : Else: _BeneficioRPPS1.InicioPagamento = item.InicioBeneficio
                        If item.FimBeneficio Is Nothing Then _BeneficioRPPS1.FimBeneficio = Nothing : Else: _BeneficioRPPS1.FimBeneficio = item.FimBeneficio
                        If item.DiasBeneficio Is Nothing Then _BeneficioRPPS1.DiasBeneficio = Nothing : Else: _BeneficioRPPS1.DiasBeneficio = item.DiasBeneficio
                        _BeneficioRPPS1.Prorrogacao = 0
                        _BeneficioRPPS1.ValorBeneficio = item.ValorBeneficio
                        _BeneficioRPPS1.IdPlanoBeneficio = item.IdPlanoBeneficio
                        _BeneficioRPPS1.Status = EnumHelper.Status.Pendente
                        _BeneficioRPPS1.StatusDescricao = Status.Pendente.ToString()

                        BeneficioRPPSList.Add(_BeneficioRPPS1)
                    End If

                    ' The bar step follows each retirement row, as in the sick-leave loop.
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next
            End If

            'Beneficio Pensão

            _BeneficioRPPS.Clear()

            ' The pension rows join the same list as the other two benefit kinds.
            _BeneficioRPPS = New RPPSBusiness().BeneficioPensao(inicio, final)
            ' An empty pension result sets pending again, subject to the same overwrite by the
            ' final count.
            If _BeneficioRPPS.Count = 0 Then
                beneficiosCheckBox.Image = My.Resources.pendencia
            End If
            If _BeneficioRPPS.Count > 0 Then
                ' The label switches to the pension text and the bar restarts with the pension row
                ' count.
                TextoLabel.Text = "Beneficio pensão"
                arquivoProgressBar.EditValue = 0
                arquivoProgressBar.Properties.Maximum = _BeneficioRPPS.Count

                For Each item In _BeneficioRPPS

                    ' A new BeneficioRPPS per pension row keeps the appended rows separate.
                    Dim _BeneficioRPPS1 As New BeneficioRPPS

                    ' Pension rows require DataNascimentoPencionista instead of DataNascimento, so
                    ' the insured's own birth date may be missing on a valid pension row.
                    If item.CNPJEntidade Is Nothing Or item.CPF Is Nothing Or Not item.DataNascimentoPencionista Is Nothing = False Or item.MatriculaBeneficio = 0 Or Not item.InicioBeneficio Is Nothing = False Then
                        _BeneficioRPPS1.Beneficio = "beneficio"
                        _BeneficioRPPS1.CNPJEntidade = item.CNPJEntidade
                        ' The padding is guarded against a Nothing CPF, as in the other invalid
                        ' benefit branches.
                        If item.CPF IsNot Nothing AndAlso item.CPF.Length < 11 Then
                            _BeneficioRPPS1.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _BeneficioRPPS1.CPF = item.CPF
                        End If
                        ' The insured's birth date is optional on pension rows and is copied as
                        ' returned, possibly Nothing, on both branches.
                        If item.DataNascimento Is Nothing Then _BeneficioRPPS1.DataNascimento = Nothing : Else: _BeneficioRPPS1.DataNascimento = item.DataNascimento
                        _BeneficioRPPS1.TipoBeneficio = 6
                        _BeneficioRPPS1.MatriculaBeneficio = item.MatriculaBeneficio
                        If item.InicioBeneficio Is Nothing Then _BeneficioRPPS1.InicioBeneficio = Nothing : Else: _BeneficioRPPS1.InicioBeneficio = item.InicioBeneficio
                        If item.InicioBeneficio Is Nothing Then _BeneficioRPPS1.InicioPagamento = Nothing : Else: _BeneficioRPPS1.InicioPagamento = item.InicioBeneficio
                        If item.FimBeneficio Is Nothing Then _BeneficioRPPS1.FimBeneficio = Nothing : Else: _BeneficioRPPS1.FimBeneficio = item.FimBeneficio
                        If item.DiasBeneficio Is Nothing Then _BeneficioRPPS1.DiasBeneficio = Nothing : Else: _BeneficioRPPS1.DiasBeneficio = item.DiasBeneficio
                        _BeneficioRPPS1.Prorrogacao = 0
                        _BeneficioRPPS1.ValorBeneficio = item.ValorBeneficio
                        ' DataNascimentoPencionista is set only on pension rows; the other two
                        ' benefit kinds never fill it.
                        If item.DataNascimentoPencionista Is Nothing Then _BeneficioRPPS1.DataNascimentoPencionista = Nothing : Else: _BeneficioRPPS1.DataNascimentoPencionista = item.DataNascimentoPencionista
                        _BeneficioRPPS1.IdPlanoBeneficio = item.IdPlanoBeneficio
                        _BeneficioRPPS1.Status = EnumHelper.Status.Invalido
                        _BeneficioRPPS1.StatusDescricao = Status.Invalido.ToString()

                        BeneficioRPPSList.Add(_BeneficioRPPS1)
                    Else
                        _BeneficioRPPS1.Beneficio = "beneficio"
                        _BeneficioRPPS1.CNPJEntidade = item.CNPJEntidade
                        ' CPF is known not to be Nothing here, because the pension test also sends
                        ' a Nothing CPF to the invalid branch.
                        If item.CPF.Length < 11 Then
                            _BeneficioRPPS1.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _BeneficioRPPS1.CPF = item.CPF
                        End If
                        If item.DataNascimento Is Nothing Then _BeneficioRPPS1.DataNascimento = Nothing : Else: _BeneficioRPPS1.DataNascimento = item.DataNascimento
                        _BeneficioRPPS1.TipoBeneficio = 6
                        _BeneficioRPPS1.MatriculaBeneficio = item.MatriculaBeneficio
                        If item.InicioBeneficio Is Nothing Then _BeneficioRPPS1.InicioBeneficio = Nothing : Else: _BeneficioRPPS1.InicioBeneficio = item.InicioBeneficio
                        If item.InicioBeneficio Is Nothing Then _BeneficioRPPS1.InicioPagamento = Nothing : Else: _BeneficioRPPS1.InicioPagamento = item.InicioBeneficio
                        If item.FimBeneficio Is Nothing Then _BeneficioRPPS1.FimBeneficio = Nothing : Else: _BeneficioRPPS1.FimBeneficio = item.FimBeneficio
                        If item.DiasBeneficio Is Nothing Then _BeneficioRPPS1.DiasBeneficio = Nothing : Else: _BeneficioRPPS1.DiasBeneficio = item.DiasBeneficio
                        _BeneficioRPPS1.Prorrogacao = 0
                        _BeneficioRPPS1.ValorBeneficio = item.ValorBeneficio
                        ' On this branch DataNascimentoPencionista always has a value, since a
                        ' missing one made the row invalid.
                        If item.DataNascimentoPencionista Is Nothing Then _BeneficioRPPS1.DataNascimentoPencionista = Nothing : Else: _BeneficioRPPS1.DataNascimentoPencionista = item.DataNascimentoPencionista
                        _BeneficioRPPS1.IdPlanoBeneficio = item.IdPlanoBeneficio
                        _BeneficioRPPS1.Status = EnumHelper.Status.Pendente
                        _BeneficioRPPS1.StatusDescricao = Status.Pendente.ToString()

                        BeneficioRPPSList.Add(_BeneficioRPPS1)
                    End If

                    ' The bar step follows each pension row.
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                Next

            End If

            ' One count covers all three benefit kinds, followed by a single report and a single
            ' abort.
            For Each item In BeneficioRPPSList
                ' One loop counts invalid rows of all three benefit kinds together, because they
                ' share BeneficioRPPSList.
                If item.Status = EnumHelper.Status.Invalido Then
                    beneficioInvalido = beneficioInvalido + 1
                End If
            Next

            ' This runs even when all three queries were empty, and then the count is 0, so the
            ' checkbox ends with the ok image rather than pending.
            If beneficioInvalido = 0 Then
                beneficiosCheckBox.Image = My.Resources.ok
            ElseIf beneficioInvalido > 0 Then
                beneficiosCheckBox.Image = My.Resources.cancelarButton
            End If

            ' Benefit rows are counted and checked only after all three queries have been
            ' processed, so a bad sick-leave row does not stop the retirement and pension rows
            ' from being built.
            If beneficioInvalido > 0 Then
                Me.Cursor = Cursors.Arrow
                principalFrame.Visible = False
                gerarButton.Enabled = True
                Application.DoEvents()

                If MsgBox("Foram encontrados " & beneficioInvalido & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?",
                       MsgBoxStyle.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim report As New StiReport()
                    Dim objFirma As Firma = New FirmaBusiness().GetFirma

                    ' All invalid benefit rows, of any kind, go into one report under the name
                    ' "Beneficio".
                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_BeneficiosRPPS.mrt")
                    report.Dictionary.Databases.Clear()

                    report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario

                    report.RegData("Firma", objFirma)
                    report.RegData("Beneficio", (From x In BeneficioRPPSList
                                                 Where x.Status = EnumHelper.Status.Invalido).ToList)

                    report.Compile()
                    report.Show()
                End If

                If beneficioInvalido > 0 Then
                    ' Clearing removes the rows of all three benefit kinds, since they share one
                    ' list.
                    BeneficioRPPSList.Clear()
                    Limpar()
                    Exit Sub
                End If
            End If
        End If


        'Contribuições

        If contribuicoesCheckBox.Checked Then

            ' contribuicaoInvalido is local and covers every movement of the period.
            Dim contribuicaoInvalido As Integer
            ' The contribution list is cleared once, before the movement loop, so rows from every
            ' movement accumulate in it.
            ContribuicoesRPPSList.Clear()

            Dim _ContribuicoesRPPS As New List(Of ContribuicoesRPPS)

            Dim mesInicio As Integer = mesInicioTextBox.Text
            Dim anoInicio As Integer = anoInicioTextBox.Text
            Dim mesFinal As Integer = mesFinalTextBox.Text
            Dim anoFinal As Integer = anoFinalTextBox.Text

            Dim inicio As String = anoInicio & "-" & Format(mesInicio, "00") & "-" & "01"
            Dim final As String = anoFinal & "-" & Format(mesFinal, "00") & "-" & "28"

            ' The contribution and composition stages read the same list of movements for the
            ' period: one entry per payroll run, with Ano, Mes, Movimento, TipoCalculo and ID.
            Dim movimentos As List(Of Movimento) = New RPPSBusiness().VerificaMovimento(inicio, final)

            ' The outer bar counts movements, not rows. ProgressBarControl1 counts the rows within
            ' one movement and is reset for each.
            arquivoProgressBar.EditValue = 0
            arquivoProgressBar.Properties.Maximum = movimentos.Count

            ' With no movements nothing is counted and the checkbox image is left as it was, so
            ' this stage never stops the run.
            If movimentos.Count > 0 Then
                ' Movements are processed in the order VerificaMovimento returns them, and their
                ' rows are appended in that order.
                For Each item In movimentos

                    ' The outer bar steps before the movement is processed, so it shows the
                    ' movement being worked on.
                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1

                    ' Each movement is routed by TipoCalculo. 10, 11, 12 and 40 go to the monthly
                    ' queries; 20, 21 and 22 go to the thirteenth-salary queries; 30 and 31 go to
                    ' the termination queries. Any other type adds no rows but still advances the
                    ' outer bar.
                    If item.TipoCalculo = 10 Or item.TipoCalculo = 11 Or item.TipoCalculo = 12 Or item.TipoCalculo = 40 Then
                        ' For example, a monthly movement with TipoCalculo 10, Ano 2023, Mes 3 and
                        ' Movimento 1 shows "Contribuições Tipo de Calculo = 10 Mensal  Ano = 2023
                        ' Mês = 3  Movimento = 1".
                        TextoLabel.Text = "Contribuições Tipo de Calculo = " & item.TipoCalculo & " Mensal  Ano = " & item.Ano & "  Mês = " & item.Mes & "  Movimento = " & item.Movimento & ""
                        ' Each monthly movement runs its own query keyed by Ano, Mes and
                        ' Movimento. The working list is replaced on each movement, and its rows
                        ' go into the one stage list.
                        _ContribuicoesRPPS = New RPPSBusiness().ContribuicoesMensal(item.Ano, item.Mes, item.Movimento)

                        ' The second bar tracks the rows of the current movement and is reset for
                        ' each movement.
                        ProgressBarControl1.EditValue = 0
                        ProgressBarControl1.Properties.Maximum = _ContribuicoesRPPS.Count

                        ' Each insured person in the movement triggers two further lookups, for
                        ' remuneration and for amounts, both keyed by the movement and
                        ' CodigoSegurado.
                        For Each item2 In _ContribuicoesRPPS
                            Application.DoEvents()
                            ProgressBarControl1.EditValue += 1

                            ' A new ContribuicoesRPPS per person keeps each appended row separate.
                            Dim _ContribuicaoRPPS1 As New ContribuicoesRPPS

                            ' The remuneration comes back as text. Replacing "." with "," puts it
                            ' in comma-decimal form before it is passed to FormatDecimal with 2
                            ' places, e.g. "1234.56" becomes "1234,56".
                            Dim temp1 = New RPPSBusiness().VerificaRemuneracaoMensal(item.Ano, item.Mes, item.Movimento, item2.CodigoSegurado)
                            temp1 = Replace(temp1, ".", ",")
                            ' temp supplies the six amounts copied below on both branches.
                            Dim temp = New RPPSBusiness().VerificaValoresMensal(item.Ano, item.Mes, item.Movimento, item2.CodigoSegurado)


                            ' Validity depends only on the keys of the row and of the movement.
                            ' The amounts fetched into temp1 and temp are copied into both kinds
                            ' of row but are not tested.
                            If item2.CodigoSegurado = 0 OrElse item2.Exercicio = 0 OrElse item2.Mes = 0 OrElse item.TipoCalculo = "" OrElse item.ID = "" Then
                                ' Invalid contribution rows still carry every amount, so the
                                ' report can show what was computed for the person.
                                _ContribuicaoRPPS1.Contribuicao = "contribuicao"
                                _ContribuicaoRPPS1.CodigoSegurado = item2.CodigoSegurado
                                ' Invalid rows carry Nome for the report and no CNPJEntidade;
                                ' Pendente rows carry CNPJEntidade and no Nome.
                                _ContribuicaoRPPS1.Nome = item2.Nome
                                ' CPF is read with Length without a Nothing test on both
                                ' contribution branches, so every row returned must have a CPF.
                                If item2.CPF.Length < 11 Then
                                    _ContribuicaoRPPS1.CPF = item2.CPF.PadLeft(11, "0")
                                Else
                                    _ContribuicaoRPPS1.CPF = item2.CPF
                                End If
                                _ContribuicaoRPPS1.DataNascimento = item2.DataNascimento
                                _ContribuicaoRPPS1.CodigoCargo = item2.CodigoCargo
                                _ContribuicaoRPPS1.DataPosseCargo = item2.DataPosseCargo
                                _ContribuicaoRPPS1.Exercicio = item2.Exercicio
                                _ContribuicaoRPPS1.Mes = item2.Mes
                                ' Origem is "1" on every contribution row, and
                                ' CodigoIndentificador carries the movement ID.
                                _ContribuicaoRPPS1.Origem = "1"
                                ' TipoCalculo comes from the movement, so every row of one
                                ' movement carries the same type, such as 10 or 40.
                                _ContribuicaoRPPS1.TipoCalculo = item.TipoCalculo
                                _ContribuicaoRPPS1.CodigoIndentificador = item.ID
                                'Formatação 
                                _ContribuicaoRPPS1.Remuneracao = FormatDecimal(temp1, 2)
                                ' All six amounts pass through FormatDecimal with 2 places, in the
                                ' same way on invalid and Pendente rows.
                                _ContribuicaoRPPS1.BasePatronal = FormatDecimal(temp.BasePatronal, 2)
                                _ContribuicaoRPPS1.ValorPatronal = FormatDecimal(temp.ValorPatronal, 2)
                                _ContribuicaoRPPS1.TaxaAdministrativa = FormatDecimal(temp.TaxaAdministrativa, 2)
                                _ContribuicaoRPPS1.ContribuicaoAdicional = FormatDecimal(temp.ContribuicaoAdicional, 2)
                                _ContribuicaoRPPS1.BaseFuncional = FormatDecimal(temp.BaseFuncional, 2)
                                _ContribuicaoRPPS1.ValorFuncional = FormatDecimal(temp.ValorFuncional, 2)

                                _ContribuicaoRPPS1.Status = EnumHelper.Status.Invalido
                                _ContribuicaoRPPS1.StatusDescricao = Status.Invalido.ToString

                                ' Invalid rows are kept in the same list as Pendente rows, and
                                ' only the final count tells them apart.
                                ContribuicoesRPPSList.Add(_ContribuicaoRPPS1)
                                _ContribuicaoRPPS1 = New ContribuicoesRPPS
                            Else

                                ' Pendente contribution rows carry the same fields as invalid
                                ' ones, except that CNPJEntidade replaces Nome.
                                _ContribuicaoRPPS1.Contribuicao = "contribuicao"
                                _ContribuicaoRPPS1.CodigoSegurado = item2.CodigoSegurado
                                If item2.CPF.Length < 11 Then
                                    _ContribuicaoRPPS1.CPF = item2.CPF.PadLeft(11, "0")
                                Else
                                    _ContribuicaoRPPS1.CPF = item2.CPF
                                End If
                                _ContribuicaoRPPS1.DataNascimento = item2.DataNascimento
                                _ContribuicaoRPPS1.CNPJEntidade = item2.CNPJEntidade
                                _ContribuicaoRPPS1.CodigoCargo = item2.CodigoCargo
                                _ContribuicaoRPPS1.DataPosseCargo = item2.DataPosseCargo
                                _ContribuicaoRPPS1.Exercicio = item2.Exercicio
                                _ContribuicaoRPPS1.Mes = item2.Mes
                                _ContribuicaoRPPS1.Origem = "1"
                                _ContribuicaoRPPS1.TipoCalculo = item.TipoCalculo
                                _ContribuicaoRPPS1.CodigoIndentificador = item.ID
                                'Formatação 
                                _ContribuicaoRPPS1.Remuneracao = FormatDecimal(temp1, 2)
                                _ContribuicaoRPPS1.BasePatronal = FormatDecimal(temp.BasePatronal, 2)
                                _ContribuicaoRPPS1.ValorPatronal = FormatDecimal(temp.ValorPatronal, 2)
                                _ContribuicaoRPPS1.TaxaAdministrativa = FormatDecimal(temp.TaxaAdministrativa, 2)
                                _ContribuicaoRPPS1.ContribuicaoAdicional = FormatDecimal(temp.ContribuicaoAdicional, 2)
                                _ContribuicaoRPPS1.BaseFuncional = FormatDecimal(temp.BaseFuncional, 2)
                                _ContribuicaoRPPS1.ValorFuncional = FormatDecimal(temp.ValorFuncional, 2)
                                _ContribuicaoRPPS1.Status = EnumHelper.Status.Pendente
                                _ContribuicaoRPPS1.StatusDescricao = Status.Pendente.ToString

                                ContribuicoesRPPSList.Add(_ContribuicaoRPPS1)
                                _ContribuicaoRPPS1 = New ContribuicoesRPPS

                            End If
                        Next


                    ElseIf item.TipoCalculo = 22 Or item.TipoCalculo = 21 Or item.TipoCalculo = 20 Then
                        ' Thirteenth-salary movements use their own remuneration and amount
                        ' queries but build rows with the same validity rule.
                        TextoLabel.Text = "Contribuições Tipo de Calculo = " & item.TipoCalculo & " Décimo Terceiro  Ano = " & item.Ano & "  Mês = " & item.Mes & "  Movimento = " & item.Movimento & ""
                        ' Contribuicoes13 is keyed by Ano, Mes and Movimento, as the monthly query
                        ' is.
                        _ContribuicoesRPPS = New RPPSBusiness().Contribuicoes13(item.Ano, item.Mes, item.Movimento)

                        ProgressBarControl1.EditValue = 0
                        ProgressBarControl1.Properties.Maximum = _ContribuicoesRPPS.Count

                        For Each item2 In _ContribuicoesRPPS
                            Application.DoEvents()
                            ProgressBarControl1.EditValue += 1

                            Dim _ContribuicaoRPPS1 As New ContribuicoesRPPS

                            ' The thirteenth-salary branch has its own remuneration lookup. Its
                            ' "." to "," replacement works the same way as the monthly one.
                            Dim temp1 = New RPPSBusiness().VerificaRemuneracao13(item.Ano, item.Mes, item.Movimento, item2.CodigoSegurado)
                            temp1 = Replace(temp1, ".", ",")
                            Dim temp = New RPPSBusiness().VerificaValores13(item.Ano, item.Mes, item.Movimento, item2.CodigoSegurado)

                            ' The validity test here is the same expression as in the monthly
                            ' branch.
                            If item2.CodigoSegurado = 0 OrElse item2.Exercicio = 0 OrElse item2.Mes = 0 OrElse item.TipoCalculo = "" OrElse item.ID = "" Then
                                _ContribuicaoRPPS1.Contribuicao = "contribuicao"
                                _ContribuicaoRPPS1.CodigoSegurado = item2.CodigoSegurado
                                If item2.CPF.Length < 11 Then
                                    _ContribuicaoRPPS1.CPF = item2.CPF.PadLeft(11, "0")
                                Else
                                    _ContribuicaoRPPS1.CPF = item2.CPF
                                End If
                                _ContribuicaoRPPS1.DataNascimento = item2.DataNascimento
                                _ContribuicaoRPPS1.Nome = item2.Nome
                                _ContribuicaoRPPS1.CodigoCargo = item2.CodigoCargo
                                _ContribuicaoRPPS1.DataPosseCargo = item2.DataPosseCargo
                                _ContribuicaoRPPS1.Exercicio = item2.Exercicio
                                _ContribuicaoRPPS1.Mes = item2.Mes
                                _ContribuicaoRPPS1.Origem = "1"
                                _ContribuicaoRPPS1.TipoCalculo = item.TipoCalculo
                                _ContribuicaoRPPS1.CodigoIndentificador = item.ID
                                'Formatação 
                                _ContribuicaoRPPS1.Remuneracao = FormatDecimal(temp1, 2)
                                _ContribuicaoRPPS1.BasePatronal = FormatDecimal(temp.BasePatronal, 2)
                                _ContribuicaoRPPS1.ValorPatronal = FormatDecimal(temp.ValorPatronal, 2)
                                _ContribuicaoRPPS1.TaxaAdministrativa = FormatDecimal(temp.TaxaAdministrativa, 2)
                                _ContribuicaoRPPS1.ContribuicaoAdicional = FormatDecimal(temp.ContribuicaoAdicional, 2)
                                _ContribuicaoRPPS1.BaseFuncional = FormatDecimal(temp.BaseFuncional, 2)
                                _ContribuicaoRPPS1.ValorFuncional = FormatDecimal(temp.ValorFuncional, 2)

                                _ContribuicaoRPPS1.Status = EnumHelper.Status.Invalido
                                _ContribuicaoRPPS1.StatusDescricao = Status.Invalido.ToString

                                ContribuicoesRPPSList.Add(_ContribuicaoRPPS1)
                                _ContribuicaoRPPS1 = New ContribuicoesRPPS
                            Else
                                _ContribuicaoRPPS1.Contribuicao = "contribuicao"
                                _ContribuicaoRPPS1.CodigoSegurado = item2.CodigoSegurado
                                If item2.CPF.Length < 11 Then
                                    _ContribuicaoRPPS1.CPF = item2.CPF.PadLeft(11, "0")
                                Else
                                    _ContribuicaoRPPS1.CPF = item2.CPF
                                End If
                                _ContribuicaoRPPS1.DataNascimento = item2.DataNascimento
                                _ContribuicaoRPPS1.CNPJEntidade = item2.CNPJEntidade
                                _ContribuicaoRPPS1.CodigoCargo = item2.CodigoCargo
                                _ContribuicaoRPPS1.DataPosseCargo = item2.DataPosseCargo
                                _ContribuicaoRPPS1.Exercicio = item2.Exercicio
                                _ContribuicaoRPPS1.Mes = item2.Mes
                                _ContribuicaoRPPS1.Origem = "1"
                                _ContribuicaoRPPS1.TipoCalculo = item.TipoCalculo
                                _ContribuicaoRPPS1.CodigoIndentificador = item.ID
                                'Formatação 
                                _ContribuicaoRPPS1.Remuneracao = FormatDecimal(temp1, 2)
                                _ContribuicaoRPPS1.BasePatronal = FormatDecimal(temp.BasePatronal, 2)
                                _ContribuicaoRPPS1.ValorPatronal = FormatDecimal(temp.ValorPatronal, 2)
                                _ContribuicaoRPPS1.TaxaAdministrativa = FormatDecimal(temp.TaxaAdministrativa, 2)
                                _ContribuicaoRPPS1.ContribuicaoAdicional = FormatDecimal(temp.ContribuicaoAdicional, 2)
                                _ContribuicaoRPPS1.BaseFuncional = FormatDecimal(temp.BaseFuncional, 2)
                                _ContribuicaoRPPS1.ValorFuncional = FormatDecimal(temp.ValorFuncional, 2)
                                _ContribuicaoRPPS1.Status = EnumHelper.Status.Pendente
                                _ContribuicaoRPPS1.StatusDescricao = Status.Pendente.ToString

                                ContribuicoesRPPSList.Add(_ContribuicaoRPPS1)
                                _ContribuicaoRPPS1 = New ContribuicoesRPPS

                            End If
                        Next


                    ElseIf item.TipoCalculo = 30 Or item.TipoCalculo = 31 Then
                        ' Termination movements can add a second row per person; see the
                        ' thirteenth-salary block at the end of this loop.
                        TextoLabel.Text = "Contribuições Tipo de Calculo = " & item.TipoCalculo & " Rescisão  Ano = " & item.Ano & "  Mês = " & item.Mes & "  Movimento = " & item.Movimento & ""
                        ' ContribuicoesRescisao is keyed by Ano, Mes and Movimento, like the other
                        ' two contribution queries.
                        _ContribuicoesRPPS = New RPPSBusiness().ContribuicoesRescisao(item.Ano, item.Mes, item.Movimento)

                        ProgressBarControl1.EditValue = 0
                        ProgressBarControl1.Properties.Maximum = _ContribuicoesRPPS.Count

                        For Each item2 In _ContribuicoesRPPS
                            Application.DoEvents()
                            ProgressBarControl1.EditValue += 1

                            Dim _ContribuicaoRPPS1 As New ContribuicoesRPPS

                            ' The termination remuneration goes through the same "." to ","
                            ' replacement before formatting.
                            Dim temp1 = New RPPSBusiness().VerificaRemuneracaoRescisao(item.Ano, item.Mes, item.Movimento, item2.CodigoSegurado)
                            temp1 = Replace(temp1, ".", ",")
                            ' temp here also carries the values ending in 13, which decide whether
                            ' a second row is added for the person.
                            Dim temp = New RPPSBusiness().VerificaValoresRescisao(item.Ano, item.Mes, item.Movimento, item2.CodigoSegurado)

                            ' The validity test for the first termination row matches the monthly
                            ' and thirteenth-salary branches.
                            If item2.CodigoSegurado = 0 OrElse item2.Exercicio = 0 OrElse item2.Mes = 0 OrElse item.TipoCalculo = "" OrElse item.ID = "" Then
                                _ContribuicaoRPPS1.Contribuicao = "contribuicao"
                                _ContribuicaoRPPS1.CodigoSegurado = item2.CodigoSegurado
                                If item2.CPF.Length < 11 Then
                                    _ContribuicaoRPPS1.CPF = item2.CPF.PadLeft(11, "0")
                                Else
                                    _ContribuicaoRPPS1.CPF = item2.CPF
                                End If
                                _ContribuicaoRPPS1.DataNascimento = item2.DataNascimento
                                _ContribuicaoRPPS1.Nome = item2.Nome
                                _ContribuicaoRPPS1.CodigoCargo = item2.CodigoCargo
                                _ContribuicaoRPPS1.DataPosseCargo = item2.DataPosseCargo
                                _ContribuicaoRPPS1.Exercicio = item2.Exercicio
                                _ContribuicaoRPPS1.Mes = item2.Mes
                                _ContribuicaoRPPS1.Origem = "1"
                                _ContribuicaoRPPS1.TipoCalculo = item.TipoCalculo
                                _ContribuicaoRPPS1.CodigoIndentificador = item.ID
                                'Formatação 
                                _ContribuicaoRPPS1.Remuneracao = FormatDecimal(temp1, 2)
                                _ContribuicaoRPPS1.BasePatronal = FormatDecimal(temp.BasePatronal, 2)
                                _ContribuicaoRPPS1.ValorPatronal = FormatDecimal(temp.ValorPatronal, 2)
                                _ContribuicaoRPPS1.TaxaAdministrativa = FormatDecimal(temp.TaxaAdministrativa, 2)
                                _ContribuicaoRPPS1.ContribuicaoAdicional = FormatDecimal(temp.ContribuicaoAdicional, 2)
                                _ContribuicaoRPPS1.BaseFuncional = FormatDecimal(temp.BaseFuncional, 2)
                                _ContribuicaoRPPS1.ValorFuncional = FormatDecimal(temp.ValorFuncional, 2)
                                _ContribuicaoRPPS1.Status = EnumHelper.Status.Invalido
                                _ContribuicaoRPPS1.StatusDescricao = Status.Invalido.ToString

                                ContribuicoesRPPSList.Add(_ContribuicaoRPPS1)
                                ' This fresh object is the one the thirteenth-salary block below
                                ' fills. Without it that block would overwrite the invalid row
                                ' just added.
                                _ContribuicaoRPPS1 = New ContribuicoesRPPS
                            Else
                                _ContribuicaoRPPS1.Contribuicao = "contribuicao"
                                _ContribuicaoRPPS1.CodigoSegurado = item2.CodigoSegurado
                                If item2.CPF.Length < 11 Then
                                    _ContribuicaoRPPS1.CPF = item2.CPF.PadLeft(11, "0")
                                Else
                                    _ContribuicaoRPPS1.CPF = item2.CPF
                                End If
                                _ContribuicaoRPPS1.DataNascimento = item2.DataNascimento
                                _ContribuicaoRPPS1.CNPJEntidade = item2.CNPJEntidade
                                _ContribuicaoRPPS1.CodigoCargo = item2.CodigoCargo
                                _ContribuicaoRPPS1.DataPosseCargo = item2.DataPosseCargo
                                _ContribuicaoRPPS1.Exercicio = item2.Exercicio
                                _ContribuicaoRPPS1.Mes = item2.Mes
                                _ContribuicaoRPPS1.Origem = "1"
                                _ContribuicaoRPPS1.TipoCalculo = item.TipoCalculo
                                _ContribuicaoRPPS1.CodigoIndentificador = item.ID
                                'Formatação 
                                _ContribuicaoRPPS1.Remuneracao = FormatDecimal(temp1, 2)
                                _ContribuicaoRPPS1.BasePatronal = FormatDecimal(temp.BasePatronal, 2)
                                _ContribuicaoRPPS1.ValorPatronal = FormatDecimal(temp.ValorPatronal, 2)
                                _ContribuicaoRPPS1.TaxaAdministrativa = FormatDecimal(temp.TaxaAdministrativa, 2)
                                _ContribuicaoRPPS1.ContribuicaoAdicional = FormatDecimal(temp.ContribuicaoAdicional, 2)
                                _ContribuicaoRPPS1.BaseFuncional = FormatDecimal(temp.BaseFuncional, 2)
                                _ContribuicaoRPPS1.ValorFuncional = FormatDecimal(temp.ValorFuncional, 2)
                                _ContribuicaoRPPS1.Status = EnumHelper.Status.Pendente
                                _ContribuicaoRPPS1.StatusDescricao = Status.Pendente.ToString

                                ContribuicoesRPPSList.Add(_ContribuicaoRPPS1)
                                ' This fresh object is the one the thirteenth-salary block below
                                ' fills. Without it that block would overwrite the row just added.
                                _ContribuicaoRPPS1 = New ContribuicoesRPPS

                            End If

                            ' A termination movement can also carry thirteenth-salary amounts.
                            ' When either 13 base is above 0, a second row is added for the same
                            ' person with TipoCalculo 23 and the values ending in 13. It is always
                            ' marked Pendente, whatever status the first row got. It fills
                            ' _ContribuicaoRPPS1 again and depends on the New ContribuicoesRPPS
                            ' assigned right after each Add above. Without that reset these
                            ' assignments would change the row already in the list.
                            If temp.BasePatronal13 > 0 Or temp.BaseFuncional13 > 0 Then
                                ' For example, a termination with BasePatronal13 100 and
                                ' BaseFuncional13 0 still adds the second row, because Or needs
                                ' only one base above 0. With both at 0, only the first row is
                                ' added.
                                _ContribuicaoRPPS1.Contribuicao = "contribuicao"
                                _ContribuicaoRPPS1.CodigoSegurado = item2.CodigoSegurado
                                If item2.CPF.Length < 11 Then
                                    _ContribuicaoRPPS1.CPF = item2.CPF.PadLeft(11, "0")
                                Else
                                    _ContribuicaoRPPS1.CPF = item2.CPF
                                End If
                                _ContribuicaoRPPS1.DataNascimento = item2.DataNascimento
                                ' The second row always carries CNPJEntidade and no Nome, as a
                                ' Pendente row does.
                                _ContribuicaoRPPS1.CNPJEntidade = item2.CNPJEntidade
                                _ContribuicaoRPPS1.CodigoCargo = item2.CodigoCargo
                                _ContribuicaoRPPS1.DataPosseCargo = item2.DataPosseCargo
                                _ContribuicaoRPPS1.Exercicio = item2.Exercicio
                                _ContribuicaoRPPS1.Mes = item2.Mes
                                _ContribuicaoRPPS1.Origem = "1"
                                ' The fixed type 23 sets the second row apart from the first,
                                ' which carries the movement's own type, 30 or 31.
                                _ContribuicaoRPPS1.TipoCalculo = 23
                                _ContribuicaoRPPS1.CodigoIndentificador = item.ID
                                'Formatação 
                                _ContribuicaoRPPS1.Remuneracao = FormatDecimal(temp.BasePatronal13, 2)
                                ' Remuneracao on this row is filled from BasePatronal13, the same
                                ' value as BasePatronal, and not from a separate remuneration
                                ' lookup.
                                _ContribuicaoRPPS1.BasePatronal = FormatDecimal(temp.BasePatronal13, 2)
                                _ContribuicaoRPPS1.ValorPatronal = FormatDecimal(temp.ValorPatronal13, 2)
                                _ContribuicaoRPPS1.TaxaAdministrativa = FormatDecimal(temp.TaxaAdministrativa13, 2)
                                _ContribuicaoRPPS1.ContribuicaoAdicional = FormatDecimal(temp.ContribuicaoAdicional13, 2)
                                _ContribuicaoRPPS1.BaseFuncional = FormatDecimal(temp.BaseFuncional13, 2)
                                _ContribuicaoRPPS1.ValorFuncional = FormatDecimal(temp.ValorFuncional13, 2)
                                _ContribuicaoRPPS1.Status = EnumHelper.Status.Pendente
                                _ContribuicaoRPPS1.StatusDescricao = Status.Pendente.ToString

                                ' The second row is appended right after the person's first row,
                                ' so the two stay next to each other in the list.
                                ContribuicoesRPPSList.Add(_ContribuicaoRPPS1)
                                _ContribuicaoRPPS1 = New ContribuicoesRPPS
                            End If

                        Next

                    End If

                Next


                ' Counting happens only when there were movements, so a period with none leaves
                ' this stage silent.
                For Each item In ContribuicoesRPPSList
                    ' All movements' rows are counted together, so a single invalid row in any
                    ' movement marks the whole stage invalid.
                    If item.Status = EnumHelper.Status.Invalido Then
                        contribuicaoInvalido = contribuicaoInvalido + 1
                    End If
                Next

                ' The image is set only when there were movements; otherwise the image from before
                ' the click stays.
                If contribuicaoInvalido = 0 Then
                    contribuicoesCheckBox.Image = My.Resources.ok
                ElseIf contribuicaoInvalido > 0 Then
                    contribuicoesCheckBox.Image = My.Resources.cancelarButton
                End If

                ' The abort works like the other stages: restore the form, offer the report, clear
                ' the list and stop.
                If contribuicaoInvalido > 0 Then
                    ' The contribution abort restores the form before the question, like the other
                    ' stages.
                    Me.Cursor = Cursors.Arrow
                    principalFrame.Visible = False
                    gerarButton.Enabled = True
                    Application.DoEvents()

                    If MsgBox("Foram encontrados " & contribuicaoInvalido & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?",
                           MsgBoxStyle.YesNo) = Windows.Forms.DialogResult.Yes Then
                        Dim report As New StiReport()
                        Dim objFirma As Firma = New FirmaBusiness().GetFirma

                        ' Invalid contributions are reported with their own template under the
                        ' name "Contribuicoes".
                        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ContribuicoesRPPS.mrt")
                        report.Dictionary.Databases.Clear()

                        report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario

                        report.RegData("Firma", objFirma)
                        report.RegData("Contribuicoes", (From x In ContribuicoesRPPSList
                                                         Where x.Status = EnumHelper.Status.Invalido).ToList)

                        report.Compile()
                        report.Show()
                    End If

                    If contribuicaoInvalido > 0 Then
                        ' Any invalid contribution ends the click before the composition and
                        ' deduction stages.
                        ContribuicoesRPPSList.Clear()
                        Limpar()
                        Exit Sub
                    End If
                End If
            End If
        End If

        'Composicao das Contribuições
        If ComposicaoContribuicoesCheckBox.Checked Then

            ' composicaocontribuicaoInvalido is local and covers rows of every movement.
            Dim composicaocontribuicaoInvalido As Integer
            ' The composition list is cleared once, so rows from every movement accumulate in it.
            ComposicaoContribuicoesRPPSList.Clear()

            Dim _ComposicaoContribuicoesRPPS As New List(Of ComposicaoContribuicoesRPPS)

            Dim mesInicio As Integer = mesInicioTextBox.Text
            Dim anoInicio As Integer = anoInicioTextBox.Text
            Dim mesFinal As Integer = mesFinalTextBox.Text
            Dim anoFinal As Integer = anoFinalTextBox.Text

            Dim inicio As String = anoInicio & "-" & Format(mesInicio, "00") & "-" & "01"
            Dim final As String = anoFinal & "-" & Format(mesFinal, "00") & "-" & "28"

            ' The composition stage reads the movements again with the same period instead of
            ' sharing the list from the contribution stage.
            Dim movimentos As List(Of Movimento) = New RPPSBusiness().VerificaMovimento(inicio, final)
            ' The outer bar counts movements here too; its Maximum is the number of movements.
            arquivoProgressBar.EditValue = 0
            arquivoProgressBar.Properties.Maximum = movimentos.Count

            If movimentos.Count > 0 Then
                For Each item In movimentos

                    ' The same three groups of TipoCalculo route to the monthly, thirteenth-salary
                    ' and termination composition queries. Any other type adds no rows.
                    If item.TipoCalculo = 10 Or item.TipoCalculo = 11 Or item.TipoCalculo = 12 Or item.TipoCalculo = 40 Then
                        TextoLabel.Text = "Composição das Contribuições Tipo de Calculo = " & item.TipoCalculo & " Mensal  Ano = " & item.Ano & "  Mês = " & item.Mes & "  Movimento = " & item.Movimento & ""
                        ' ComposicaoContribuicaoMensal returns one row per event for each person
                        ' in the movement.
                        _ComposicaoContribuicoesRPPS = New RPPSBusiness().ComposicaoContribuicaoMensal(item.Ano, item.Mes, item.Movimento)

                        ProgressBarControl1.EditValue = 0
                        ' ProgressBarControl1 is reset for each movement and counts that
                        ' movement's event rows.
                        ProgressBarControl1.Properties.Maximum = _ComposicaoContribuicoesRPPS.Count

                        For Each item2 In _ComposicaoContribuicoesRPPS
                            Application.DoEvents()
                            ProgressBarControl1.EditValue += 1


                            ' A new ComposicaoContribuicoesRPPS per event row keeps each appended
                            ' row separate.
                            Dim _ComposicaoContribuicaoRPPS1 As New ComposicaoContribuicoesRPPS

                            Dim temp = New RPPSBusiness().VerificaValoresMensal(item.Ano, item.Mes, item.Movimento, item2.CodigoVinculo)

                            ' A composition row is invalid when any key is empty or zero, and also
                            ' when Valor is 0. A single zero-valued event therefore stops the
                            ' whole run.
                            If item2.CodigoVinculo = 0 OrElse item2.CNPJEntidade = "" OrElse item2.Exercicio = 0 OrElse item2.Mes = 0 OrElse item2.Evento = "" OrElse item2.DescricaoEvento = "" OrElse item2.Valor = 0 Then
                                _ComposicaoContribuicaoRPPS1.ComposicaoContribuicoes = "composicaocontribuicao"
                                _ComposicaoContribuicaoRPPS1.CodigoVinculo = item2.CodigoVinculo
                                If item2.CPF.Length < 11 Then
                                    _ComposicaoContribuicaoRPPS1.CPF = item2.CPF.PadLeft(11, "0")
                                Else
                                    _ComposicaoContribuicaoRPPS1.CPF = item2.CPF
                                End If
                                _ComposicaoContribuicaoRPPS1.DataNascimento = item2.DataNascimento
                                ' Invalid composition rows carry Nome for the report and no
                                ' CNPJEntidade; Pendente rows carry CNPJEntidade and no Nome.
                                _ComposicaoContribuicaoRPPS1.Nome = item2.Nome
                                _ComposicaoContribuicaoRPPS1.CodigoCargo = item2.CodigoCargo
                                _ComposicaoContribuicaoRPPS1.DataPosseCargo = item2.DataPosseCargo
                                _ComposicaoContribuicaoRPPS1.Exercicio = item2.Exercicio
                                _ComposicaoContribuicaoRPPS1.Origem = "1"
                                _ComposicaoContribuicaoRPPS1.TipoCalculo = item.TipoCalculo
                                _ComposicaoContribuicaoRPPS1.CodigoIndentificador = item.ID
                                ' Mes and Exercicio come from the row, while TipoCalculo and
                                ' CodigoIndentificador come from the movement.
                                _ComposicaoContribuicaoRPPS1.Mes = item2.Mes
                                _ComposicaoContribuicaoRPPS1.Evento = item2.Evento
                                _ComposicaoContribuicaoRPPS1.DescricaoEvento = item2.DescricaoEvento
                                ' Evento is compared as a number: codes below 500 give TipoRubrica
                                ' 1 and codes of 500 or above give 2. For example 499 gives 1 and
                                ' 500 gives 2. The event code must therefore convert to a number.
                                If _ComposicaoContribuicaoRPPS1.Evento < 500 Then
                                    _ComposicaoContribuicaoRPPS1.TipoRubrica = 1
                                ElseIf _ComposicaoContribuicaoRPPS1.Evento >= 500 Then
                                    _ComposicaoContribuicaoRPPS1.TipoRubrica = 2
                                End If

                                _ComposicaoContribuicaoRPPS1.RPPS = item2.RPPS
                                ' Invalid monthly rows keep Referencia exactly as returned; only
                                ' Pendente rows are normalized.
                                _ComposicaoContribuicaoRPPS1.Referencia = item2.Referencia
                                ' Valor passes through FormatDecimal with 2 places on every
                                ' composition row, whichever branch and movement type it comes
                                ' from.
                                _ComposicaoContribuicaoRPPS1.Valor = FormatDecimal(item2.Valor, 2)

                                _ComposicaoContribuicaoRPPS1.Status = EnumHelper.Status.Invalido
                                _ComposicaoContribuicaoRPPS1.StatusDescricao = Status.Invalido.ToString

                                ' Invalid event rows are appended to the same list as valid ones.
                                ComposicaoContribuicoesRPPSList.Add(_ComposicaoContribuicaoRPPS1)
                                _ComposicaoContribuicaoRPPS1 = New ComposicaoContribuicoesRPPS

                            Else

                                ' Pendente composition rows follow the same field order as invalid
                                ' ones, with CNPJEntidade in place of Nome.
                                _ComposicaoContribuicaoRPPS1.ComposicaoContribuicoes = "composicaocontribuicao"
                                _ComposicaoContribuicaoRPPS1.CodigoVinculo = item2.CodigoVinculo
                                If item2.CPF.Length < 11 Then
                                    _ComposicaoContribuicaoRPPS1.CPF = item2.CPF.PadLeft(11, "0")
                                Else
                                    _ComposicaoContribuicaoRPPS1.CPF = item2.CPF
                                End If
                                _ComposicaoContribuicaoRPPS1.DataNascimento = item2.DataNascimento
                                _ComposicaoContribuicaoRPPS1.CNPJEntidade = item2.CNPJEntidade
                                _ComposicaoContribuicaoRPPS1.CodigoCargo = item2.CodigoCargo
                                _ComposicaoContribuicaoRPPS1.DataPosseCargo = item2.DataPosseCargo
                                _ComposicaoContribuicaoRPPS1.Exercicio = item2.Exercicio
                                _ComposicaoContribuicaoRPPS1.Origem = "1"
                                _ComposicaoContribuicaoRPPS1.TipoCalculo = item.TipoCalculo
                                _ComposicaoContribuicaoRPPS1.CodigoIndentificador = item.ID
                                _ComposicaoContribuicaoRPPS1.Mes = item2.Mes
                                _ComposicaoContribuicaoRPPS1.Evento = item2.Evento
                                _ComposicaoContribuicaoRPPS1.DescricaoEvento = item2.DescricaoEvento
                                ' Same split on the event code: below 500 gives TipoRubrica 1,
                                ' otherwise 2.
                                If _ComposicaoContribuicaoRPPS1.Evento < 500 Then
                                    _ComposicaoContribuicaoRPPS1.TipoRubrica = 1
                                ElseIf _ComposicaoContribuicaoRPPS1.Evento >= 500 Then
                                    _ComposicaoContribuicaoRPPS1.TipoRubrica = 2
                                End If

                                _ComposicaoContribuicaoRPPS1.RPPS = item2.RPPS
                                ' Zero references ("0,0000", "0" or Nothing) become an empty
                                ' value. Otherwise the text is split on the comma and the part
                                ' after it is read with CInt. A zero fraction keeps only the
                                ' integer part; any other fraction keeps the full text. For
                                ' example "30,0000" gives "30", "12,5000" stays "12,5000" and
                                ' "0,00" gives "0". A non-zero reference with no comma has no
                                ' second element after Split, so the text must contain a comma.
                                If item2.Referencia = "0,0000" Or item2.Referencia = "0" Or item2.Referencia Is Nothing Then
                                    ' vbNullString is Nothing, so a zero or missing reference is
                                    ' written as Nothing rather than as an empty string.
                                    _ComposicaoContribuicaoRPPS1.Referencia = vbNullString
                                Else
                                    Dim temp1() As String
                                    Dim temp2 As String
                                    ' Split on "," puts the integer part at index 0 and the
                                    ' fraction at index 1. For example, "30,0000" gives "30" and
                                    ' "0000".
                                    temp1 = Split(item2.Referencia, ",")
                                    ' CInt turns "0000" into 0 and "5000" into 5000, and assigning
                                    ' to the String temp2 turns those into the text "0" and "5000"
                                    ' for the comparison below.
                                    temp2 = CInt(temp1(1))
                                    If temp2 <> "0" Then
                                        _ComposicaoContribuicaoRPPS1.Referencia = item2.Referencia
                                    Else
                                        _ComposicaoContribuicaoRPPS1.Referencia = temp1(0)
                                    End If
                                End If
                                _ComposicaoContribuicaoRPPS1.Valor = FormatDecimal(item2.Valor, 2)
                                ' Pendente event rows get TipoRubrica, RPPS, the normalized
                                ' Referencia and the formatted Valor.
                                _ComposicaoContribuicaoRPPS1.Status = EnumHelper.Status.Pendente
                                _ComposicaoContribuicaoRPPS1.StatusDescricao = Status.Pendente.ToString

                                ComposicaoContribuicoesRPPSList.Add(_ComposicaoContribuicaoRPPS1)
                                _ComposicaoContribuicaoRPPS1 = New ComposicaoContribuicoesRPPS
                            End If
                        Next

                    ElseIf item.TipoCalculo = 22 Or item.TipoCalculo = 21 Or item.TipoCalculo = 20 Then
                        TextoLabel.Text = "Composição das Contribuições Tipo de Calculo = " & item.TipoCalculo & " Décimo Terceiro  Ano = " & item.Ano & "  Mês = " & item.Mes & "  Movimento = " & item.Movimento & ""
                        ' ComposicaoContribuicao13 is keyed by Ano, Mes and Movimento, like the
                        ' monthly composition query.
                        _ComposicaoContribuicoesRPPS = New RPPSBusiness().ComposicaoContribuicao13(item.Ano, item.Mes, item.Movimento)

                        ProgressBarControl1.EditValue = 0
                        ProgressBarControl1.Properties.Maximum = _ComposicaoContribuicoesRPPS.Count

                        For Each item2 In _ComposicaoContribuicoesRPPS
                            Application.DoEvents()
                            ' The inner bar counts the event rows of this thirteenth-salary
                            ' movement.
                            ProgressBarControl1.EditValue += 1
                            Dim _ComposicaoContribuicaoRPPS1 As New ComposicaoContribuicoesRPPS


                            Dim temp = New RPPSBusiness().VerificaValores13(item.Ano, item.Mes, item.Movimento, item2.CodigoVinculo)

                            ' The thirteenth-salary composition test is the same expression as the
                            ' monthly one, so a zero Valor makes the row invalid here too.
                            If item2.CodigoVinculo = 0 OrElse item2.CNPJEntidade = "" OrElse item2.Exercicio = 0 OrElse item2.Mes = 0 OrElse item2.Evento = "" OrElse item2.DescricaoEvento = "" OrElse item2.Valor = 0 Then
                                _ComposicaoContribuicaoRPPS1.ComposicaoContribuicoes = "composicaocontribuicao"
                                _ComposicaoContribuicaoRPPS1.CodigoVinculo = item2.CodigoVinculo
                                If item2.CPF.Length < 11 Then
                                    _ComposicaoContribuicaoRPPS1.CPF = item2.CPF.PadLeft(11, "0")
                                Else
                                    _ComposicaoContribuicaoRPPS1.CPF = item2.CPF
                                End If
                                _ComposicaoContribuicaoRPPS1.DataNascimento = item2.DataNascimento
                                _ComposicaoContribuicaoRPPS1.Nome = item2.Nome
                                _ComposicaoContribuicaoRPPS1.CodigoCargo = item2.CodigoCargo
                                _ComposicaoContribuicaoRPPS1.DataPosseCargo = item2.DataPosseCargo
                                _ComposicaoContribuicaoRPPS1.Exercicio = item2.Exercicio
                                _ComposicaoContribuicaoRPPS1.Origem = "1"
                                _ComposicaoContribuicaoRPPS1.TipoCalculo = item.TipoCalculo
                                _ComposicaoContribuicaoRPPS1.CodigoIndentificador = item.ID
                                _ComposicaoContribuicaoRPPS1.Mes = item2.Mes
                                _ComposicaoContribuicaoRPPS1.Evento = item2.Evento
                                _ComposicaoContribuicaoRPPS1.DescricaoEvento = item2.DescricaoEvento
                                If _ComposicaoContribuicaoRPPS1.Evento < 500 Then
                                    _ComposicaoContribuicaoRPPS1.TipoRubrica = 1
                                ElseIf _ComposicaoContribuicaoRPPS1.Evento >= 500 Then
                                    _ComposicaoContribuicaoRPPS1.TipoRubrica = 2
                                End If

                                _ComposicaoContribuicaoRPPS1.RPPS = item2.RPPS
                                ' Invalid thirteenth-salary rows keep Referencia as returned, as
                                ' monthly invalid rows do.
                                _ComposicaoContribuicaoRPPS1.Referencia = item2.Referencia
                                _ComposicaoContribuicaoRPPS1.Valor = FormatDecimal(item2.Valor, 2)

                                _ComposicaoContribuicaoRPPS1.Status = EnumHelper.Status.Invalido
                                _ComposicaoContribuicaoRPPS1.StatusDescricao = Status.Invalido.ToString

                                ComposicaoContribuicoesRPPSList.Add(_ComposicaoContribuicaoRPPS1)
                                _ComposicaoContribuicaoRPPS1 = New ComposicaoContribuicoesRPPS
                            Else

                                ' Valid thirteenth-salary rows are built exactly as valid monthly
                                ' ones, including the TipoRubrica split on the event code.
                                _ComposicaoContribuicaoRPPS1.ComposicaoContribuicoes = "composicaocontribuicao"
                                _ComposicaoContribuicaoRPPS1.CodigoVinculo = item2.CodigoVinculo
                                If item2.CPF.Length < 11 Then
                                    _ComposicaoContribuicaoRPPS1.CPF = item2.CPF.PadLeft(11, "0")
                                Else
                                    _ComposicaoContribuicaoRPPS1.CPF = item2.CPF
                                End If
                                _ComposicaoContribuicaoRPPS1.DataNascimento = item2.DataNascimento
                                _ComposicaoContribuicaoRPPS1.CNPJEntidade = item2.CNPJEntidade
                                _ComposicaoContribuicaoRPPS1.CodigoCargo = item2.CodigoCargo
                                _ComposicaoContribuicaoRPPS1.DataPosseCargo = item2.DataPosseCargo
                                _ComposicaoContribuicaoRPPS1.Exercicio = item2.Exercicio
                                _ComposicaoContribuicaoRPPS1.Origem = "1"
                                _ComposicaoContribuicaoRPPS1.TipoCalculo = item.TipoCalculo
                                _ComposicaoContribuicaoRPPS1.CodigoIndentificador = item.ID
                                _ComposicaoContribuicaoRPPS1.Mes = item2.Mes
                                _ComposicaoContribuicaoRPPS1.Evento = item2.Evento
                                _ComposicaoContribuicaoRPPS1.DescricaoEvento = item2.DescricaoEvento
                                If _ComposicaoContribuicaoRPPS1.Evento < 500 Then
                                    _ComposicaoContribuicaoRPPS1.TipoRubrica = 1
                                ElseIf _ComposicaoContribuicaoRPPS1.Evento >= 500 Then
                                    _ComposicaoContribuicaoRPPS1.TipoRubrica = 2
                                End If

                                _ComposicaoContribuicaoRPPS1.RPPS = item2.RPPS
                                ' Same Referencia normalization as in the monthly branch; the text
                                ' must contain a comma unless it is zero.
                                If item2.Referencia = "0,0000" Or item2.Referencia = "0" Or item2.Referencia Is Nothing Then
                                    _ComposicaoContribuicaoRPPS1.Referencia = vbNullString
                                Else
                                    Dim temp1() As String
                                    Dim temp2 As String
                                    temp1 = Split(item2.Referencia, ",")
                                    ' For example, "12,5000" gives temp2 "5000", which is not "0",
                                    ' so the full "12,5000" is kept.
                                    temp2 = CInt(temp1(1))
                                    If temp2 <> "0" Then
                                        _ComposicaoContribuicaoRPPS1.Referencia = item2.Referencia
                                    Else
                                        _ComposicaoContribuicaoRPPS1.Referencia = temp1(0)
                                    End If
                                End If
                                _ComposicaoContribuicaoRPPS1.Valor = FormatDecimal(item2.Valor, 2)
                                _ComposicaoContribuicaoRPPS1.Status = EnumHelper.Status.Pendente
                                _ComposicaoContribuicaoRPPS1.StatusDescricao = Status.Pendente.ToString

                                ComposicaoContribuicoesRPPSList.Add(_ComposicaoContribuicaoRPPS1)
                                _ComposicaoContribuicaoRPPS1 = New ComposicaoContribuicoesRPPS
                            End If
                        Next

                    ElseIf item.TipoCalculo = 30 Or item.TipoCalculo = 31 Then
                        TextoLabel.Text = "Composição das Contribuições Tipo de Calculo = " & item.TipoCalculo & " Rescisão  Ano = " & item.Ano & "  Mês = " & item.Mes & "  Movimento = " & item.Movimento & ""
                        ' ComposicaoContribuicaoRescisao is keyed by Ano, Mes and Movimento, like
                        ' the other composition queries.
                        _ComposicaoContribuicoesRPPS = New RPPSBusiness().ComposicaoContribuicaoRescisao(item.Ano, item.Mes, item.Movimento)

                        ProgressBarControl1.EditValue = 0
                        ProgressBarControl1.Properties.Maximum = _ComposicaoContribuicoesRPPS.Count

                        For Each item2 In _ComposicaoContribuicoesRPPS
                            Application.DoEvents()
                            ' The inner bar counts the event rows of this termination movement.
                            ProgressBarControl1.EditValue += 1
                            Dim _ComposicaoContribuicaoRPPS1 As New ComposicaoContribuicoesRPPS

                            Dim temp = New RPPSBusiness().VerificaValoresRescisao(item.Ano, item.Mes, item.Movimento, item2.CodigoVinculo)


                            ' The termination composition test matches the monthly and
                            ' thirteenth-salary ones.
                            If item2.CodigoVinculo = 0 OrElse item2.CNPJEntidade = "" OrElse item2.Exercicio = 0 OrElse item2.Mes = 0 OrElse item2.Evento = "" OrElse item2.DescricaoEvento = "" OrElse item2.Valor = 0 Then
                                _ComposicaoContribuicaoRPPS1.ComposicaoContribuicoes = "composicaocontribuicao"
                                _ComposicaoContribuicaoRPPS1.CodigoVinculo = item2.CodigoVinculo
                                If item2.CPF.Length < 11 Then
                                    _ComposicaoContribuicaoRPPS1.CPF = item2.CPF.PadLeft(11, "0")
                                Else
                                    _ComposicaoContribuicaoRPPS1.CPF = item2.CPF
                                End If
                                _ComposicaoContribuicaoRPPS1.DataNascimento = item2.DataNascimento
                                _ComposicaoContribuicaoRPPS1.Nome = item2.Nome
                                _ComposicaoContribuicaoRPPS1.CodigoCargo = item2.CodigoCargo
                                _ComposicaoContribuicaoRPPS1.DataPosseCargo = item2.DataPosseCargo
                                _ComposicaoContribuicaoRPPS1.Exercicio = item2.Exercicio
                                _ComposicaoContribuicaoRPPS1.Origem = "1"
                                _ComposicaoContribuicaoRPPS1.TipoCalculo = item.TipoCalculo
                                _ComposicaoContribuicaoRPPS1.CodigoIndentificador = item.ID
                                _ComposicaoContribuicaoRPPS1.Mes = item2.Mes
                                _ComposicaoContribuicaoRPPS1.Evento = item2.Evento
                                _ComposicaoContribuicaoRPPS1.DescricaoEvento = item2.DescricaoEvento
                                ' Invalid termination rows keep the raw Referencia and get no
                                ' TipoRubrica or RPPS, unlike the monthly and thirteenth-salary
                                ' branches.
                                _ComposicaoContribuicaoRPPS1.Referencia = item2.Referencia
                                ' Valor is formatted to 2 places here too, even though TipoRubrica
                                ' and RPPS are left unset on this branch.
                                _ComposicaoContribuicaoRPPS1.Valor = FormatDecimal(item2.Valor, 2)


                                _ComposicaoContribuicaoRPPS1.Status = EnumHelper.Status.Invalido
                                _ComposicaoContribuicaoRPPS1.StatusDescricao = Status.Invalido.ToString

                                ComposicaoContribuicoesRPPSList.Add(_ComposicaoContribuicaoRPPS1)
                                _ComposicaoContribuicaoRPPS1 = New ComposicaoContribuicoesRPPS
                            Else


                                ' Valid termination rows get the same TipoRubrica split and
                                ' Referencia normalization as the other two kinds.
                                _ComposicaoContribuicaoRPPS1.ComposicaoContribuicoes = "composicaocontribuicao"
                                _ComposicaoContribuicaoRPPS1.CodigoVinculo = item2.CodigoVinculo
                                If item2.CPF.Length < 11 Then
                                    _ComposicaoContribuicaoRPPS1.CPF = item2.CPF.PadLeft(11, "0")
                                Else
                                    _ComposicaoContribuicaoRPPS1.CPF = item2.CPF
                                End If
                                _ComposicaoContribuicaoRPPS1.DataNascimento = item2.DataNascimento
                                _ComposicaoContribuicaoRPPS1.CNPJEntidade = item2.CNPJEntidade
                                _ComposicaoContribuicaoRPPS1.CodigoCargo = item2.CodigoCargo
                                _ComposicaoContribuicaoRPPS1.DataPosseCargo = item2.DataPosseCargo
                                _ComposicaoContribuicaoRPPS1.Exercicio = item2.Exercicio
                                _ComposicaoContribuicaoRPPS1.Origem = "1"
                                _ComposicaoContribuicaoRPPS1.TipoCalculo = item.TipoCalculo
                                _ComposicaoContribuicaoRPPS1.CodigoIndentificador = item.ID
                                _ComposicaoContribuicaoRPPS1.Mes = item2.Mes
                                _ComposicaoContribuicaoRPPS1.Evento = item2.Evento
                                _ComposicaoContribuicaoRPPS1.DescricaoEvento = item2.DescricaoEvento
                                If _ComposicaoContribuicaoRPPS1.Evento < 500 Then
                                    _ComposicaoContribuicaoRPPS1.TipoRubrica = 1
                                ElseIf _ComposicaoContribuicaoRPPS1.Evento >= 500 Then
                                    _ComposicaoContribuicaoRPPS1.TipoRubrica = 2
                                End If

                                _ComposicaoContribuicaoRPPS1.RPPS = item2.RPPS
                                ' Same Referencia normalization as in the monthly branch; the text
                                ' must contain a comma unless it is zero.
                                If item2.Referencia = "0,0000" Or item2.Referencia = "0" Or item2.Referencia Is Nothing Then
                                    _ComposicaoContribuicaoRPPS1.Referencia = vbNullString
                                Else
                                    Dim temp1() As String
                                    Dim temp2 As String
                                    temp1 = Split(item2.Referencia, ",")
                                    temp2 = CInt(temp1(1))
                                    If temp2 <> "0" Then
                                        _ComposicaoContribuicaoRPPS1.Referencia = item2.Referencia
                                    Else
                                        ' For example, "8,0000" gives temp2 "0", so only "8" is
                                        ' kept.
                                        _ComposicaoContribuicaoRPPS1.Referencia = temp1(0)
                                    End If

                                End If
                                _ComposicaoContribuicaoRPPS1.Valor = FormatDecimal(item2.Valor, 2)
                                _ComposicaoContribuicaoRPPS1.Status = EnumHelper.Status.Pendente
                                _ComposicaoContribuicaoRPPS1.StatusDescricao = Status.Pendente.ToString

                                ComposicaoContribuicoesRPPSList.Add(_ComposicaoContribuicaoRPPS1)
                                _ComposicaoContribuicaoRPPS1 = New ComposicaoContribuicoesRPPS

                            End If
                        Next
                    End If
                    ' The outer bar advances after each movement's rows are done, not before as in
                    ' the contribution stage.
                    Application.DoEvents()
                    ' The outer bar reaches its Maximum after the last movement, whether or not
                    ' that movement produced any rows.
                    arquivoProgressBar.EditValue += 1
                Next
            End If

            ' The pending image depends on the rows built, not on the movements. Movements that
            ' produce no composition rows also give pending.
            If ComposicaoContribuicoesRPPSList.Count = 0 Then
                ' For example, a period whose only movements have TipoCalculo 50 builds no rows
                ' and therefore shows pending.
                ComposicaoContribuicoesCheckBox.Image = My.Resources.pendencia
            Else

                ' The counter covers every event row of every movement in this click.
                For Each item As ComposicaoContribuicoesRPPS In ComposicaoContribuicoesRPPSList
                    If item.Status = EnumHelper.Status.Invalido Then
                        composicaocontribuicaoInvalido = composicaocontribuicaoInvalido + 1
                    End If
                Next

                ' Exactly one of ok or cancel is set once rows exist.
                If composicaocontribuicaoInvalido = 0 Then
                    ComposicaoContribuicoesCheckBox.Image = My.Resources.ok
                ElseIf composicaocontribuicaoInvalido > 0 Then
                    ComposicaoContribuicoesCheckBox.Image = My.Resources.cancelarButton
                End If

            End If


7:
            ' The composition abort restores the form before the question, as in the other stages.
            If composicaocontribuicaoInvalido > 0 Then
                Me.Cursor = Cursors.Arrow
                principalFrame.Visible = False
                gerarButton.Enabled = True
                Application.DoEvents()

                If MsgBox("Foram encontrados " & composicaocontribuicaoInvalido & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?",
                       MsgBoxStyle.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim report As New StiReport()
                    Dim objFirma As Firma = New FirmaBusiness().GetFirma

                    ' Invalid composition rows use the remuneração template and are registered as
                    ' "Remuneracao".
                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_RemuneracaoRPPS.mrt")
                    report.Dictionary.Databases.Clear()

                    report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario

                    report.RegData("Firma", objFirma)
                    report.RegData("Remuneracao", (From x In ComposicaoContribuicoesRPPSList
                                                   Where x.Status = EnumHelper.Status.Invalido).ToList)

                    report.Compile()
                    report.Show()
                End If

                If composicaocontribuicaoInvalido > 0 Then
                    ' Any invalid composition row ends the click before the deduction stage.
                    ComposicaoContribuicoesRPPSList.Clear()
                    Limpar()
                    Exit Sub
                End If
            End If
        End If

        ' The inner bar is cleared once the contribution stages are done, so it does not show a
        ' stale value.
        ProgressBarControl1.EditValue = 0

        'DeducaoTempoContribuição

        If deducaoTempoContribuicaoCheckBox.Checked Then

            ' deducaotempoInvalido is local to this stage and starts at 0.
            Dim deducaotempoInvalido As Integer
            ' The form-level deduction list is emptied before the two queries run.
            DeducaoTempoContribuicaoRPPSList.Clear()

            Dim _DeducaoTempoContribuicaoAfastamentoSubistitutivoRPPS As New List(Of DeducaoTempoContribuicaoRPPS)
            Dim _DeducaoTempoContribuicaoAfastamentoFaltaRPPS As New List(Of DeducaoTempoContribuicaoRPPS)
            ' deducaoFinal gathers the two query results so that they are validated in one loop.
            Dim deducaoFinal As New List(Of DeducaoTempoContribuicaoRPPS)

            Dim mesInicio As Integer = mesInicioTextBox.Text
            Dim anoInicio As Integer = anoInicioTextBox.Text
            Dim mesFinal As Integer = mesFinalTextBox.Text
            Dim anoFinal As Integer = anoFinalTextBox.Text

            Dim inicio As String = anoInicio & "-" & Format(mesInicio, "00") & "-" & "01"
            Dim final As String = anoFinal & "-" & Format(mesFinal, "00") & "-" & "28"

            ' Two queries feed this stage, both for the same period: substitutive absences and
            ' faltas.
            _DeducaoTempoContribuicaoAfastamentoSubistitutivoRPPS = New RPPSBusiness().DeducaoTempoContribuicaoAfastamento(inicio, final)
            _DeducaoTempoContribuicaoAfastamentoFaltaRPPS = New RPPSBusiness().DeducaoTempoContribuicaoFaltas(inicio, final)

            ' Substitutive absences are listed before faltas, and this order is kept in
            ' DeducaoTempoContribuicaoRPPSList and in the report.
            deducaoFinal.AddRange(_DeducaoTempoContribuicaoAfastamentoSubistitutivoRPPS)
            ' AddRange appends the faltas after all the substitutive absences, keeping each
            ' query's own order.
            deducaoFinal.AddRange(_DeducaoTempoContribuicaoAfastamentoFaltaRPPS)

            arquivoProgressBar.EditValue = 0
            ' The bar is sized to the combined count of both queries.
            arquivoProgressBar.Properties.Maximum = deducaoFinal.Count
            Application.DoEvents()
            ' The bar is stepped once here and then once per row, which makes Count plus one steps
            ' in all.
            arquivoProgressBar.EditValue += 1

            If deducaoFinal.Count = 0 Then
                ' Only when both queries are empty does the stage show pending; an empty result
                ' from one of them alone does not.
                deducaoTempoContribuicaoCheckBox.Image = My.Resources.pendencia
            Else
                ' Every row from both queries goes through the same test.
                For Each item As DeducaoTempoContribuicaoRPPS In deducaoFinal

                    Application.DoEvents()
                    arquivoProgressBar.EditValue += 1
                    ' A new DeducaoTempoContribuicaoRPPS per row keeps each appended row separate.
                    Dim _DeducaoTempoContribuicaoRPPS1 As New DeducaoTempoContribuicaoRPPS

                    ' Validity needs CodigoVinculo, CNPJEntidade, CodigoCargo, DataPosseCargo and
                    ' both deduction type fields. The dates and the CPF are not tested. Invalid
                    ' rows carry Nome for the report but no cargo fields.
                    If item.CodigoVinculo = 0 OrElse item.CNPJEntidade = "" OrElse item.CodigoCargo = 0 OrElse item.DataPosseCargo Is Nothing OrElse item.CodigoTipoDeducao = 0 OrElse item.DescricaoTipoDeducao = "" Then
                        _DeducaoTempoContribuicaoRPPS1.DeducaoTempo = "deducaotempo"
                        _DeducaoTempoContribuicaoRPPS1.CNPJEntidade = item.CNPJEntidade
                        ' CPF is read with Length without a Nothing test on both deduction
                        ' branches, so every row must have a CPF.
                        If item.CPF.Length < 11 Then
                            _DeducaoTempoContribuicaoRPPS1.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _DeducaoTempoContribuicaoRPPS1.CPF = item.CPF
                        End If
                        ' Invalid rows carry Nome for the report but leave CodigoCargo and
                        ' DataPosseCargo unset.
                        _DeducaoTempoContribuicaoRPPS1.Nome = item.Nome
                        _DeducaoTempoContribuicaoRPPS1.DataNascimento = item.DataNascimento
                        _DeducaoTempoContribuicaoRPPS1.CodigoVinculo = item.CodigoVinculo
                        _DeducaoTempoContribuicaoRPPS1.DataInicio = item.DataInicio
                        _DeducaoTempoContribuicaoRPPS1.DataFinal = item.DataFinal


                        ' The day count includes both ends: DataFinal plus one day minus
                        ' DataInicio. For example, 1 March to 10 March gives 10, and an absence
                        ' that starts and ends on the same day gives 1. DataFinal must hold a
                        ' date.
                        Dim dias As Integer = DateDiff(DateInterval.Day, CDate(item.DataInicio), item.DataFinal.AddDays(1))
                        ' Dias is computed by the same expression on both branches. For example,
                        ' 28 February to 1 March 2024 gives 3, because 29 February is counted.
                        _DeducaoTempoContribuicaoRPPS1.Dias = dias
                        _DeducaoTempoContribuicaoRPPS1.CodigoTipoDeducao = item.CodigoTipoDeducao
                        _DeducaoTempoContribuicaoRPPS1.DescricaoTipoDeducao = item.DescricaoTipoDeducao
                        ' TipoDeducaoSIPREV is written empty and all seven time flags are True on
                        ' every row, valid or not.
                        _DeducaoTempoContribuicaoRPPS1.TipoDeducaoSIPREV = ""

                        ' The seven time flags are set the same way on every row; nothing in item
                        ' affects them.
                        _DeducaoTempoContribuicaoRPPS1.TempoContribuicaoGeral = True
                        _DeducaoTempoContribuicaoRPPS1.TempoMagisterio = True
                        _DeducaoTempoContribuicaoRPPS1.TempoEspecial = True
                        _DeducaoTempoContribuicaoRPPS1.TempoDeficiencia = True
                        _DeducaoTempoContribuicaoRPPS1.TempoCargo = True
                        _DeducaoTempoContribuicaoRPPS1.TempoServicoPublico = True
                        _DeducaoTempoContribuicaoRPPS1.TempoCarreira = True

                        ' Invalid deductions get Status 0 and enter the same list as valid ones.
                        _DeducaoTempoContribuicaoRPPS1.Status = EnumHelper.Status.Invalido
                        _DeducaoTempoContribuicaoRPPS1.StatusDescricao = Status.Invalido.ToString

                        DeducaoTempoContribuicaoRPPSList.Add(_DeducaoTempoContribuicaoRPPS1)
                        _DeducaoTempoContribuicaoRPPS1 = New DeducaoTempoContribuicaoRPPS
                    Else
                        _DeducaoTempoContribuicaoRPPS1.DeducaoTempo = "deducaotempo"
                        _DeducaoTempoContribuicaoRPPS1.CNPJEntidade = item.CNPJEntidade
                        If item.CPF.Length < 11 Then
                            _DeducaoTempoContribuicaoRPPS1.CPF = item.CPF.PadLeft(11, "0")
                        Else
                            _DeducaoTempoContribuicaoRPPS1.CPF = item.CPF
                        End If
                        _DeducaoTempoContribuicaoRPPS1.DataNascimento = item.DataNascimento
                        _DeducaoTempoContribuicaoRPPS1.CodigoVinculo = item.CodigoVinculo
                        ' Only Pendente rows carry CodigoCargo and DataPosseCargo, and they leave
                        ' Nome out.
                        _DeducaoTempoContribuicaoRPPS1.CodigoCargo = item.CodigoCargo
                        _DeducaoTempoContribuicaoRPPS1.DataPosseCargo = item.DataPosseCargo
                        _DeducaoTempoContribuicaoRPPS1.DataInicio = item.DataInicio
                        _DeducaoTempoContribuicaoRPPS1.DataFinal = item.DataFinal

                        ' The day count for valid rows is the same inclusive difference as for
                        ' invalid ones. For example, 5 to 5 June gives 1.
                        Dim dias As Integer = DateDiff(DateInterval.Day, CDate(item.DataInicio), item.DataFinal.AddDays(1))
                        _DeducaoTempoContribuicaoRPPS1.Dias = dias
                        _DeducaoTempoContribuicaoRPPS1.CodigoTipoDeducao = item.CodigoTipoDeducao
                        _DeducaoTempoContribuicaoRPPS1.DescricaoTipoDeducao = item.DescricaoTipoDeducao
                        _DeducaoTempoContribuicaoRPPS1.TipoDeducaoSIPREV = ""

                        _DeducaoTempoContribuicaoRPPS1.TempoContribuicaoGeral = True
                        _DeducaoTempoContribuicaoRPPS1.TempoMagisterio = True
                        _DeducaoTempoContribuicaoRPPS1.TempoEspecial = True
                        _DeducaoTempoContribuicaoRPPS1.TempoDeficiencia = True
                        _DeducaoTempoContribuicaoRPPS1.TempoCargo = True
                        _DeducaoTempoContribuicaoRPPS1.TempoServicoPublico = True
                        _DeducaoTempoContribuicaoRPPS1.TempoCarreira = True
                        ' Pendente deduction rows get Status 2, like the Pendente rows of every
                        ' other stage.
                        _DeducaoTempoContribuicaoRPPS1.Status = EnumHelper.Status.Pendente
                        _DeducaoTempoContribuicaoRPPS1.StatusDescricao = Status.Pendente.ToString

                        DeducaoTempoContribuicaoRPPSList.Add(_DeducaoTempoContribuicaoRPPS1)
                        _DeducaoTempoContribuicaoRPPS1 = New DeducaoTempoContribuicaoRPPS
                    End If
                Next

                ' The counter reads the form-level deduction list, which holds the rows from both
                ' queries.
                For Each item In DeducaoTempoContribuicaoRPPSList
                    If item.Status = EnumHelper.Status.Invalido Then
                        deducaotempoInvalido = deducaotempoInvalido + 1
                    End If
                Next

                ' Exactly one image is set, since the counter starts at 0 and only grows.
                If deducaotempoInvalido = 0 Then
                    deducaoTempoContribuicaoCheckBox.Image = My.Resources.ok
                ElseIf deducaotempoInvalido > 0 Then
                    deducaoTempoContribuicaoCheckBox.Image = My.Resources.cancelarButton
                End If
            End If


8:
            ' The deduction abort restores the form before the question, as in the other stages.
            If deducaotempoInvalido > 0 Then
                Me.Cursor = Cursors.Arrow
                principalFrame.Visible = False
                gerarButton.Enabled = True
                Application.DoEvents()

                If MsgBox("Foram encontrados " & deducaotempoInvalido & " registros inválidos!  Corrija as informações e gere novamente, Deseja emitir relatório?",
                       MsgBoxStyle.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim report As New StiReport()
                    Dim objFirma As Firma = New FirmaBusiness().GetFirma

                    ' Invalid deductions use their own template and are registered as
                    ' "DeducaoTempo".
                    report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_DeducaoTempoRPPS.mrt")
                    report.Dictionary.Databases.Clear()

                    report.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario

                    report.RegData("Firma", objFirma)
                    report.RegData("DeducaoTempo", (From x In DeducaoTempoContribuicaoRPPSList
                                                    Where x.Status = EnumHelper.Status.Invalido).ToList)

                    report.Compile()
                    report.Show()
                End If

                If deducaotempoInvalido > 0 Then
                    deducaoFinal.Clear()
                    Limpar()
                    Exit Sub
                End If
            End If

        End If

        ' Gerar todos os arquivos 
        Dim gerou As Boolean
        ' GeraTodos runs before the folder check below. When the folder does not exist, gerou is
        ' not reported and the user is sent back to choose a folder.
        gerou = GeraTodos()

        ' Directory.Exists returns False, rather than throwing, for a missing folder or a
        ' malformed path, so any unusable text in the box ends up in this branch.
        If Not Directory.Exists(destinoTextBox.Text) Then
            MsgBox("Destino invalido. Favor selecionar um Destino para o Arquivo e Gerar Novamente!", MsgBoxStyle.Critical)
            ' An empty box stops the next click at the start, so a new folder must be chosen
            ' before running again.
            destinoTextBox.Clear()
            ' The form leaves busy mode here just as it does after a completed run.
            Me.Cursor = Cursors.Arrow
            principalFrame.Visible = False
            gerarButton.Enabled = True
            Application.DoEvents()
            ' Focus goes to caminhoEnvioButton once the form is back in its normal state.
            caminhoEnvioButton.Select()
        Else
            ' The message and the label both reflect the result from GeraTodos, and the form
            ' leaves busy mode either way.
            If gerou = True Then
                ' Success and failure each write the same text to the message box and to the
                ' label, so the label still shows the result after the box is closed.
                MsgBox("Arquivos Gerados com Sucesso!", MsgBoxStyle.Information)
                TextoLabel.Text = "Arquivos Gerados com Sucesso!"
                Me.Cursor = Cursors.Arrow
                principalFrame.Visible = False
                gerarButton.Enabled = True
                Application.DoEvents()
            Else
                ' On failure the form leaves busy mode in the same way as on success, so the user
                ' can correct things and click again.
                MsgBox("Erro na Geração dos Arquivos!", MsgBoxStyle.Critical)
                TextoLabel.Text = "Erro na Geração dos Arquivos!"
                Me.Cursor = Cursors.Arrow
                principalFrame.Visible = False
                gerarButton.Enabled = True
                Application.DoEvents()
            End If
        End If

    End Sub


#End Region

End Class

' Links employees to a convênio for the current competence (Business.Shared.Ano and Mes), filtered
' by the sections and bank agencies the user selects. On load, two grids are filled with section
' and agency lists, each with every item preselected. The "mark all" boxes flip the Selecionado
' flag on those same list objects. Confirming first validates the convênio code and reads the bank
' name registered on it. It then runs one update for each selected section paired with each
' selected agency whose bank matches, and reports the agencies it skipped.
Imports DevExpress.XtraSplashScreen

Public Class FrmManutencaoConvenio
    ''' <summary>
    ''' Bound as the section grid's DataSource, so the confirm routine reads back these same objects
    ''' with the flags the user set in the grid.
    ''' </summary>
    Private secaoList As New List(Of Business.Secao)
    Private agenciaList As New List(Of Business.Agencia)

    ''' <summary>
    ''' Returns True when any instance of this form is present in Application.OpenForms, otherwise
    ''' False.
    ''' </summary>
    Public Function VerificaAbertura()
        Dim aberto = (From p In Application.OpenForms().OfType(Of FrmManutencaoConvenio) Select p).Any
        If aberto = True Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub FrmManutencaoConvenio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' AlimentaSecao runs first because AlimentaBanco tests secaoList.Count before binding the
        ' agency grid.
        AlimentaSecao()
        AlimentaBanco()
    End Sub

    Private Sub confirmarButton_Click(sender As Object, e As EventArgs) Handles confirmarButton.Click
        Try
            Dim secaoConfirmados As List(Of Business.Secao)
            Dim agenciaConfirmados As List(Of Business.Agencia)
            Dim secao, BancoIdConvenio, NomeBanco, marcaCheckBox As String
            Dim achaBanco As New Object
            ' Comma-separated list of agency codes skipped because their bank differs from the
            ' convênio's bank, shown in the final message.
            Dim NemListados As String = ""
            ' Stays Nothing unless the checkbox is ticked. VB concatenates Nothing as an empty
            ' string, so the extra filter simply disappears from the update.
            Dim nem As String
            Dim contador As Integer
            Dim retorno As Boolean

            If convenioTextBox.Text = "" Then
                MsgBox("É obrigatório selecionar um convênio para continuar.", MsgBoxStyle.Information, "Folha de Pagamento")
                convenioTextBox.Focus()
                Exit Sub
            Else
                Dim idConvenio As Long
                ' The code must parse as a Long before the database check, and idConvenio is the
                ' parsed value written by the update.
                If Not Long.TryParse(convenioTextBox.Text, idConvenio) Then
                    MsgBox("O convênio selecionado não existe na base de dados.", MsgBoxStyle.Information, "Folha de Pagamento")
                    convenioTextBox.Focus()
                    Exit Sub
                End If

                Dim ExisteConvenio As New Business.ConvenioBusiness
                ' A count of zero means no convênio with this code exists, so the routine stops
                ' before asking for confirmation.
                contador = ExisteConvenio.VerificaConvenioManutencao(convenioTextBox.Text)

                If contador = 0 Then
                    MsgBox("O convênio selecionado não existe na base de dados.", MsgBoxStyle.Information, "Folha de Pagamento")
                    convenioTextBox.Focus()
                    Exit Sub
                Else
                    Dim pergunta As MsgBoxResult
                    pergunta = MsgBox("Os funcionários que pertencem as seções selecionadas serão vinculados ao Convênio: " & convenioTextBox.Text & ". Deseja continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Folha de Pagamento")
                    If pergunta = vbNo Then
                        Exit Sub
                    End If

                    ' With the checkbox ticked, only rows whose IDConvenios is still null are
                    ' updated, so existing links are kept.
                    If apenasRegistroCheckBox.CheckState = CheckState.Checked Then
                        nem = " and IDConvenios is null"
                    End If

                    ' Locking the form and showing the wait screen sit in an empty Try, so a
                    ' failure there does not prevent the updates.
                    Try
                        Me.Enabled = False
                        Me.Cursor = Cursors.WaitCursor
                        Business.Shared.wkLabel1 = "Atualizados..."
                        Business.Shared.wkLabel2 = "Por favor, aguarde."
                        Me.Enabled = False

                        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(FolhaPagamento.AguardeWaitAuxiliarForm), True, True)
                        Application.DoEvents()
                    Catch : End Try

                    ' Pegar o Nome do Banco... Quando selecionar o banco, verifica se é diferente, 
                    ' caso seja diferente, não atualiza
                    NomeBanco = ""
                    Dim veruNome As New Business.ConvenioBusiness
                    Dim pegVeru As New Business.Convenio
                    ' The convênio's Banco is the bank name each selected agency must match. It
                    ' stays empty if no convênio is returned.
                    pegVeru = veruNome.AlimentaConvenio(convenioTextBox.Text)
                    If pegVeru IsNot Nothing Then NomeBanco = pegVeru.Banco : pegVeru = Nothing

                    NemListados = ""
                    ' Casting the DataSource back yields the section and agency lists currently
                    ' bound to the grids, with any flags changed by the user.
                    secaoConfirmados = DirectCast(secaoGridControl.DataSource, List(Of Business.Secao))
                    agenciaConfirmados = DirectCast(agenciaGridControl.DataSource, List(Of Business.Agencia))

                    ' Every selected section is paired with every selected agency. For example, 3
                    ' sections and 2 agencies give up to 6 updates.
                    For Each p In secaoConfirmados
                        If p.Selecionado = True Then
                            secao = p.Codigo
                            For Each v In agenciaConfirmados
                                If v.Selecionado = True Then
                                    ' This agency code is used for the agency lookup, as the
                                    ' bcopagto filter and in the skipped-agency message.
                                    VariaveisGlobais.Banco = v.Codigo
                                    Dim veru As New Business.AgenciaBusiness
                                    Dim pega As New Business.Agencia
                                    pega = veru.GetAgencia(VariaveisGlobais.Banco)
                                    marcaCheckBox = pega.Banco

                                    ' Only agencies whose bank equals the convênio's bank are
                                    ' updated. The rest go to NemListados.
                                    If NomeBanco = marcaCheckBox Then
                                        Dim idSecao, idBanco As Long
                                        ' Both codes must parse as Long. Otherwise the screen is
                                        ' restored and the whole loop stops.
                                        If Not Long.TryParse(Convert.ToString(secao), idSecao) OrElse Not Long.TryParse(Convert.ToString(VariaveisGlobais.Banco), idBanco) Then
                                            RestauraTela()
                                            MsgBox("Erro ao salvar !", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End If

                                        ' The filter uses the current company, firm, year and
                                        ' month, plus the section and payment bank. It covers
                                        ' employees with Ativid 0, 2 or 3, and Ativid 1 only when
                                        ' dismissed in that same month and year.
                                        retorno = (New Business.ConvenioBusiness).UpdateIdConvenios(
                                                 "Update AFPAI07 " _
                                               & "Set IdConvenios = " & idConvenio & " " _
                                               & "where Codemp = " & Business.Shared.Empresa & " And codfirma = " & Business.Shared.Firma & " " _
                                               & "And Ano = " & Business.Shared.Ano & " And mes = " & Business.Shared.Mes & " " _
                                               & "And  ((Ativid = 0 Or Ativid = 2 Or Ativid = 3) Or (Ativid = 1 And Year(dtdemissao) = " & Business.Shared.Ano & " " _
                                               & "And Month(DtDemissao) = " & Business.Shared.Mes & ")) And secao = " & idSecao & " " & nem & " And bcopagto = " & idBanco)

                                        ' A failed update stops the remaining pairs. Updates
                                        ' already sent for earlier pairs are not undone here.
                                        If retorno = False Then
                                            RestauraTela()
                                            MsgBox("Erro ao salvar !", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End If

                                    Else
                                        If NemListados = "" Then
                                            NemListados = VariaveisGlobais.Banco
                                        Else
                                            ' Both sides are wrapped in ", " delimiters so a code
                                            ' cannot match inside a longer one. With NemListados
                                            ' "12, 345", searching ", 34, " in ", 12, 345, "
                                            ' returns 0, so 34 is appended.
                                            achaBanco = InStr(1, ", " & NemListados & ", ", ", " & VariaveisGlobais.Banco & ", ", vbTextCompare)
                                            If achaBanco = 0 Then NemListados = NemListados & ", " & VariaveisGlobais.Banco
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' Lets the wait screen repaint once each section has been processed.
                        Application.DoEvents()
                    Next

                    Me.Enabled = True
                    Me.Cursor = Cursors.Arrow

                    Application.DoEvents()
                    SplashScreenManager.CloseForm(False, True)
                    Me.Enabled = True

                    ' A non-empty NemListados means some pairs were skipped for a bank mismatch,
                    ' so the message names those agencies and confirms the others.
                    If NemListados <> "" Then
                        ' The month is left-padded to two digits, so month 3 is shown as 03.
                        MsgBox("Os funcionários cadastrados na(s) agencia(s): " & NemListados & " não foram atualizados. Motivo: O(s) Banco(s) selecionado(s) não corresponde ao banco cadastro no convênio: " & convenioTextBox.Text & ". Os demais foram atualizados com sucesso na competência: " & Convert.ToString(Business.Shared.Mes).PadLeft(2, "0") & "/" & Business.Shared.Ano & ".", MsgBoxStyle.Information, "Folha de Pagamento")
                    Else
                        MsgBox("Alterações aplicadas com sucesso na competência: " & Convert.ToString(Business.Shared.Mes).PadLeft(2, "0") & "/" & Business.Shared.Ano & ".", MsgBoxStyle.Information, "Folha de Pagamento")
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any unexpected exception unlocks the form and closes the wait screen before the
            ' error is shown.
            RestauraTela()
            MsgBox("Erro ao salvar ! " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Undoes the lock and closes the wait screen. It is called before every error message in the
    ''' confirm routine.
    ''' </summary>
    Private Sub RestauraTela()
        Me.Enabled = True
        Me.Cursor = Cursors.Arrow
        SplashScreenManager.CloseForm(False, True)
    End Sub

    Public Function AlimentaSecao()
        ' Sections come from ListRecibo for the current year and month. They are all preselected
        ' and bound only when the list has items.
        secaoList = (New Business.SecaoBusiness).ListRecibo(Business.Shared.Ano, Business.Shared.Mes)

        If secaoList.Count > 0 Then
            For Each p In secaoList : p.Selecionado = True : Next
            Me.secaoGridControl.DataSource = secaoList
        End If
    End Function

    Public Function AlimentaBanco()
        ' Every agency is preselected before binding, matching the initial state of the section
        ' grid.
        agenciaList = (New Business.AgenciaBusiness).AlimentaAgenciaList()
        If secaoList.Count > 0 Then
            For Each p In agenciaList : p.Selecionado = True : Next
            Me.agenciaGridControl.DataSource = agenciaList
        End If
    End Function

    Private Sub convenioTextBox_TextChanged(sender As Object, e As EventArgs) Handles convenioTextBox.TextChanged
        ' The description is refreshed on every text change, including changes made by the search
        ' dialog.
        descricaoConvenioTextBox.Text = (New Business.ConvenioBusiness).GetNomeConvenio(convenioTextBox.Text)
    End Sub

    Private Sub convenioTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles convenioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty box opens the search dialog, and its codigo is written back to the
            ' box, which raises TextChanged.
            If convenioTextBox.Text = "" Then
                Dim form = New PesquisaConvenioForm
                Dim ok = form.ShowDialog
                convenioTextBox.Text = form.codigo
                form.Dispose()
            End If
        End If

        ' On Enter, focus always moves to the confirm button, whether or not the search dialog was
        ' shown.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            confirmarButton.Select()
        End If
    End Sub

    Private Sub convenioTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles convenioTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' SoNumeros returns 0 for a rejected key, and marking the event as handled discards that
        ' keystroke.
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub marcaTodosSecaoCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles marcaTodosSecaoCheckBox.CheckedChanged
        ' Sets or clears the flag on every section, then refreshes the grid so the checkboxes
        ' repaint.
        If marcaTodosSecaoCheckBox.CheckState = CheckState.Checked Then
            For Each p In secaoList
                p.Selecionado = True
            Next
        Else
            For Each p In secaoList
                p.Selecionado = False
            Next
        End If
        secaoGridControl.RefreshDataSource()
    End Sub

    Private Sub marcaTodosAgenciaCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles marcaTodosAgenciaCheckBox.CheckedChanged
        ' Same as for sections, applied to agencyList and its grid.
        If marcaTodosAgenciaCheckBox.CheckState = CheckState.Checked Then
            For Each p In agenciaList
                p.Selecionado = True
            Next
        Else
            For Each p In agenciaList
                p.Selecionado = False
            Next
        End If
        agenciaGridControl.RefreshDataSource()
    End Sub

    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click
        Dim form = New PesquisaConvenioForm
        Dim ok = form.ShowDialog
        ' Fields are filled only when the dialog returns a code. The Id and name come from a fresh
        ' lookup of that code.
        If form.codigo IsNot Nothing Then
            Dim item = (New Business.ConvenioBusiness).GetConvenio(form.codigo)
            Me.convenioTextBox.Text = item.Id
            Me.descricaoConvenioTextBox.Text = item.NomeConvenio
        End If
        form.Dispose()
    End Sub
End Class

' Holds the option routines of the FPPE96 form. Helpers total salary-family deductions from the
' database, narrow the shared ContarTodos list by the user's section, function, workplace and
' specialty selections, and reset or toggle groups of controls. The four filters each read a saved
' selection list keyed by the form's Name and reassign ContarTodos, so each one narrows whatever
' the previous one left. Event handlers keep radio buttons, check boxes and frames consistent:
' report and guide output enable different frames, and the GRPS and Seprem options both route
' through ContribuicaoPrev. Employee and link text boxes drop keys that Utils.SoNumeros rejects,
' and employee codes are looked up to fill their description boxes.
Partial Class FPPE96
    Inherits System.Windows.Forms.Form

#Region "Métodos"
    ''' <summary>
    ''' Sums this period's movement values for every table '08' item whose DEDUCAO_FMSS flag is "O"
    ''' or "P". Any exception is shown and the function returns 0.
    ''' </summary>
    Function Deducao_SalarioFamilia() As Decimal
        Try

            ' The accumulator starts at zero, so an empty or Nothing item list yields 0.
            Dim TotalDeducao As Decimal = 0
            Dim Deducoes As List(Of Business.Firma)
            ' Joins AFPAI03 to AFPAI02 on company, firm, year and month, pairing each table '08'
            ' item of the current period, taken from Business.Shared, with its DEDUCAO_FMSS flag.
            ' The values are concatenated straight into the SQL text.
            Deducoes = New Business.FirmaBusiness().VerificaRegistrosList("SELECT A3.CODVENDES AS Item, A2.DEDUCAO_FMSS FROM AFPAI03 A3 INNER JOIN AFPAI02 A2 ON A2.CODEMP = A3.CODEMP AND A2.CODFIRMA = A3.CODFIRMA AND A2.ANO = A3.ANO AND A2.MES = A3.MES WHERE A3.CODEMP = " & Business.[Shared].Empresa & " AND A3.CODFIRMA = " & Business.[Shared].Firma & " AND A3.ANO = " & Business.[Shared].Ano & " AND A3.MES = " & Business.[Shared].Mes & " AND A3.CODTAB = '08'")
            If Deducoes IsNot Nothing Then
                For Each itens As Business.Firma In Deducoes

                    ' Any other flag value, including an empty one, leaves the item out of the
                    ' total.
                    If itens.DEDUCAO_FMSS = "O" Or itens.DEDUCAO_FMSS = "P" Then
                        ' Sums VALVENDES in AFPAI12 for this item, also filtered by the current
                        ' movement (Movimento), which the item query above does not use. A SUM
                        ' over no rows comes back as DBNull.
                        Dim Valores As Object = New Business.ValoresBusiness().VerificaValorItem("SELECT SUM (VALVENDES) FROM AFPAI12 WHERE CODEMP = " & Business.[Shared].Empresa & " AND CODFIRMA = " & Business.[Shared].Firma & " AND MOVTO = " & Business.[Shared].Movimento & " AND CODVENDES = " & itens.Item & " AND MES = " & Business.[Shared].Mes & " AND ANO = " & Business.[Shared].Ano)
                        ' IIf maps DBNull to 0. For example, item 101 flagged O with rows summing
                        ' 150.00, item 102 flagged P with no rows (DBNull, so 0) and item 103
                        ' flagged X (skipped) give a total of 150.00.
                        TotalDeducao = TotalDeducao + IIf(IsDBNull(Valores) = True, 0, Valores)
                        ' Keeps the form responsive between the per-item queries.
                        Application.DoEvents()
                    End If

                Next

            End If

            Return TotalDeducao


        Catch ex As Exception
            ' After the message, control leaves the function without reaching the Return, so any
            ' partial total accumulated before the failure is discarded.
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Keeps in ContarTodos only employees whose Secao is among the section codes saved for this
    ''' form. When nothing is saved, it falls back to secoesNaoSelecionadosList and keeps nonzero
    ''' sections that appear in it. If that list is Nothing too, ContarTodos is left unchanged.
    ''' </summary>
    Sub SelecaoSecoes()

        Try
            Dim secoesSelecionadas As List(Of Integer)
            ' Passing Me.Name ties the saved selections to this form's name.
            secoesSelecionadas = New Business.SelecaoSecaoBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList

            If secoesSelecionadas.Count > 0 Then
                ' Example: saved codes {10, 20} and employees in sections 10, 15 and 20 leave only
                ' the employees of 10 and 20.
                ContarTodos = ContarTodos.Where(Function(x) (secoesSelecionadas.Contains(x.Secao) = True)).ToList
            Else
                If secoesNaoSelecionadosList IsNot Nothing Then
                    ' Section 0 is excluded even when the list contains it.
                    ContarTodos = ContarTodos.Where(Function(x) x.Secao <> 0 And secoesNaoSelecionadosList.Contains(x.Secao) = True).ToList
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as SelecaoSecoes, applied to CGFUNCAO: saved function codes win, and otherwise
    ''' nonzero functions found in fucaoNaoSelecionadosList are kept.
    ''' </summary>
    Sub SelecaoFuncoes()
        Try
            Dim funcoesSelecionadas As List(Of Integer)
            funcoesSelecionadas = New Business.SelecaoFuncaoBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList
            If funcoesSelecionadas.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) (funcoesSelecionadas.Contains(x.CGFUNCAO) = True)).ToList
            Else
                If fucaoNaoSelecionadosList IsNot Nothing Then
                    ' Function 0 is dropped here even if the fallback list holds it.
                    ContarTodos = ContarTodos.Where(Function(x) x.CGFUNCAO <> 0 And fucaoNaoSelecionadosList.Contains(x.CGFUNCAO) = True).ToList
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saved workplaces act as an inclusion list. Unlike the section and function filters, the
    ''' fallback here is an exclusion: it keeps nonzero workplaces that are absent from
    ''' localTrabalhoNaoSelecionadosList.
    ''' </summary>
    Sub SelecaoLocalTrabalho()
        Try
            Dim locaisSelecionados As List(Of Integer)
            locaisSelecionados = New Business.SelecaoLocalTrabalhoBusiness().List(Me.Name).Select(Function(x) x.LocalTrabalho).ToList
            If locaisSelecionados.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) (locaisSelecionados.Contains(x.LocalTrabalho) = True)).ToList
            Else
                If localTrabalhoNaoSelecionadosList IsNot Nothing Then
                    ' Example: a fallback list of {3} with workplaces 0, 3 and 5 keeps only the
                    ' employees at workplace 5.
                    ContarTodos = ContarTodos.Where(Function(x) x.LocalTrabalho <> 0 And localTrabalhoNaoSelecionadosList.Contains(x.LocalTrabalho) = False).ToList
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Filters by Especialidade with the same rules as SelecaoLocalTrabalho: saved codes are
    ''' included, otherwise nonzero specialties in especialidadeNaoSelecionadosList are excluded.
    ''' </summary>
    Sub SelecaoEspecialidade()
        Try
            Dim especialidadesSelecionadas As List(Of Integer)
            especialidadesSelecionadas = New Business.SelecaoEspecialidadeBusiness().List(Me.Name).Select(Function(x) x.Especialidade).ToList
            If especialidadesSelecionadas.Count > 0 Then
                ContarTodos = ContarTodos.Where(Function(x) (especialidadesSelecionadas.Contains(x.Especialidade) = True)).ToList
            Else
                If especialidadeNaoSelecionadosList IsNot Nothing Then
                    ' Specialty 0 is always dropped on this path.
                    ContarTodos = ContarTodos.Where(Function(x) x.Especialidade <> 0 And especialidadeNaoSelecionadosList.Contains(x.Especialidade) = False).ToList
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the defaults: empty link and section-range boxes, all sections, all links,
    ''' alphabetical order, and Federal and Propria unchecked.
    ''' </summary>
    Function Limpar()
        Vinculo1TextBox.Text = ""
        Vinculo2TextBox.Text = ""
        Vinculo3TextBox.Text = ""
        Vinculo4TextBox.Text = ""
        Vinculo5TextBox.Text = ""
        Vinculo6TextBox.Text = ""

        secaoInicialTextBox.Text = ""
        secaoFinalTextBox.Text = ""
        ' When these assignments change the selection, the CheckedChanged handlers below fire and
        ' disable the related section and link boxes.
        SecaoTodosRadioButton.Checked = True
        VinculoTodosRadioButton.Checked = True
        alfabeticaRadioButton.Checked = True
        FederalCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        PropriaCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
    End Function

    Private Sub ChkTodosMovimentos_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    ''' <summary>
    ''' GRPS calls this with trava True and Seprem calls it with False. True fixes the
    ''' social-security choices and locks the Previdencia group and frameOutras. False unlocks every
    ''' group and leaves the check boxes as they are.
    ''' </summary>
    Sub ContribuicaoPrev(ByVal trava As Boolean)

        If trava Then
            ' Under GRPS, interest, employee and employer payment are all forced on, and the
            ' interest frame becomes editable. Otherwise the interest frame stays locked.
            If GRPSRadioButton.Checked = True Then
                JurosFuncionalCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
                RecolhimentoFuncionalCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
                RecolhimentoPatronalCheckBox.CheckState = System.Windows.Forms.CheckState.Checked

                FraJuros.Enabled = True
            Else
                FraJuros.Enabled = False
            End If

            ' Checking Propria here fires PropriaCheckBox_CheckedChanged, which enables
            ' SepremRadioButton.
            FederalCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            PropriaCheckBox.CheckState = System.Windows.Forms.CheckState.Checked

            TipoCalculoGroupBox.Enabled = True
            AtividadeGroupBox.Enabled = True
            ' Locked so that the forced Federal and Propria states cannot be changed while this
            ' mode is active.
            PrevidenciaGroupBox.Enabled = False
            frameOutras.Enabled = False
            ordemGroupBox.Enabled = True
        Else

            ' The interest frame is locked on this path whatever its check boxes hold.
            FraJuros.Enabled = False

            TipoCalculoGroupBox.Enabled = True
            AtividadeGroupBox.Enabled = True
            PrevidenciaGroupBox.Enabled = True
            frameOutras.Enabled = True
            ordemGroupBox.Enabled = True
        End If

    End Sub

    Sub selecaoSec()
        Dim i As Integer
        Dim bAchou As Boolean

        ' Resets the shared SecaoDiv string.
        SecaoDiv = ""

    End Sub
#End Region

    Private Sub funcionarioInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        ' Only a return of 0 from Utils.SoNumeros affects the key. Any other value lets the
        ' original character through, because the returned code is not written back to e.KeyChar.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcionarioInicialTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioInicialTextBox.TextChanged
        ' Runs on every text change, including each keystroke and codes set by the search dialog,
        ' so the description always follows the current text.
        descricaoInicialTextBox.Text = New Business.FuncionarioBusiness().GetNome(funcionarioInicialTextBox.Text)
    End Sub

    Private Sub funcionarioInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty box opens the employee search for the shared year and month. Its
            ' codigo is copied in without checking the dialog result, and that change triggers the
            ' name lookup.
            If funcionarioInicialTextBox.Text = "" Then
                Using Pesquisa As New PesquisaFuncionarioForm()
                    Pesquisa.Ano = Business.[Shared].Ano
                    Pesquisa.Mes = Business.[Shared].Mes
                    Dim dr As DialogResult = Pesquisa.ShowDialog()
                    funcionarioInicialTextBox.Text = Pesquisa.codigo
                End Using
            End If
        End If

        ' Enter moves on to the final employee box whether or not the search ran.
        If e.KeyCode = Keys.Enter Then
            funcionarioFinalTextBox.Focus()
        End If
    End Sub

    Private Sub funcionarioFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioFinalTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcionarioFinalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionarioFinalTextBox.TextChanged
        descricaoFinalTextBox.Text = New Business.FuncionarioBusiness().GetNome(funcionarioFinalTextBox.Text)
    End Sub

    Private Sub funcionarioFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Same search behaviour as the initial employee box.
            If funcionarioFinalTextBox.Text = "" Then
                Using Pesquisa As New PesquisaFuncionarioForm()
                    Pesquisa.Ano = Business.[Shared].Ano
                    Pesquisa.Mes = Business.[Shared].Mes
                    Dim dr As DialogResult = Pesquisa.ShowDialog()
                    funcionarioFinalTextBox.Text = Pesquisa.codigo
                End Using
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ' Focuses the toolbar first so that the print button can take the selection.
            Me.botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub VinculoTodosRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VinculoTodosRadioButton.CheckedChanged
        ' CheckedChanged fires on both check and uncheck, and sender is late-bound, so this test
        ' limits the work to the moment the button becomes checked.
        If sender.Checked Then
            If VinculoTodosRadioButton.Checked Then
                Vinculo1TextBox.Enabled = False
                Vinculo2TextBox.Enabled = False
                Vinculo3TextBox.Enabled = False
                Vinculo4TextBox.Enabled = False
                Vinculo5TextBox.Enabled = False
                Vinculo6TextBox.Enabled = False
                ' Clearing the texts keeps link codes from a previous "select" choice from staying
                ' in effect after switching to all links.
                Vinculo1TextBox.Text = ""
                Vinculo2TextBox.Text = ""
                Vinculo3TextBox.Text = ""
                Vinculo4TextBox.Text = ""
                Vinculo5TextBox.Text = ""
                Vinculo6TextBox.Text = ""
            End If
        End If
    End Sub

    Private Sub VinculoSelecionarRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VinculoSelecionarRadioButton.CheckedChanged
        If sender.Checked Then
            ' Only re-enables the six boxes; text cleared earlier is not restored.
            If VinculoSelecionarRadioButton.Checked Then
                Vinculo1TextBox.Enabled = True
                Vinculo2TextBox.Enabled = True
                Vinculo3TextBox.Enabled = True
                Vinculo4TextBox.Enabled = True
                Vinculo5TextBox.Enabled = True
                Vinculo6TextBox.Enabled = True
            End If
        End If
    End Sub

    Private Sub PropriaCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PropriaCheckBox.CheckedChanged
        If PropriaCheckBox.CheckState = System.Windows.Forms.CheckState.Checked Then
            SepremRadioButton.Enabled = True
        Else
            TodosRadioButton.Checked = True
            SepremRadioButton.Enabled = False
        End If
    End Sub

    Private Sub RelatorioRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RelatorioRadioButton.CheckedChanged
        If RelatorioRadioButton.Checked Then
            Frame9.Enabled = False
            Frame8.Enabled = True
            GRPSRadioButton.Checked = False
            SepremRadioButton.Checked = False
            TodosRadioButton.Checked = True
            funcionarioGroupBox.Enabled = True

            Frame7.Enabled = True

            PropriaCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    Private Sub GuiasRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuiasRadioButton.CheckedChanged
        ' Guide mode disables the employee range and report frames.
        If GuiasRadioButton.Checked Then
            Frame9.Enabled = True
            Frame8.Enabled = False
            TodosRadioButton.Checked = False
            ' Checking GRPS fires its handler, which calls ContribuicaoPrev(True).
            GRPSRadioButton.Checked = True
            funcionarioGroupBox.Enabled = False

            Frame7.Enabled = False

            ' Clears the report-only options so they do not carry over into guide output.
            SecaoCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            SaltarCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            AnualCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            AnualCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            OcorrenciaCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            segregacaoCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            categoriaESocialCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            contribuicaoPrevCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    Private Sub GRPSRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GRPSRadioButton.CheckedChanged
        ' Acts only when the button becomes checked, so unchecking it does not call
        ' ContribuicaoPrev.
        If sender.Checked Then
            ContribuicaoPrev(True)
        End If
    End Sub

    Private Sub SepremRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SepremRadioButton.CheckedChanged
        If sender.Checked Then
            ContribuicaoPrev(False)
        End If
    End Sub

    Private Sub SecaoCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecaoCheckBox.CheckedChanged
        ' Grouping by section excludes category, occurrence, segregation and contribution. Those
        ' four boxes are disabled and cleared while it is on.
        If SecaoCheckBox.CheckState = System.Windows.Forms.CheckState.Checked Then
            secaoGroupBox.Enabled = True
            SecaoTodosRadioButton.Enabled = True
            SecaoSelecionarRadioButton.Enabled = True
            SaltarCheckBox.Enabled = True
            CategoriaCheckBox.Enabled = False
            OcorrenciaCheckBox.Enabled = False
            segregacaoCheckBox.Enabled = False
            contribuicaoPrevCheckBox.Enabled = False
            CategoriaCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            OcorrenciaCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            segregacaoCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            contribuicaoPrevCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
        Else
            secaoGroupBox.Enabled = False
            SecaoTodosRadioButton.Enabled = False
            SecaoSelecionarRadioButton.Enabled = False
            SaltarCheckBox.Enabled = False
            SaltarCheckBox.Checked = False
            SecaoTodosRadioButton.Checked = False
            SecaoSelecionarRadioButton.Checked = False
            ' When the section box is unchecked, the four options stay locked if Anual is checked.
            ' Otherwise they are re-enabled, but their earlier check states are not restored.
            If AnualCheckBox.CheckState = System.Windows.Forms.CheckState.Checked Then
                CategoriaCheckBox.Enabled = False
                OcorrenciaCheckBox.Enabled = False
                segregacaoCheckBox.Enabled = False
                contribuicaoPrevCheckBox.Enabled = False
                CategoriaCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
                OcorrenciaCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
                segregacaoCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
                contribuicaoPrevCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            Else
                CategoriaCheckBox.Enabled = True
                OcorrenciaCheckBox.Enabled = True
                segregacaoCheckBox.Enabled = True
                contribuicaoPrevCheckBox.Enabled = True
            End If
        End If
    End Sub

    Private Sub SecaoTodosRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecaoTodosRadioButton.CheckedChanged
        If sender.Checked Then
            ' Choosing all sections disables the range boxes and clears the codes. The description
            ' boxes are disabled but keep their text.
            If SecaoTodosRadioButton.Checked Then
                secaoInicialTextBox.Enabled = False
                descricaoSecaoInicialTextBox.Enabled = False
                secaoFinalTextBox.Enabled = False
                descricaoSecaoFinalTextBox.Enabled = False
                secaoInicialTextBox.Text = ""
                secaoFinalTextBox.Text = ""
            End If
        End If
    End Sub

    Private Sub SecaoSelecionarRadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecaoSelecionarRadioButton.CheckedChanged
        If sender.Checked Then
            If SecaoSelecionarRadioButton.Checked Then
                secaoInicialTextBox.Enabled = True
                descricaoSecaoInicialTextBox.Enabled = True
                secaoFinalTextBox.Enabled = True
                descricaoSecaoFinalTextBox.Enabled = True
            End If
        End If
    End Sub

    Private Sub Vinculo1TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vinculo1TextBox.KeyPress
        ' Same key filter as the employee boxes; links 2 to 6 repeat it below.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Vinculo2TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vinculo2TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Vinculo3TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vinculo3TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Vinculo4TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vinculo4TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Vinculo5TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vinculo5TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Vinculo6TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vinculo6TextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Vinculo1TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vinculo1TextBox.LostFocus
        ' An empty box skips validation. Otherwise Val reads the leading number of the text, and
        ' ContarVinculo's result is compared with 0 through late binding because Valor is an
        ' Object.
        If Vinculo1TextBox.Text <> "" Then
            Dim Valor As Object = New Business.VinculoBusiness().ContarVinculo(Val(Vinculo1TextBox.Text))

            ' A count of 0 shows a warning and pulls focus back, so the user cannot leave the box
            ' until it holds a known link or is cleared.
            If Valor = 0 Then
                MsgBox("Vínculo inválido !", MsgBoxStyle.Information)
                Vinculo1TextBox.Focus()
            Else

            End If

        Else

        End If
    End Sub

    Private Sub Vinculo2TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vinculo2TextBox.LostFocus

        ' Same validation as the first link box, applied to the second.
        If Vinculo2TextBox.Text <> "" Then


            Dim Valor As Object = New Business.VinculoBusiness().ContarVinculo(Val(Vinculo2TextBox.Text))

            If Valor = 0 Then
                MsgBox("Vínculo inválido !", MsgBoxStyle.Information)
                Vinculo2TextBox.Focus()
            Else
            End If
        Else

        End If

    End Sub

End Class

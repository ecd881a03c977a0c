' Maintains FichaDespesa records through one Windows Forms screen that shows a single record at a
' time and lets the user browse, search, create, alter, delete and print them, reaching storage
' only through FichaDespesaBusiness. Carregar spreads a record over the text boxes, cutting the
' composite CategoriaEconomica and Programa strings at fixed positions, and AlimentaObjeto joins
' the boxes back into a new object for save or delete. The shared field operacao is set by the
' Novo and Alterar buttons and read by Trava, salvar and cancelar, so it must be assigned before
' Trava runs. Enter-key handlers chain focus through the fields, and a check digit is filled in
' automatically once the code reaches four characters.
Imports System.Windows.Forms
Imports Business

Public Class FichaDespesaForm
    ''' <summary>
    ''' Current editing mode; only novoButton (Novo) and alterarButton (Alteracao) assign it, so
    ''' after a save or cancel it keeps the last mode chosen until one of those buttons is pressed
    ''' again.
    ''' </summary>
    Dim operacao As New EnumHelper.OperacaoNet

    ''' <summary>
    ''' Record last loaded by form load, search, previous or next; several handlers use a local of
    ''' the same name instead, leaving this field untouched.
    ''' </summary>
    Dim fichaDespesa As FichaDespesa

    Private Sub FichaDespesaForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        ' Centers the form on the primary screen's working area, e.g. a 1920-wide area and an
        ' 800-wide form give a left edge of 560.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()
        ' GetLast may return Nothing when there are no records, in which case Carregar leaves the
        ' boxes empty.
        fichaDespesa = New FichaDespesaBusiness().GetLast()
        Carregar(fichaDespesa)
        Trava(EnumHelper.Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub
    ''' <summary>
    ''' Splits stored strings by fixed position: CategoriaEconomica characters 1-6 go to the account
    ''' box and 7-8 to its digit, and Programa "041220010001" becomes "04", "122", "001", "0001". On
    ''' Nothing no box is touched, so the screen keeps showing whatever it showed before.
    ''' </summary>
    Sub Carregar(ByVal fichaDespesa As FichaDespesa)
        If fichaDespesa IsNot Nothing Then
            ' Setting a four-character code raises codigoTextBox_TextChanged, which computes a
            ' digit; digito is assigned on the next line so the stored value overwrites the
            ' computed one.
            codigoTextBox.Text = fichaDespesa.Codigo
            digitoTextBox.Text = fichaDespesa.Digito
            contaEconomicaTextBox.Text = Mid(fichaDespesa.CategoriaEconomica, 1, 6)
            digitoContaTextBox.Text = Mid(fichaDespesa.CategoriaEconomica, 7, 2)
            elementoTextBox.Text = fichaDespesa.ElementoDispesa
            itemTextBox.Text = fichaDespesa.Item
            funcaoTextBox.Text = Mid(fichaDespesa.Programa, 1, 2)
            subFuncaoTextBox.Text = Mid(fichaDespesa.Programa, 3, 3)
            programaTextBox.Text = Mid(fichaDespesa.Programa, 6, 3)
            projetoTextBox.Text = Mid(fichaDespesa.Programa, 9, 4)
            orcamentariaTextBox.Text = fichaDespesa.UnidadeOrcamentaria
            planoContaTextBox.Text = fichaDespesa.Plano
            ' Recurso is stored 1-based while the combo is 0-based; a stored 0 clears the
            ' selection and a value beyond the item count makes the setter throw.
            recursoComboBox.SelectedIndex = fichaDespesa.Recurso - 1
            aplicacaoTextBox.Text = fichaDespesa.Aplicacao
            convenioTextBox.Text = fichaDespesa.Convenio
        End If
    End Sub
    Private Sub novoButton_Click(sender As System.Object, e As System.EventArgs) Handles novoButton.Click
        ' Mode is set before Trava so Trava sees Novo and leaves the code and digit boxes
        ' writable.
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        Limpar()
        codigoTextBox.Focus()
    End Sub
    Private Sub Limpar()
        codigoTextBox.Clear()
        digitoContaTextBox.Clear()
        digitoTextBox.Clear()
        ' Clearing a non-empty account box raises its TextChanged lookup, which writes
        ' elementoTextBox; elemento is cleared after this so it ends up blank.
        contaEconomicaTextBox.Clear()
        digitoContaTextBox.Clear()
        elementoTextBox.Clear()
        itemTextBox.Clear()
        funcaoTextBox.Clear()
        subFuncaoTextBox.Clear()
        programaTextBox.Clear()
        projetoTextBox.Clear()
        orcamentariaTextBox.Clear()
        ' Index -1 means no source selected, which salvarButton_Click rejects as a blank required
        ' field.
        recursoComboBox.SelectedIndex = -1
        aplicacaoTextBox.Clear()
        convenioTextBox.Clear()
        planoContaTextBox.Clear()
    End Sub
    ''' <summary>
    ''' Utils.Trava sets the toolbar and frame state; afterwards the code and digit boxes are locked
    ''' only while altering an existing record, so the identifying code stays as loaded, and are
    ''' writable in every other state.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)
        If botoes = EnumHelper.Botoes.Editar AndAlso operacao = EnumHelper.OperacaoNet.Alteracao Then
            codigoTextBox.ReadOnly = True
            codigoTextBox.BackColor = SystemColors.ControlLight
            digitoTextBox.ReadOnly = True
            digitoTextBox.BackColor = SystemColors.ControlLight
        Else
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = Color.White
            digitoTextBox.ReadOnly = False
            digitoTextBox.BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Enter on an empty account box opens the search dialog and copies its Codigo whatever the
    ''' dialog result, which in turn triggers the TextChanged lookup; Enter then always moves on to
    ''' the digit box.
    ''' </summary>
    Private Sub contaEconomicaTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles contaEconomicaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If contaEconomicaTextBox.Text = "" Then
                Dim pesquisaConta As New PesquisaContaEconomicaForm()
                Dim pesquisa = pesquisaConta.ShowDialog()
                Me.contaEconomicaTextBox.Text = pesquisaConta.Codigo
                pesquisaConta.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            digitoContaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change, including each keystroke and each Carregar, so a six-digit code typed
    ''' by hand causes six checks and lookups. verificaGrau returning 0 only produces a message; the
    ''' lookup below still runs.
    ''' </summary>
    Private Sub contaEconomicaTextBox_TextChanged(sender As Object, ByVal e As System.EventArgs) Handles contaEconomicaTextBox.TextChanged
        Dim ContaBusiness = New ContaEconomicaBusiness()
        Dim verifica = ContaBusiness.verificaGrau()
        If verifica = 0 Then
            MsgBox("Não há contas econômicas cadastradas com Grau 4!", MsgBoxStyle.Information)
            contaEconomicaTextBox.Focus()
        End If
        elementoTextBox.Text = New ContaEconomicaBusiness().GetSingle(contaEconomicaTextBox.Text)
    End Sub

    ''' <summary>
    ''' A zero result from SoNumeros is taken as a rejected key, and Handled = True keeps the
    ''' character out of the box; the numeric boxes below repeat this same pattern.
    ''' </summary>
    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub digitoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles digitoTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub contaEconomicaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles contaEconomicaTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub digitoContaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles digitoContaTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcaoTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub subFuncaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles subFuncaoTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub programaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles programaTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub projetoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles projetoTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub orcamentariaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles orcamentariaTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub aplicacaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles aplicacaoTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub convenioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles convenioTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub planoContaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles planoContaTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub salvarButton_Click(sender As System.Object, e As System.EventArgs) Handles salvarButton.Click
        ' Required fields are checked in screen order and the first blank one gets focus, so only
        ' one message appears per attempt.
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Ficha obrigatorio em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Return
        End If
        If contaEconomicaTextBox.Text = "" Then
            MsgBox("Campo Conta Economica obrigátorio em branco", MsgBoxStyle.Information)
            contaEconomicaTextBox.Focus()
            Return
        End If
        If recursoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Fonte de Recurso obrigátorio em branco", MsgBoxStyle.Information)
            recursoComboBox.Focus()
            Return
        End If
        ' The object is built before the branch so Insert and Update both receive exactly what is
        ' on screen.
        Dim fichaDespesa As FichaDespesa = AlimentaObjeto()
        Dim sucesso As Boolean
        If operacao = EnumHelper.OperacaoNet.Novo Then
            ' The duplicate check applies only to new records; any count above zero aborts and
            ' clears the code so the user must type another.
            Dim vericaCodigo = New FichaDespesaBusiness().VerificaCodigo(CInt(codigoTextBox.Text))
            If vericaCodigo > 0 Then
                MsgBox("Código Já existente!", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                codigoTextBox.Text = ""
                Return
            End If
            sucesso = New FichaDespesaBusiness().Insert(fichaDespesa)
        Else
            sucesso = New FichaDespesaBusiness().Update(fichaDespesa)
        End If
        ' On failure the screen stays in edit mode with what was typed, so the user can correct
        ' the entry and save again.
        If Not sucesso Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Return
        End If
        ' The screen returns to browse state only after a successful save.
        Trava(EnumHelper.Botoes.Inicio)
    End Sub
    ''' <summary>
    ''' Reverse of Carregar: account "339030" plus digit "01" becomes "33903001". The round trip
    ''' only lines up when each box is filled to its full width, because Carregar cuts at fixed
    ''' positions. Recurso becomes the 1-based index as text, so no selection gives "0".
    ''' </summary>
    Function AlimentaObjeto() As FichaDespesa
        Dim fichaDespesa As New FichaDespesa()
        fichaDespesa.Codigo = codigoTextBox.Text
        fichaDespesa.Digito = digitoTextBox.Text
        fichaDespesa.CategoriaEconomica = contaEconomicaTextBox.Text & digitoContaTextBox.Text
        fichaDespesa.ElementoDispesa = elementoTextBox.Text
        fichaDespesa.Item = itemTextBox.Text
        fichaDespesa.Programa = funcaoTextBox.Text & subFuncaoTextBox.Text & programaTextBox.Text & projetoTextBox.Text
        fichaDespesa.UnidadeOrcamentaria = orcamentariaTextBox.Text
        fichaDespesa.Plano = planoContaTextBox.Text
        fichaDespesa.Recurso = CStr(recursoComboBox.SelectedIndex + 1)
        fichaDespesa.Aplicacao = aplicacaoTextBox.Text
        fichaDespesa.Convenio = convenioTextBox.Text
        Return fichaDespesa
    End Function
    Private Sub cancelarButton_Click(sender As System.Object, e As System.EventArgs) Handles cancelarButton.Click
        Dim fichaDespesa As New FichaDespesa()

        ' A new record was never saved, so cancelling shows the last stored one; while altering,
        ' the record is reread by its code, discarding the edits on screen.
        If operacao = EnumHelper.OperacaoNet.Novo Then
            fichaDespesa = New FichaDespesaBusiness().GetLast()
        Else
            fichaDespesa = New FichaDespesaBusiness().GetFichaDespesa(CInt(codigoTextBox.Text))
        End If

        Carregar(fichaDespesa)
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub excluirButton_Click(sender As System.Object, e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Return
        End If
        ' Only an explicit No cancels; the record deleted is the one built from the current boxes.
        Dim resposta = MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If resposta = MsgBoxResult.No Then
            Return
        End If
        Dim fichaDespesa As FichaDespesa = AlimentaObjeto()
        Dim sucesso As Boolean = New FichaDespesaBusiness().Delete(fichaDespesa)
        If Not sucesso Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Return
        End If
        ' After deleting, the screen moves to the last remaining record, or keeps its contents if
        ' GetLast returns Nothing.
        fichaDespesa = New FichaDespesaBusiness().GetLast()
        Carregar(fichaDespesa)
    End Sub

    Private Sub alterarButton_Click(sender As System.Object, e As System.EventArgs) Handles alterarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Return
        End If
        ' Mode must be Alteracao before Trava so the code and digit are locked; focus therefore
        ' starts at the account box.
        operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
        contaEconomicaTextBox.Focus()
    End Sub

    Private Sub imprimirButton_Click(sender As System.Object, e As System.EventArgs) Handles imprimirButton.Click
        Dim report = New Stimulsoft.Report.StiReport()
        Dim fichaDespesaList = New FichaDespesaBusiness().List()
        Dim firma = New FirmaBusiness().GetFirma()

        ' The template's own database connections are cleared so it reads only the objects
        ' registered below, whose names "Firma" and "FichaDespesa" and the variable "usuario" must
        ' match the template.
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaDespesa.mrt")
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", firma)
        report.RegData("FichaDespesa", fichaDespesaList)
        ' The report is compiled after data registration and before Show.
        report.Compile()
        report.Show()
    End Sub

    Private Sub pesquisarButton_Click(sender As System.Object, e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisarFicha = New PesquisaFichaDespesaForm
        Dim pesquisa = pesquisarFicha.ShowDialog()
        ' Codigo stays Nothing when the user closes the search without choosing, and then the
        ' current screen is kept.
        If pesquisarFicha.Codigo IsNot Nothing Then
            fichaDespesa = New FichaDespesaBusiness().GetFichaDespesa(CInt(pesquisarFicha.Codigo))
            Carregar(fichaDespesa)
        End If
        pesquisarFicha.Dispose()
    End Sub

    ''' <summary>
    ''' Repeats the focus calls from Load, because focus set before the form is visible may not
    ''' stick.
    ''' </summary>
    Private Sub FichaDespesaForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub recursoComboBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles recursoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete clears the source selection, making the field blank for the required
                ' check on save.
                recursoComboBox.SelectedIndex = -1
            Case Keys.Enter
                aplicacaoTextBox.Focus()
        End Select

    End Sub

    Private Sub primeiroButton_Click(sender As System.Object, e As System.EventArgs) Handles primeiroButton.Click
        Dim fichaDespesa As FichaDespesa = New FichaDespesaBusiness().GetFirst()
        Carregar(fichaDespesa)
    End Sub
    ''' <summary>
    ''' Previous and next step from the code on screen, so they do nothing while it is empty; if the
    ''' business layer returns Nothing at either end, the field becomes Nothing but the screen keeps
    ''' its record.
    ''' </summary>
    Private Sub anteriorButton_Click(sender As System.Object, e As System.EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text = "" Then
            Return
        End If
        fichaDespesa = New FichaDespesaBusiness().GetPrevious(CInt(codigoTextBox.Text))
        Carregar(fichaDespesa)
    End Sub
    Private Sub proximoButton_Click(sender As System.Object, e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then
            Return
        End If
        fichaDespesa = New FichaDespesaBusiness().GetNext(CInt(codigoTextBox.Text))
        Carregar(fichaDespesa)
    End Sub
    Private Sub ultimoButton_Click(sender As System.Object, e As System.EventArgs) Handles ultimoButton.Click
        Dim fichaDespesa As FichaDespesa = New FichaDespesaBusiness().GetLast()
        Carregar(fichaDespesa)
    End Sub

    ''' <summary>
    ''' Enter moves focus through codigo, digito, account, account digit, item, funcao, subfuncao,
    ''' programa, projeto, orcamentaria, recurso, aplicacao, convenio, plano and finally the save
    ''' button; elemento is skipped because the lookup fills it.
    ''' </summary>
    Private Sub codigoTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            digitoTextBox.Focus()
        End If
    End Sub

    Private Sub digitoTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles digitoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            contaEconomicaTextBox.Focus()
        End If
    End Sub

    Private Sub digitoContaTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles digitoContaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            itemTextBox.Focus()
        End If
    End Sub

    Private Sub itemTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles itemTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            funcaoTextBox.Focus()
        End If
    End Sub

    Private Sub funcaoTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles funcaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            subFuncaoTextBox.Focus()
        End If
    End Sub

    Private Sub subFuncaoTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles subFuncaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            programaTextBox.Focus()
        End If
    End Sub

    Private Sub programaTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles programaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            projetoTextBox.Focus()
        End If
    End Sub

    Private Sub projetoTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles projetoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            orcamentariaTextBox.Focus()
        End If
    End Sub

    Private Sub orcamentariaTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles orcamentariaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            recursoComboBox.Focus()
        End If
    End Sub

    Private Sub aplicacaoTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles aplicacaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            convenioTextBox.Focus()
        End If
    End Sub

    Private Sub convenioTextBox_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles convenioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            planoContaTextBox.Focus()
        End If
    End Sub
    Private Sub planoContaTextBox_KeyDown(ByVal sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles planoContaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Weights the first three code digits by 9, 7 and 3: code "1234" gives 9 + 14 + 9 = 32, whose
    ''' second character yields digit 2. The result is the last digit of the sum, except that a sum
    ''' of exactly 10 is returned as 10. A non-digit or missing character makes CInt throw, which is
    ''' caught, reported and turned into 0.
    ''' </summary>
    Function VerificaDigito() As Integer

        Try
            Dim numeroP1, numeroP2, numeroP3 As Integer

            numeroP1 = CInt(Mid(codigoTextBox.Text, 1, 1))
            numeroP2 = CInt(Mid(codigoTextBox.Text, 2, 1))
            numeroP3 = CInt(Mid(codigoTextBox.Text, 3, 1))

            numeroP1 *= 9
            numeroP2 *= 7
            numeroP3 *= 3

            Dim soma As Integer = numeroP1 + numeroP2 + numeroP3

            ' The largest possible sum is 9 × 19 = 171, so three characters suffice; "9990" gives
            ' 171 and takes "1", while a sum of 100 is not above 100 and falls to the next test,
            ' giving "0".
            If soma > 100 Then
                soma = CInt(Mid(CStr(soma), 3, 1))
            End If
            If soma > 10 Then
                soma = CInt(Mid(CStr(soma), 2, 1))
            End If

            Return soma
        Catch ex As Exception
            MsgBox("Erro ao gerar digito!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    Private Sub codigoTextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles codigoTextBox.TextChanged
        ' Fires at exactly four characters, whether typed or loaded by Carregar, filling the digit
        ' and moving focus to the account box.
        If codigoTextBox.Text.Length = 4 Then
            digitoTextBox.Text = CStr(VerificaDigito())
            contaEconomicaTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when any FichaDespesaForm instance, this one included, is among the
    ''' application's open forms.
    ''' </summary>
    Function VerificaAbertura()
        If (Application.OpenForms().OfType(Of FichaDespesaForm).Any) Then
            Return True
        Else
            Return False
        End If
    End Function

End Class

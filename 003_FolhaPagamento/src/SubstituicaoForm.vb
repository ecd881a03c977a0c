' Drives a Windows Forms screen for substitution records, where one employee covers for another
' between two dates. Records are read and written through SubstituicaoBusiness and shown through
' Carregar, and AlimentaObjeto turns the screen back into a Substituicao for insert, update or
' delete. Two fields carry state between handlers: codigo is the key of the record on screen, and
' operacao tells Save and Cancel whether a new record or an edit is in progress. Employee and job
' lookups run on TextChanged, so typing or picking a code fills the related fields. Enter moves
' focus through the fields in a fixed order that ends on the Save button.
Imports Business

Public Class SubstituicaoForm
    ''' <summary>
    ''' Set to Inicio by New and to Editar by Alter; Save inserts when it is Inicio and updates
    ''' otherwise, and Cancel uses it to choose which record to reload.
    ''' </summary>
    Dim operacao As EnumHelper.Botoes
    ''' <summary>
    ''' Key of the displayed record, or of the record being created after New; navigation, delete
    ''' and the duplicate check all depend on it, and an empty value blocks previous, next and
    ''' delete.
    ''' </summary>
    Dim codigo As String

    Private Sub SubstituicaoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area, e.g. a width of 1366 and a form
        ' width of 800 give a left edge of (1366 - 800) / 2 = 283.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        Dim substituicao As Substituicao
        ' Opens on the last record so the screen starts with data; if GetLast returns Nothing,
        ' Carregar leaves the fields empty.
        substituicao = New SubstituicaoBusiness().GetLast
        Carregar(substituicao)
        Trava(EnumHelper.Botoes.Inicio)
        Me.botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' When given Nothing, nothing is changed, including codigo, so the previous record stays on
    ''' screen and stays the key.
    ''' </summary>
    Private Sub Carregar(ByVal substituicao As Substituicao)
        If Not substituicao Is Nothing Then
            codigo = substituicao.Codigo
            ' Setting a code first fires its TextChanged lookup, which fills name, job, band and
            ' salary from the employee table; the lines that follow then overwrite those with the
            ' stored values, so this order must be kept.
            codigoSubstituidoTextBox.Text = substituicao.CodigoSubstituido
            nomeSubstituidoTextBox.Text = substituicao.NomeSubstituido
            cargoSubstituidoTextBox.Text = substituicao.CargoSubstituido
            faixaSalarialSubstituidoTextBox.Text = substituicao.FaixaSalarialSubstituido
            ' The stored value's text has its dot turned into a comma and is then formatted with
            ' two decimals, e.g. 1234.5 becomes "1234,5" and, under a culture with a comma decimal
            ' separator, shows as "1.234,50".
            salarioSubstituidoTextBox.Text = FormatNumber(substituicao.SalarioSubstituido.ToString.Replace(".", ","), 2)
            ' Same order as above: the substitute's lookup runs first and the stored fields
            ' assigned below replace what it filled in.
            codigoSubstitutoTextBox.Text = substituicao.CodigoSubstituto
            nomeSubstitutoTextBox.Text = substituicao.NomeSubstituto
            dataInicialTextBox.Text = substituicao.DtInicial
            dataFinalTextBox.Text = substituicao.DtFinal
            cargoSubstituirTextBox.Text = substituicao.CargoSubstituto
            faixaSalarialSubstitutoTextBox.Text = substituicao.FaixaSalarialSubstituto
            SalarioSubstitutoTextBox.Text = FormatNumber(substituicao.SalarioSubstituto.ToString.Replace(".", ","), 2)
        End If
    End Sub

    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        ' Passes the toolbar, the target state and the main frame to the shared helper that
        ' switches the screen between browse and edit modes.
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)
    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' Marks a new record, so Save checks for a duplicate code and inserts.
        operacao = EnumHelper.Botoes.Inicio
        Trava(EnumHelper.Botoes.Editar)
        Utils.Limpar(principalPanel, Nothing)
        codigoSubstituidoTextBox.Focus()
        ' The next key is one more than the value returned by GeraCodigo, e.g. 41 gives "42". It
        ' is only kept in codigo and shown nowhere, and it is set after the helper call on the
        ' main panel.
        codigo = New Business.SubstituicaoBusiness().GeraCodigo + 1
    End Sub
    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' An empty employee code is used as the sign that no record is loaded.
        If codigoSubstituidoTextBox.Text = "" Then
            MsgBox("Não foi encontrado registro para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = EnumHelper.Botoes.Editar
        Trava(EnumHelper.Botoes.Editar)
        codigoSubstituidoTextBox.Focus()
    End Sub
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Checks stop at the first failure, focus the faulty field and leave the form in edit
        ' mode. Blank fields are checked first, then date format, then date order, then that the
        ' two employees differ.
        If codigoSubstituidoTextBox.Text = "" Then
            MsgBox("Campo Código obrigatório em branco!", MsgBoxStyle.Information)
            codigoSubstituidoTextBox.Focus()
            Exit Sub
        End If
        If nomeSubstituidoTextBox.Text = "" Then
            MsgBox("Campo Nome obrigatório em branco, Código invalido!", MsgBoxStyle.Information)
            nomeSubstituidoTextBox.Focus()
            Exit Sub
        End If
        If codigoSubstitutoTextBox.Text = "" Then
            MsgBox("Campo Código obrigatório em branco!")
            codigoSubstitutoTextBox.Focus()
            Exit Sub
        End If
        If nomeSubstitutoTextBox.Text = "" Then
            MsgBox("Campo Nome obrigatório em branco, Código invalido!", MsgBoxStyle.Information)
            nomeSubstitutoTextBox.Focus()
            Exit Sub
        End If
        If dataInicialTextBox.Text = "" Then
            MsgBox("Campo Data Inicial obrigatorio em branco!", MsgBoxStyle.Information)
            dataInicialTextBox.Focus()
            Exit Sub
        End If
        If dataFinalTextBox.Text = "" Then
            MsgBox("Campo Data Final obrigatório em branco!", MsgBoxStyle.Information)
            dataFinalTextBox.Focus()
            Exit Sub
        End If
        If cargoSubstituirTextBox.Text = "" Then
            MsgBox("Campo Cargo a Substitutir obrigatório em branco!", MsgBoxStyle.Information)
            cargoSubstituirTextBox.Focus()
            Exit Sub
        End If
        ' The job description is filled by the TextChanged lookup on the job code, so a blank
        ' description means the lookup found nothing for that code.
        If cargoSubstituirDescricaoTextBox.Text = "" Then
            MsgBox("Campo Cargo a Substitutir invalido!", MsgBoxStyle.Information)
            cargoSubstituirDescricaoTextBox.Focus()
            Exit Sub
        End If
        ' IsDate is checked before CDate below, so the conversion used for the order check cannot
        ' fail on text that is not a date.
        If Not IsDate(dataInicialTextBox.Text) Then
            MsgBox("Campo Data Inicial inválido!", MsgBoxStyle.Information)
            dataInicialTextBox.Focus()
            Exit Sub
        End If
        If Not IsDate(dataFinalTextBox.Text) Then
            MsgBox("Campo Data Final inválido!", MsgBoxStyle.Information)
            dataFinalTextBox.Focus()
            Exit Sub
        End If
        ' Equal dates pass, so a substitution can last a single day.
        If CDate(dataInicialTextBox.Text) > CDate(dataFinalTextBox.Text) Then
            MsgBox("Data Inícial maior que Final!", MsgBoxStyle.Information)
            dataFinalTextBox.Focus()
            Exit Sub
        End If
        ' The codes are compared as text, exactly as typed.
        If codigoSubstituidoTextBox.Text = codigoSubstitutoTextBox.Text Then
            MsgBox("Campo Codigo Substituto não pode ser igual ao substituído!", MsgBoxStyle.Information)
            codigoSubstitutoTextBox.Focus()
            Exit Sub
        End If
        Dim substituicao As Substituicao
        substituicao = AlimentaObjeto()
        Dim resultado As Boolean
        If operacao = EnumHelper.Botoes.Inicio Then
            ' Only new records are checked against existing keys; on an edit, codigo comes from
            ' the loaded record.
            If New SubstituicaoBusiness().VerificarCodigo(codigo) > 0 Then
                MsgBox("Código já existente!", MsgBoxStyle.Information)
                Exit Sub
            End If
            resultado = New SubstituicaoBusiness().Insert(substituicao)
        Else
            resultado = New SubstituicaoBusiness().Update(substituicao)
        End If

        ' On failure the screen stays in edit mode with the typed data so the user can try again;
        ' on success the toolbar goes back to browse mode.
        If resultado = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(EnumHelper.Botoes.Inicio)
        End If
    End Sub
    ''' <summary>
    ''' Copies codigo and every field into a new Substituicao. Salary text is converted back to dot
    ''' decimals, e.g. "1.234,50" loses its thousands dot to give "1234,50", and the comma then
    ''' becomes a dot to give "1234.50".
    ''' </summary>
    Private Function AlimentaObjeto() As Substituicao
        Dim substituicao As New Substituicao
        substituicao.Codigo = codigo
        substituicao.CodigoSubstituido = codigoSubstituidoTextBox.Text
        substituicao.NomeSubstituido = nomeSubstituidoTextBox.Text
        substituicao.CargoSubstituido = cargoSubstituidoTextBox.Text
        substituicao.FaixaSalarialSubstituido = faixaSalarialSubstituidoTextBox.Text
        substituicao.SalarioSubstituido = salarioSubstituidoTextBox.Text.Replace(".", "").Replace(",", ".")
        substituicao.CodigoSubstituto = codigoSubstitutoTextBox.Text
        substituicao.NomeSubstituto = nomeSubstitutoTextBox.Text
        substituicao.DtInicial = dataInicialTextBox.Text
        substituicao.DtFinal = dataFinalTextBox.Text
        substituicao.CargoSubstituto = cargoSubstituirTextBox.Text
        substituicao.FaixaSalarialSubstituto = faixaSalarialSubstitutoTextBox.Text
        substituicao.SalarioSubstituto = SalarioSubstitutoTextBox.Text.Replace(".", "").Replace(",", ".")
        Return substituicao
    End Function

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        ' The check uses codigo, not the text boxes, so after New it holds the key generated there
        ' even though no record exists yet.
        If codigo = "" Then
            MsgBox("Não foi encontrado registro para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim resultadoMessageBox As MsgBoxResult = MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        ' 7 is MsgBoxResult.No; any other answer goes on to delete.
        If resultadoMessageBox = 7 Then Exit Sub

        Dim substituicao As Substituicao
        ' The delete sends an object built from the current screen, so its key is the current
        ' codigo.
        substituicao = AlimentaObjeto()
        Dim resultado As Boolean
        resultado = New SubstituicaoBusiness().Delete(substituicao)

        If resultado = False Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After a delete the last record is shown; if none remain, Carregar gets Nothing and
            ' the deleted data stays on screen.
            substituicao = New SubstituicaoBusiness().GetLast
            Carregar(substituicao)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim substituicao As New Substituicao

        ' A cancelled New reloads the last record, because the generated codigo does not exist
        ' yet. A cancelled edit reloads the stored copy of the same record, which discards the
        ' changes.
        If operacao = EnumHelper.Botoes.Inicio Then
            substituicao = New SubstituicaoBusiness().GetLast
        Else
            substituicao = New SubstituicaoBusiness().GetSubstituicao(codigo)
        End If
        Carregar(substituicao)
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim f As New PesquisaSubstituicaoForm
        Dim resultado As DialogResult = f.ShowDialog
        ' The dialog result is ignored; a record is loaded only when the search form's Codigo is
        ' not Nothing.
        If Not f.Codigo Is Nothing Then
            Dim substituicao As New Substituicao
            substituicao = New SubstituicaoBusiness().GetSubstituicao(f.Codigo)
            Carregar(substituicao)
        End If
        f.Dispose()
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Dim substituicao As New Substituicao
        ' First and last need no current key, unlike previous and next.
        substituicao = New SubstituicaoBusiness().GetFirst
        Carregar(substituicao)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If codigo = "" Then Exit Sub
        Dim substituicao As New Substituicao
        ' The current key is the anchor for moving one record back.
        substituicao = New SubstituicaoBusiness().GetPrevious(codigo)
        Carregar(substituicao)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigo = "" Then Exit Sub
        Dim substituicao As New Substituicao
        ' The current key is the anchor for moving one record forward.
        substituicao = New SubstituicaoBusiness().GetNext(codigo)
        Carregar(substituicao)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Dim substituicao As New Substituicao
        substituicao = New SubstituicaoBusiness().GetLast
        Carregar(substituicao)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New Stimulsoft.Report.StiReport
        Dim substituicao As New List(Of Business.Substituicao)
        ' The report lists every substitution record, not only the one on screen, along with the
        ' company data from GetFirma.
        substituicao = New Business.SubstituicaoBusiness().List()

        Dim firma As New Firma
        firma = New FirmaBusiness().GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Substituicao.mrt")
        ' Clears any data sources stored in the template, so the report reads only the objects
        ' registered below under the names "Firma" and "Substituicao".
        report.Dictionary.Databases.Clear()
        ' The template must declare a variable named "usuario"; it receives the current user from
        ' the shared business state.
        report.Dictionary.Variables.Item("usuario").Value = Business.[Shared].Usuario
        report.RegData("Firma", firma)
        report.RegData("Substituicao", substituicao)
        report.Compile()
        report.Show()
    End Sub

    Private Sub codigoSubstituidoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoSubstituidoTextBox.KeyPress
        ' The key is turned into its character code for the shared filter, and a returned 0 means
        ' the key is rejected by marking the event handled.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub cargoSubstituidoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cargoSubstituidoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub faixaSalarialSubstituidoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles faixaSalarialSubstituidoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub salarioSubstituidoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles salarioSubstituidoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Salary fields use the decimal filter, which also gets the text box itself, while code,
        ' job and band fields only accept digits.
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub codigoSubstitutoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoSubstitutoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub dataInicialTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataInicialTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Date boxes accept only digits from the filter, and the slashes are added here.
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
        ' KeyPress fires before the character is inserted, so with "15" already typed, the next
        ' accepted digit first adds "/" and then lands after it as "15/0"; the same happens at
        ' length 5 to give "15/03/2". Backspace (8) and rejected keys (0) add nothing.
        If (Len(dataInicialTextBox.Text) = 2 Or Len(dataInicialTextBox.Text) = 5) And
           KeyAscii <> 8 And KeyAscii <> 0 Then
            dataInicialTextBox.Text = dataInicialTextBox.Text & "/"
            ' Moves the caret to the end so the pending character goes after the added slash and
            ' not before it.
            dataInicialTextBox.SelectionStart = Len(dataInicialTextBox.Text) + 1
        End If
    End Sub
    Private Sub dataFinalTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataFinalTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
        ' Same slash insertion as the start date, at lengths 2 and 5.
        If (Len(dataFinalTextBox.Text) = 2 Or Len(dataFinalTextBox.Text) = 5) And
           KeyAscii <> 8 And KeyAscii <> 0 Then
            dataFinalTextBox.Text = dataFinalTextBox.Text & "/"
            dataFinalTextBox.SelectionStart = Len(dataFinalTextBox.Text) + 1
        End If
    End Sub
    Private Sub cargoSubstituirTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cargoSubstituirTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub faixaSalarialSubstitutoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles faixaSalarialSubstitutoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub SalarioSubstitutoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SalarioSubstitutoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub codigoSubstituidoTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles codigoSubstituidoTextBox.KeyDown
        ' Enter on an empty code opens the employee search; writing its codigo into the box fires
        ' TextChanged, which fills the related fields.
        If e.KeyCode = Keys.Enter Then
            If codigoSubstituidoTextBox.Text = "" Then
                Dim f As New PesquisaFuncionarioForm
                Dim resultado As DialogResult = f.ShowDialog()
                codigoSubstituidoTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If
        ' Enter always moves on, whether or not the search ran; next comes the replaced employee's
        ' job.
        If e.KeyCode = Keys.Enter Then
            cargoSubstituidoTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change, including each keystroke and the loads done by Carregar and Limpar. An
    ''' unknown or partial code clears the name, job, band and salary, so a blank name at save time
    ''' means the code did not match an employee.
    ''' </summary>
    Private Sub codigoSubstituidoTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoSubstituidoTextBox.TextChanged
        Dim funcionario As New Funcionario
        funcionario = New FuncionarioBusiness().GetFuncionario(codigoSubstituidoTextBox.Text)
        If Not funcionario Is Nothing Then
            nomeSubstituidoTextBox.Text = funcionario.Nome
            cargoSubstituidoTextBox.Text = funcionario.CGFUNCAO
            faixaSalarialSubstituidoTextBox.Text = funcionario.FxsAL
            salarioSubstituidoTextBox.Text = FormatNumber(funcionario.Salario, 2)
        Else
            nomeSubstituidoTextBox.Text = ""
            cargoSubstituidoTextBox.Text = ""
            faixaSalarialSubstituidoTextBox.Text = ""
            salarioSubstituidoTextBox.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same lookup for the substitute; the job found fills the job to be covered, which the save
    ''' check needs to resolve to a description.
    ''' </summary>
    Private Sub codigoSubstitutoTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoSubstitutoTextBox.TextChanged
        Dim funcionario As New Funcionario
        funcionario = New FuncionarioBusiness().GetFuncionario(codigoSubstitutoTextBox.Text)
        If Not funcionario Is Nothing Then
            nomeSubstitutoTextBox.Text = funcionario.Nome
            cargoSubstituirTextBox.Text = funcionario.CGFUNCAO
            faixaSalarialSubstitutoTextBox.Text = funcionario.FxsAL
            SalarioSubstitutoTextBox.Text = FormatNumber(funcionario.Salario, 2)
        Else
            nomeSubstitutoTextBox.Text = ""
            cargoSubstituirTextBox.Text = ""
            faixaSalarialSubstitutoTextBox.Text = ""
            SalarioSubstitutoTextBox.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' After the substitute code, Enter goes to the start date.
    ''' </summary>
    Private Sub codigoSubstitutoTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles codigoSubstitutoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If codigoSubstitutoTextBox.Text = "" Then
                Dim f As New PesquisaFuncionarioForm
                Dim resultado As DialogResult = f.ShowDialog()
                codigoSubstitutoTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            dataInicialTextBox.Focus()
        End If
    End Sub
    Private Sub dataInicialTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dataInicialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            dataFinalTextBox.Focus()
        End If
    End Sub
    Private Sub dataFinalTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dataFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            cargoSubstituirTextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter on an empty job code opens the job search, and the chosen code fires the description
    ''' lookup.
    ''' </summary>
    Private Sub cargoSubstituirTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cargoSubstituirTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cargoSubstituirTextBox.Text = "" Then
                Dim f As New PesquisaFuncaoForm
                Dim resultado As DialogResult = f.ShowDialog()
                cargoSubstituirTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            faixaSalarialSubstitutoTextBox.Focus()
        End If
    End Sub
    Private Sub faixaSalarialSubstitutoTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles faixaSalarialSubstitutoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            SalarioSubstitutoTextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' End of the Enter chain: focus goes to the toolbar and Save is selected, so the next Enter
    ''' can save.
    ''' </summary>
    Private Sub SalarioSubstitutoTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles SalarioSubstitutoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub
    ''' <summary>
    ''' Job search for the replaced employee, then on to its salary band.
    ''' </summary>
    Private Sub cargoSubstituidoTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cargoSubstituidoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cargoSubstituidoTextBox.Text = "" Then
                Dim f As New PesquisaFuncaoForm
                Dim resultado As DialogResult = f.ShowDialog()
                cargoSubstituidoTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            faixaSalarialSubstituidoTextBox.Focus()
        End If
    End Sub
    Private Sub faixaSalarialSubstituidoTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles faixaSalarialSubstituidoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            salarioSubstituidoTextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Links the replaced employee's block to the substitute's block in the Enter chain.
    ''' </summary>
    Private Sub salarioSubstituidoTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles salarioSubstituidoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            codigoSubstitutoTextBox.Focus()
        End If
    End Sub

    Private Sub cargoSubstituidoTextBox_TextChanged(sender As Object, e As EventArgs) Handles cargoSubstituidoTextBox.TextChanged
        ' Shows the description returned by FuncaoBusiness for each change of the job code.
        cargoDescricaoSubstituidoTextBox.Text = New FuncaoBusiness().GetSingle(cargoSubstituidoTextBox.Text)
    End Sub
    Private Sub cargoSubstituirTextBox_TextChanged(sender As Object, e As EventArgs) Handles cargoSubstituirTextBox.TextChanged
        ' This description is the field Save checks to confirm the job to be covered is valid.
        cargoSubstituirDescricaoTextBox.Text = New FuncaoBusiness().GetSingle(cargoSubstituirTextBox.Text)
    End Sub
    ''' <summary>
    ''' Returns True when any SubstituicaoForm is in Application.OpenForms, including this instance
    ''' once it is open.
    ''' </summary>
    Function VerificaAbertura()
        Dim abertura = From c As SubstituicaoForm In Application.OpenForms.OfType(Of SubstituicaoForm)()

        If abertura.Any Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Load runs before the form is visible, so focus is set to the toolbar and New again once the
    ''' form is shown.
    ''' </summary>
    Private Sub SubstituicaoForm_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Me.botoesToolStrip.Focus()
        novoButton.Select()
    End Sub
End Class

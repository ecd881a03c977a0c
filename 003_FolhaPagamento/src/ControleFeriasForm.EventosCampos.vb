' Handles the keyboard and click events behind the form's code and date fields, its record
' navigation buttons and its payment query grid. Numeric and date boxes filter keys through
' Utils.SoNumeros, and the date boxes also insert slashes so typed digits form dd/mm/yyyy. Code
' boxes look up a description on every text change, and on Enter they open a search dialog when
' empty and then move focus along a fixed chain. The navigation buttons fetch a ControleFerias
' record and pass it to CarregarFuncionario. The query button validates the function code and
' payment date before binding the grid.
Imports Business

Imports DevExpress.XtraEditors

Partial Public Class ControleFeriasForm
    Inherits System.Windows.Forms.Form

#Region "Eventos Nao Chamados na Logica"
    ''' <summary>
    ''' Enter in the document date jumps to the cancellation note, and Enter there jumps on to the
    ''' save button.
    ''' </summary>
    Private Sub dataDocumentoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataDocumentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.observacaoCancelamentoTextBox.Focus()
        End If
    End Sub

    Private Sub dataDocumentoTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dataDocumentoTextBox.KeyPress
        ' The typed character goes through SoNumeros as a Short code, and only the value it
        ' returns is tested below.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        ' A zero from SoNumeros marks a key to drop. Handled keeps it out of the box.
        If KeyAscii = 0 Then
            e.Handled = True
        End If

        ' A slash is appended when the box already holds "dd" or "dd/mm" and the key is accepted
        ' and is not backspace (8). For example, with "12" present, typing 0 makes the text "12/"
        ' before the key is inserted, giving "12/0". The slash goes at the end of the text
        ' whatever the caret position.
        If (Len(Me.dataDocumentoTextBox.Text) = 2 Or Len(Me.dataDocumentoTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            Me.dataDocumentoTextBox.Text = Me.dataDocumentoTextBox.Text & "/"
            ' The caret moves past the new slash so the pending character lands after it rather
            ' than before it.
            Me.dataDocumentoTextBox.SelectionStart = Len(Me.dataDocumentoTextBox.Text) + 1

        End If

    End Sub

    ''' <summary>
    ''' Focusing the tool strip first lets Select highlight the save button that sits on it.
    ''' </summary>
    Private Sub observacaoCancelamentoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles observacaoCancelamentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ToolStrip5.Focus()
            Me.gravarConvocacaoFeriasButton.Select()

        End If
    End Sub

    ''' <summary>
    ''' The starting employee code accepts only the keys SoNumeros lets through.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Every change, including each keystroke and a value set by the search dialog, looks up the
    ''' name with the raw text, so partial or empty codes are also passed to GetNome.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles funcionarioInicialTextBox.TextChanged
        Me.descricaoInicialTextBox.Text = (New FuncionarioBusiness).GetNome(Me.funcionarioInicialTextBox.Text)
    End Sub

    ''' <summary>
    ''' Enter in an empty box opens the employee search, and Enter always moves on to the function
    ''' field whether or not a code was typed.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown
        Dim form As PesquisaFuncionarioForm

        If e.KeyCode = Keys.Enter Then

            If Me.funcionarioInicialTextBox.Text = "" Then
                form = New PesquisaFuncionarioForm()
                ' The search is scoped to the shared year and month.
                form.Ano = CStr([Shared].Ano)
                form.Mes = CStr([Shared].Mes)

                Dim result As DialogResult = form.ShowDialog()
                ' The code read back from the dialog becomes the box text, which raises
                ' TextChanged and refreshes the employee name.
                Me.funcionarioInicialTextBox.Text = form.codigo
                form.Dispose()

            End If

        End If

        ' Runs after any search dialog has closed, so focus moves only once a code may have been
        ' filled in.
        If e.KeyCode = Keys.Enter Then
            Me.funcaoInicialTextBox.Focus()

        End If


    End Sub

    Private Sub funcaoInicialTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles funcaoInicialTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcaoInicialTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles funcaoInicialTextBox.TextChanged

        Me.descricaoFuncaoInicialTextBox.Text = (New FuncaoBusiness).GetSingle(Me.funcaoInicialTextBox.Text)

    End Sub

    ''' <summary>
    ''' The empty check comes before the Enter check here, but the effect matches the employee box:
    ''' the search opens only when Enter is pressed in an empty box.
    ''' </summary>
    Private Sub funcaoInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcaoInicialTextBox.KeyDown
        Dim form As PesquisaFuncaoForm


        If Me.funcaoInicialTextBox.Text = "" Then

            If e.KeyCode = Keys.Enter Then
                form = New PesquisaFuncaoForm()

                Dim result As DialogResult = form.ShowDialog()
                Me.funcaoInicialTextBox.Text = form.codigo
                form.Dispose()

            End If

        End If

        ' Enter in the starting function moves on to the RH control code whether or not the search
        ' ran.
        If e.KeyCode = Keys.Enter Then
            Me.rhControleTextBox.Focus()

        End If
    End Sub

    Private Sub rhControleTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rhControleTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' As with the other code boxes, each text change runs a description lookup with whatever text
    ''' is present.
    ''' </summary>
    Private Sub rhControleTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles rhControleTextBox.TextChanged

        Me.descricaoRhControleTextBox.Text = (New RHControleBusiness).GetDescricao(Me.rhControleTextBox.Text)

    End Sub

    ''' <summary>
    ''' An empty box on Enter opens the RH control search, and Enter then moves focus to the print
    ''' button on its tool strip.
    ''' </summary>
    Private Sub rhControleTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rhControleTextBox.KeyDown
        Dim form As PesquisaRhControleForm

        If e.KeyCode = Keys.Enter Then

            If Me.rhControleTextBox.Text = "" Then

                form = New PesquisaRhControleForm()
                Dim result As DialogResult = form.ShowDialog()
                Me.rhControleTextBox.Text = form.codigo
                form.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            Me.ToolStrip2.Focus()
            Me.imprimirVerificadoButton.Select()

        End If


    End Sub

    ''' <summary>
    ''' This function code feeds the payment query, which requires it to be numeric.
    ''' </summary>
    Private Sub codigoFuncaoTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles codigoFuncaoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Each change of the function code refreshes its description through FuncaoBusiness.GetSingle.
    ''' </summary>
    Private Sub codigoFuncaoTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles codigoFuncaoTextBox.TextChanged

        Me.descricaoFuncaoTextBox.Text = (New FuncaoBusiness).GetSingle(Me.codigoFuncaoTextBox.Text)


    End Sub

    ''' <summary>
    ''' Enter in an empty box opens the function search, and Enter then moves to the RH control
    ''' field.
    ''' </summary>
    Private Sub codigoFuncaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoFuncaoTextBox.KeyDown
        Dim form As PesquisaFuncaoForm

        If Me.codigoFuncaoTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                form = New PesquisaFuncaoForm()
                Dim result As DialogResult = form.ShowDialog()
                Me.codigoFuncaoTextBox.Text = form.codigo
                form.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            Me.rhControleTextBox.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Same digit filter and slash mask as the other date boxes, which produces the ten character
    ''' form the payment query checks for.
    ''' </summary>
    Private Sub dataPagamentoTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dataPagamentoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        If KeyAscii = 0 Then
            e.Handled = True
        End If

        ' A backspace is never followed by a slash, so erasing back to two or five characters does
        ' not add one.
        If (Len(Me.dataPagamentoTextBox.Text) = 2 Or Len(Me.dataPagamentoTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            Me.dataPagamentoTextBox.Text = Me.dataPagamentoTextBox.Text & "/"
            Me.dataPagamentoTextBox.SelectionStart = Len(Me.dataPagamentoTextBox.Text) + 1

        End If

    End Sub

    ''' <summary>
    ''' The new date box uses the same digit filter and slash mask.
    ''' </summary>
    Private Sub novaDataTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles novaDataTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        If KeyAscii = 0 Then
            e.Handled = True
        End If

        If (Len(Me.novaDataTextBox.Text) = 2 Or Len(Me.novaDataTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            Me.novaDataTextBox.Text = Me.novaDataTextBox.Text & "/"
            Me.novaDataTextBox.SelectionStart = Len(Me.novaDataTextBox.Text) + 1

        End If
    End Sub

    ''' <summary>
    ''' Builds the grid of launches for one function and payment date after both fields pass
    ''' validation.
    ''' </summary>
    Private Sub consultaButton_Click(sender As Object, e As EventArgs) Handles consultaButton.Click
        ' IsNumeric rejects blank text, which is the case the message reports, and it also
        ' guarantees the CInt below will succeed.
        If Not IsNumeric(Me.codigoFuncaoTextBox.Text) Then
            MsgBox("Campo Função obrigatório em branco!", MsgBoxStyle.Information)
            Me.codigoFuncaoTextBox.Focus()
            Exit Sub
        ElseIf Not IsDate(Me.dataPagamentoTextBox.Text) Or Me.dataPagamentoTextBox.TextLength <> 10 Then
            MsgBox("Data Pagamento Inválida!", MsgBoxStyle.Critical)
            Me.dataPagamentoTextBox.Focus()
            Exit Sub
        End If
        ' The entries listed are the ones the confirmation changes.
        Me.GridControl1.DataSource = New FeriasLancamentoBusiness().ListPagamentoFuncao(CInt(Me.codigoFuncaoTextBox.Text), CDate(Me.dataPagamentoTextBox.Text))
        Me.GridControl1.Refresh()
    End Sub

#Region "Visualização Dados"
    ''' <summary>
    ''' The acquisition period start date uses the same digit filter and slash mask.
    ''' </summary>
    Private Sub aquisitivoInicialPeriodoAquiTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles aquisitivoInicialPeriodoAquiTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        If KeyAscii = 0 Then
            e.Handled = True
        End If

        If (Len(Me.aquisitivoInicialPeriodoAquiTextBox.Text) = 2 Or Len(Me.aquisitivoInicialPeriodoAquiTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            Me.aquisitivoInicialPeriodoAquiTextBox.Text = Me.aquisitivoInicialPeriodoAquiTextBox.Text & "/"
            Me.aquisitivoInicialPeriodoAquiTextBox.SelectionStart = Len(Me.aquisitivoInicialPeriodoAquiTextBox.Text) + 1

        End If
    End Sub

    ''' <summary>
    ''' Enter moves through the period fields in order: start, end, payment limit, then the save
    ''' button.
    ''' </summary>
    Private Sub aquisitivoInicialPeriodoAquiTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles aquisitivoInicialPeriodoAquiTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.aquisitivoFinalPeriodoAquiTextBox.Focus()
        End If
    End Sub

    Private Sub aquisitivoFinalPeriodoAquiTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles aquisitivoFinalPeriodoAquiTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.limitePagaPeriAquiTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The first record is passed to CarregarFuncionario without a null check, unlike the previous
    ''' and next buttons.
    ''' </summary>
    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        Dim registro As ControleFerias = (New ControleFeriasBusiness).GetFirst()
        CarregarFuncionario(registro)
    End Sub

    ''' <summary>
    ''' Previous needs a loaded record code to step from, and CInt will fail if that text is not
    ''' numeric.
    ''' </summary>
    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        If Me.codigoTextBox.Text <> "" Then
            Dim registro As ControleFerias = (New ControleFeriasBusiness).GetPrevious(CInt(Me.codigoTextBox.Text))
            ' TypeOf is False for Nothing, so reaching the start of the list leaves the current
            ' record on screen.
            If TypeOf registro Is ControleFerias Then
                Me.CarregarFuncionario(registro)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Next mirrors previous, stepping forward from the displayed code and ignoring a Nothing
    ''' result at the end.
    ''' </summary>
    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        If Me.codigoTextBox.Text <> "" Then
            Dim registro As ControleFerias = (New ControleFeriasBusiness).GetNext(CInt(Me.codigoTextBox.Text))
            If TypeOf registro Is ControleFerias Then
                Me.CarregarFuncionario(registro)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The last record is loaded directly, in the same way as the first button.
    ''' </summary>
    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        Dim registro As ControleFerias = (New ControleFeriasBusiness).Getlast()
        CarregarFuncionario(registro)
    End Sub


    ''' <summary>
    ''' The acquisition period end date uses the same digit filter and slash mask.
    ''' </summary>
    Private Sub aquisitivoFinalPeriodoAquiTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles aquisitivoFinalPeriodoAquiTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        If KeyAscii = 0 Then
            e.Handled = True
        End If

        If (Len(Me.aquisitivoFinalPeriodoAquiTextBox.Text) = 2 Or Len(Me.aquisitivoFinalPeriodoAquiTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            Me.aquisitivoFinalPeriodoAquiTextBox.Text = Me.aquisitivoFinalPeriodoAquiTextBox.Text & "/"
            Me.aquisitivoFinalPeriodoAquiTextBox.SelectionStart = Len(Me.aquisitivoFinalPeriodoAquiTextBox.Text) + 1

        End If

    End Sub

    ''' <summary>
    ''' Enter in the payment limit selects the period save button through its tool strip.
    ''' </summary>
    Private Sub limitePagaPeriAquiTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles limitePagaPeriAquiTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ToolStrip4.Focus()
            Me.gravarPeriodoAquiButton.Select()

        End If
    End Sub

    ''' <summary>
    ''' The payment limit date uses the same digit filter and slash mask.
    ''' </summary>
    Private Sub limitePagaPeriAquiTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles limitePagaPeriAquiTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        If KeyAscii = 0 Then
            e.Handled = True
        End If

        If (Len(Me.limitePagaPeriAquiTextBox.Text) = 2 Or Len(Me.limitePagaPeriAquiTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            Me.limitePagaPeriAquiTextBox.Text = Me.limitePagaPeriAquiTextBox.Text & "/"
            Me.limitePagaPeriAquiTextBox.SelectionStart = Len(Me.limitePagaPeriAquiTextBox.Text) + 1

        End If
    End Sub
#End Region

    ''' <summary>
    ''' The verified date uses the same digit filter and slash mask.
    ''' </summary>
    Private Sub dataVerificadoTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dataVerificadoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        If KeyAscii = 0 Then
            e.Handled = True
        End If

        ' An insertion at length 2 or 5 yields "dd/" or "dd/mm/", so eight digits fill all ten
        ' characters.
        If (Len(Me.dataVerificadoTextBox.Text) = 2 Or Len(Me.dataVerificadoTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            Me.dataVerificadoTextBox.Text = Me.dataVerificadoTextBox.Text & "/"
            Me.dataVerificadoTextBox.SelectionStart = Len(Me.dataVerificadoTextBox.Text) + 1

        End If

    End Sub
#End Region

End Class

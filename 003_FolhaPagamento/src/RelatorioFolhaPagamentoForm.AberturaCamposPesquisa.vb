' Drives the search fields of a payroll report form. On load it centers the form, fills the
' calculation-type combo from RelatorioFolhaPagamentoBusiness.VerificaTipoCalculo for the shared
' year and month, picks an entry, and then fills both period combos from VerificaPeriodo.
' TipoCalculo reads the two-character code at the start of the selected entry to set IDTipoCalculo
' and TipoCalc and to retitle the form, and TipoCalc is later passed to the employee search
' dialog. The employee, section and function code boxes look up their descriptions on each text
' change. The boxes with key handlers filter keystrokes through Utils.SoNumeros, open a modal
' search on Enter when empty, and then move focus on.
Imports Business

Partial Public Class RelatorioFolhaPagamentoForm
    Inherits System.Windows.Forms.Form

    Private WithEvents vinculo1TextBox As System.Windows.Forms.TextBox
    Private WithEvents dataFinalTextBox As System.Windows.Forms.TextBox
    Private WithEvents dataInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents vinculo5TextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Returns True when any RelatorioFolhaPagamentoForm is among Application.OpenForms, which
    ''' includes this instance once it is shown; with no As clause the result is a Boolean typed as
    ''' Object.
    ''' </summary>
    Public Function VerificaAbertura()
        Dim forms = Application.OpenForms.OfType(Of RelatorioFolhaPagamentoForm)()

        If forms.Any = True Then
            Return True
        Else
            Return False
        End If

    End Function
    Private Sub RelatorioFolhaPagamentoForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        ' Centers the form on the primary screen's working area; the / divisions give Doubles that
        ' are rounded into the Point, e.g. a working width of 1366 and a form width of 800 give X
        ' = 283.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        ' folhaEducacaoCheckBox is made visible only when [Shared].Empresa is 17; otherwise it
        ' keeps its designer visibility.
        If [Shared].Empresa = 17 Then

            folhaEducacaoCheckBox.Visible = True
        End If


        ' The combo must be filled before TipoCalculo runs, because TipoCalculo reads the selected
        ' entry's text; with no selection it exits and leaves TipoCalc and the title unchanged.
        AlimentaTipocalculo([Shared].Ano, [Shared].Mes) : TipoCalculo()

        ' When IDTipoCal holds a code, the loop selects each entry in turn and stops at the first
        ' whose first two characters equal it; if none matches, the last entry stays selected.
        If IDTipoCal <> Nothing Then

            Dim TipoCbo As Integer = tipoCalculoComboBox.Items.Count

            ' Define o Tipo calculo se for de outro Form

            For IndexTipo = 0 To TipoCbo - 1

                tipoCalculoComboBox.SelectedIndex = IndexTipo

                If IDTipoCal = Mid(tipoCalculoComboBox.Text, 1, 2) Then
                    Exit For
                End If

            Next

        Else

            ' With no selection the text is blanked; otherwise the first entry is selected.
            If tipoCalculoComboBox.SelectedIndex = -1 Then
                tipoCalculoComboBox.Text = ""
            Else
                tipoCalculoComboBox.SelectedIndex = 0
            End If

        End If


        ' Ano and Mes only preselect the period text; the period list itself comes from
        ' VerificaPeriodo, which takes no arguments.
        CarregaPeriodo([Shared].Ano, [Shared].Mes)

    End Sub

    Private Sub AlimentaTipocalculo(ByVal Ano As Integer, Mes As Integer)

        Try

            Dim calc = New RelatorioFolhaPagamentoBusiness

            ' Lista is late bound as Object, so IdTipoCalculo, Descricao and Id are resolved at
            ' run time, and a missing member throws into the Catch.
            Dim Lista As Object = calc.VerificaTipoCalculo(Ano, Mes)

            Dim TipoCalc As List(Of String) = New List(Of String)
            TipoCalc.Clear()

            ' A Nothing list throws here and is reported by the Catch, so the combo keeps
            ' its previous binding.
            For Each Linha In Lista

                TipoCalc.Add(Linha.IdTipoCalculo & " - " & Linha.Descricao & " (" & Linha.Id & ")")

            Next

            Dim dt As New DataTable

            dt.Columns.Add("id", System.Type.GetType("System.String"))
            dt.Columns.Add("descricao", System.Type.GetType("System.String"))


            For Each TipoCal In TipoCalc

                ' The value is the first two characters of the display text, e.g. IdTipoCalculo
                ' 10, Descricao X and Id 5 give the row ("10", "10 - X (5)"); a one-digit
                ' IdTipoCalculo such as 5 would give the value "5 " with a trailing space.
                dt.Rows.Add(Mid(TipoCal, 1, 2), TipoCal)

            Next

            Dim ds As New DataSet
            ds.Tables.Add(dt)

            If Lista IsNot Nothing Then
                tipoCalculoComboBox.DisplayMember = "descricao"
                tipoCalculoComboBox.ValueMember = "id"
                tipoCalculoComboBox.DataSource = ds.Tables(0).DefaultView
            End If

        Catch ex As Exception
            ' The error is shown rather than rethrown, so Load still goes on to TipoCalculo and
            ' the period load.
            MessageBox.Show("Erro ao carregar os tipos de cálculo: " & ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Classifies the selected entry by its two-character code: 10 to 13 and 40 give M, 20 to 22
    ''' give D, and 30 and 31 give REC; any other code leaves TipoCalc and the checkbox as they
    ''' were.
    ''' </summary>
    Public Sub TipoCalculo()
        If tipoCalculoComboBox.SelectedIndex = -1 Then Exit Sub

        IDTipoCalculo = Mid(tipoCalculoComboBox.Text, 1, 2)

        ' Mid returns a String that is compared with Integer literals, so each comparison converts
        ' the text to a number at run time; "10" matches 10, while non-numeric leading characters
        ' throw InvalidCastException, and Or evaluates every operand.
        If Mid(tipoCalculoComboBox.Text, 1, 2) = 10 _
        Or Mid(tipoCalculoComboBox.Text, 1, 2) = 11 _
        Or Mid(tipoCalculoComboBox.Text, 1, 2) = 12 _
        Or Mid(tipoCalculoComboBox.Text, 1, 2) = 13 _
        Or Mid(tipoCalculoComboBox.Text, 1, 2) = 40 Then
            TipoCalc = "M"
            ' previdenciaFec13SalarioCheckBox can be ticked only for D codes; for M and REC it is
            ' disabled and cleared, so a tick from an earlier D selection does not stay set.
            previdenciaFec13SalarioCheckBox.Enabled = False
            previdenciaFec13SalarioCheckBox.CheckState = CheckState.Unchecked
        ElseIf Mid(tipoCalculoComboBox.Text, 1, 2) = 20 _
            Or Mid(tipoCalculoComboBox.Text, 1, 2) = 21 _
            Or Mid(tipoCalculoComboBox.Text, 1, 2) = 22 Then
            TipoCalc = "D"
            previdenciaFec13SalarioCheckBox.Enabled = True
        ElseIf Mid(tipoCalculoComboBox.Text, 1, 2) = 30 _
            Or Mid(tipoCalculoComboBox.Text, 1, 2) = 31 Then
            TipoCalc = "REC"
            previdenciaFec13SalarioCheckBox.Enabled = False
            previdenciaFec13SalarioCheckBox.CheckState = CheckState.Unchecked
        End If


        ' The title follows TipoCalc and the shared month and year; with Mes 3, MonthName gives
        ' the third month's name in the current culture and ProperCase capitalizes it. If TipoCalc
        ' is none of the three values, Text is left as it is.
        If TipoCalc = "REC" Then Text = "Folha de Pagamento - Rescisão / " & StrConv(MonthName([Shared].Mes), VbStrConv.ProperCase) & " / " & [Shared].Ano & "  [RelatorioFolhaPagamentoForm]"

        If TipoCalc = "D" Then Text = "Folha de Pagamento - 13º Salário / " & StrConv(MonthName([Shared].Mes), VbStrConv.ProperCase) & " / " & [Shared].Ano & "  [RelatorioFolhaPagamentoForm]"

        If TipoCalc = "M" Then Text = "Folha de Pagamento - " & StrConv(MonthName([Shared].Mes), VbStrConv.ProperCase) & " / " & [Shared].Ano & "  [RelatorioFolhaPagamentoForm]"

    End Sub

    ''' <summary>
    ''' Fills the initial and final period combos from the same VerificaPeriodo rows, each formatted
    ''' as two-digit month, slash, year; e.g. MES 3 becomes "03/" followed by the year, with value
    ''' "03".
    ''' </summary>
    Public Sub CarregaPeriodo(ByVal Ano As Integer, ByVal Mes As Integer)

        Try

            Dim calc = New RelatorioFolhaPagamentoBusiness

            Dim Lista As Object = calc.VerificaPeriodo()

            Dim Periodo As List(Of String) = New List(Of String)
            ' Separate lists, tables and datasets give each combo its own data source; two combos
            ' bound to one source under the same BindingContext would share a current position and
            ' move together.
            Dim PeriodoFinal As List(Of String) = New List(Of String)

            Periodo.Clear()
            PeriodoFinal.Clear()

            ' A Nothing Lista throws here, before the IsNot Nothing checks below, and the Catch
            ' reports it, so those checks only see a non-Nothing list.
            For Each Linha In Lista

                Periodo.Add(Format(Linha.MES, "00") & "/" & Linha.ANO)

                PeriodoFinal.Add(Format(Linha.MES, "00") & "/" & Linha.ANO)

            Next

            Dim dt As New DataTable

            dt.Columns.Add("id", System.Type.GetType("System.String"))
            dt.Columns.Add("descricao", System.Type.GetType("System.String"))

            Dim dtFinal As New DataTable

            dtFinal.Columns.Add("id", System.Type.GetType("System.String"))
            dtFinal.Columns.Add("descricao", System.Type.GetType("System.String"))

            For Each TipoCal In Periodo
                dt.Rows.Add(Mid(TipoCal, 1, 2), TipoCal)
            Next

            For Each TipoCal In PeriodoFinal
                dtFinal.Rows.Add(Mid(TipoCal, 1, 2), TipoCal)
            Next

            Dim ds As New DataSet
            ds.Tables.Add(dt)
            Dim dsFinal As New DataSet
            dsFinal.Tables.Add(dtFinal)

            If Lista IsNot Nothing Then
                periodoInicialComboBox.DataSource = ds.Tables(0).DefaultView
                periodoInicialComboBox.DisplayMember = "descricao"
                periodoInicialComboBox.ValueMember = "id"
            End If

            If Lista IsNot Nothing Then
                periodoFinalComboBox.DataSource = dsFinal.Tables(0).DefaultView
                periodoFinalComboBox.DisplayMember = "descricao"
                periodoFinalComboBox.ValueMember = "id"
            End If

            ' Both combos are set by text to the given period, e.g. Mes 7 gives "07/" and the
            ' year; this runs after binding because assigning DataSource resets the selection.
            periodoInicialComboBox.Text = Format(Mes, "00") & "/" & Ano
            periodoFinalComboBox.Text = Format(Mes, "00") & "/" & Ano

        Catch ex As Exception
            ' On error the message is shown and both combos keep their previous contents.
            MessageBox.Show("Erro ao carregar os períodos: " & ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub funcionarioInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        funcionarioInicialTextBox.TextChanged

        ' Runs on every text change, including each keystroke and the code copied back from the
        ' search dialog, creating a new FuncionarioBusiness each time and showing GetNome's
        ' result.
        descricaoInicialTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioInicialTextBox.Text)

    End Sub

    Private Sub funcionarioInicialTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        funcionarioInicialTextBox.KeyDown

        ' Enter on an empty box opens the employee search modally, filtered by this form's
        ' TipoCalc and the shared year and month, so the filter reflects whatever TipoCalculo last
        ' set.
        If e.KeyCode = Keys.Enter Then

            If funcionarioInicialTextBox.Text = "" Then

                Dim pesquisa As New PesquisaFuncionarioForm With {.TipoCalc = Me.TipoCalc, .Ano = [Shared].Ano, .Mes = [Shared].Mes}
                Dim resultado As DialogResult = pesquisa.ShowDialog

                ' Codigo is copied whatever the dialog returned, which raises TextChanged and
                ' fills the name; the dialog is disposed only after Codigo is read.
                funcionarioInicialTextBox.Text = pesquisa.Codigo
                pesquisa.Dispose()

            End If
        End If

        ' Enter moves on to the final employee box whether or not the search ran.
        If e.KeyCode = Keys.Enter Then funcionarioFinalTextBox.Focus()

    End Sub
    Private Sub funcionarioInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles funcionarioInicialTextBox.KeyPress

        Dim Key As Short

        Key = Asc(e.KeyChar)
        ' A zero back from Utils.SoNumeros marks the typed character as rejected, and e.Handled =
        ' True stops it from reaching the box.
        Key = Utils.SoNumeros(Key, "")
        If Key = 0 Then
            e.Handled = True
        End If


    End Sub

    Private Sub funcionarioFinalTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        funcionarioFinalTextBox.TextChanged

        descricaoFinalTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioFinalTextBox.Text)

    End Sub

    Private Sub funcionarioFinalTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        funcionarioFinalTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then

            If funcionarioFinalTextBox.Text = "" Then

                ' Same search as the initial employee box, with the same TipoCalc, year and month
                ' filter.
                Dim pesquisa As New PesquisaFuncionarioForm With {.TipoCalc = Me.TipoCalc, .Ano = [Shared].Ano, .Mes = [Shared].Mes}
                Dim resultado As DialogResult = pesquisa.ShowDialog

                funcionarioFinalTextBox.Text = pesquisa.Codigo
                pesquisa.Dispose()

            End If
        End If

        If e.KeyCode = Keys.Enter Then

            ' Enter from the last employee field focuses the toolbar and selects imprimirButton.
            botoesToolStrip.Focus()
            imprimirButton.Select()

        End If

    End Sub

    Private Sub funcionarioFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles funcionarioFinalTextBox.KeyPress

        Dim Key As Short

        Key = Asc(e.KeyChar)
        ' Same Utils.SoNumeros filter as the initial employee box.
        Key = Utils.SoNumeros(Key, "")
        If Key = 0 Then
            e.Handled = True
        End If


    End Sub
    Private Sub secaoInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        secaoInicialTextBox.TextChanged

        ' GetSingle's result goes straight into the description box on every change, so each
        ' partial code is looked up as it is typed.
        descricaoSecaoInicialTextBox.Text = New SecaoBusiness().GetSingle(secaoInicialTextBox.Text)

    End Sub

    Private Sub secaoInicialTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        secaoInicialTextBox.KeyDown

        ' The empty check comes before the Enter check here, but the outcome matches the employee
        ' handlers: the search opens only on Enter with an empty box.
        If secaoInicialTextBox.Text = "" Then

            If e.KeyCode = Keys.Enter Then

                ' PesquisaSecaoForm opens without the year, month or TipoCalc values that the
                ' employee search receives.
                Dim pesquisa As New PesquisaSecaoForm
                Dim resultado As DialogResult = pesquisa.ShowDialog

                secaoInicialTextBox.Text = pesquisa.Codigo
                pesquisa.Dispose()

            End If
        End If

        ' Enter moves on to secaoFinalTextBox whether or not the search ran.
        If e.KeyCode = Keys.Enter Then secaoFinalTextBox.Focus()

    End Sub

    Private Sub secaoInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        secaoInicialTextBox.KeyPress

        Dim Key As Short

        Key = Asc(e.KeyChar)
        Key = Utils.SoNumeros(Key, "")
        If Key = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub secaoFinalTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        secaoFinalTextBox.TextChanged

        descricaoSecaoFinalTextBox.Text = New SecaoBusiness().GetSingle(secaoFinalTextBox.Text)

    End Sub

    Private Sub secaoFinalTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        secaoFinalTextBox.KeyDown


        If secaoFinalTextBox.Text = "" Then

            If e.KeyCode = Keys.Enter Then

                ' Same unfiltered section search as the initial box; Codigo is copied back before
                ' the form is disposed.
                Dim pesquisa As New PesquisaSecaoForm
                Dim resultado As DialogResult = pesquisa.ShowDialog

                secaoFinalTextBox.Text = pesquisa.Codigo
                pesquisa.Dispose()

            End If
        End If


        ' As with the final employee box, Enter hands focus to imprimirButton.
        If e.KeyCode = Keys.Enter Then

            botoesToolStrip.Focus()
            imprimirButton.Select()

        End If

    End Sub

    Private Sub secaoFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        secaoFinalTextBox.KeyPress

        Dim Key As Short

        Key = Asc(e.KeyChar)
        ' Same digit filter as the other code boxes.
        Key = Utils.SoNumeros(Key, "")
        If Key = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub funcaoInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        funcaoInicialTextBox.TextChanged

        ' Looks up the function description through FuncaoBusiness.GetSingle on each change.
        descricaoFuncaoInicialTextBox.Text = New FuncaoBusiness().GetSingle(funcaoInicialTextBox.Text)

    End Sub

    Private Sub funcaoInicialTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        funcaoInicialTextBox.KeyDown

        If funcaoInicialTextBox.Text = "" Then

            If e.KeyCode = Keys.Enter Then

                ' PesquisaFuncaoForm also receives no filter values; its Codigo is copied back and
                ' the form is then disposed.
                Dim pesquisa As New PesquisaFuncaoForm
                Dim resultado As DialogResult = pesquisa.ShowDialog

                funcaoInicialTextBox.Text = pesquisa.Codigo
                pesquisa.Dispose()

            End If
        End If

        ' Enter moves on to funcaoFinalTextBox whether or not the search ran.
        If e.KeyCode = Keys.Enter Then funcaoFinalTextBox.Focus()

    End Sub

    Private Sub funcaoInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        funcaoInicialTextBox.KeyPress

        Dim Key As Short

        Key = Asc(e.KeyChar)
        Key = Utils.SoNumeros(Key, "")
        If Key = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub funcaoFinalTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        funcaoFinalTextBox.TextChanged

        ' Description lookup for the final function code, mirroring the initial function box.
        descricaoFuncaoFinalTextBox.Text = New FuncaoBusiness().GetSingle(funcaoFinalTextBox.Text)

    End Sub

End Class

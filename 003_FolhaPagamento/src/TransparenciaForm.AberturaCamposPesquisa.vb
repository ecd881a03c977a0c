' Sets up the transparency report search screen. On load it centers the form, fills the
' calculation-type and provision-form combos, and derives the calculation kind from the selected
' type. It then applies the saved default report settings by finding radio buttons and check boxes
' whose names are built from those settings. The employee and section range boxes accept digits
' only and show the matching name or description as the code changes; Enter on an empty box opens
' a lookup dialog, and Enter always moves focus along the range toward the generate button. The
' selection button copies the exclusion lists chosen in SelecaoForm into this form's fields.
Imports Business
Partial Public Class TransparenciaForm
    Inherits System.Windows.Forms.Form

    Private Sub TransparenciaForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A value of 0 is FormWindowState.Normal, so the computed Location below takes effect.
        Me.WindowState = 0
        ' Centers the form in the primary screen's working area; for example, a working width of
        ' 1920 and a form width of 800 give X = 560.
        Me.Location = New System.Drawing.Point((Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        ' The combo must be bound first, because TipoCalculo and the IDTipoCal matching below both
        ' read its text.
        AlimentaTipocalculo([Shared].Ano, [Shared].Mes)
        AlimentaFormaProvimentoComboBox()
        TipoCalculo()
        ' The loaded defaults are kept in the padrao field and applied at once by Carregar.
        padrao = New TransparenciaBusiness().GetPadraoTransparencia
        Carregar(padrao)
        If IDTipoCal <> Nothing Then
            Dim count As Integer = tipoCalculoComboBox.Items.Count
            Dim encontrado As Boolean = False
            For x As Integer = 0 To count - 1
                tipoCalculoComboBox.SelectedIndex = x
                ' IDTipoCal is matched against the first two characters of each item's text,
                ' converted to a number. Each candidate index is selected in turn; if nothing
                ' matches, the selection is cleared.
                If IDTipoCal = Mid(tipoCalculoComboBox.Text, 1, 2) Then
                    encontrado = True
                    Exit For
                End If
            Next
            If Not encontrado Then
                tipoCalculoComboBox.SelectedIndex = -1
            End If
        Else
            ' With no preset type, the text is blanked when nothing is selected, otherwise the
            ' first item is chosen.
            If tipoCalculoComboBox.SelectedIndex = -1 Then
                tipoCalculoComboBox.Text = ""
            Else
                tipoCalculoComboBox.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies a saved default by finding controls by composed names across all nested containers;
    ''' a setting whose control is missing or of another type is skipped silently, and a Nothing
    ''' argument changes nothing.
    ''' </summary>
    Public Sub Carregar(padrao As PadraoTransparencia)
        If padrao Is Nothing Then
            Exit Sub
        End If
        ' Ordem "A" selects alfabeticaRadioButton; any other value selects numericaRadioButton.
        Dim ordemNome As Object = IIf(padrao.Ordem = "A", "alfabetica", "numerica")
        Dim ordemControles() = Me.Controls.Find(ordemNome & "RadioButton", True)
        If ordemControles.Length > 0 Then
            If TypeOf (ordemControles(0)) Is RadioButton Then
                Dim rb As RadioButton = TryCast(ordemControles(0), RadioButton)
                rb.Checked = True
            End If
        End If
        Dim tipo As String = padrao.TipoRelatorio
        ' The report type is used as part of the name, so TipoRelatorio "5" checks
        ' tipoRelatorio5RadioButton.
        Dim tipoControles() = Me.Controls.Find("tipoRelatorio" & tipo & "RadioButton", True)
        If tipoControles.Length > 0 Then
            If TypeOf (tipoControles(0)) Is RadioButton Then
                Dim rb As RadioButton = TryCast(tipoControles(0), RadioButton)
                rb.Checked = True
                ' The reference check box is only restored for report type 5, and only when
                ' IncluirReferencia is non-empty.
                If tipo = "5" Then
                    If padrao.IncluirReferencia <> "" AndAlso padrao.IncluirReferencia IsNot Nothing Then
                        Dim referenciaControles() = Me.Controls.Find("incluiReferenciaCheckBox", True)
                        If referenciaControles.Length > 0 Then
                            If TypeOf (referenciaControles(0)) Is CheckBox Then
                                Dim cb As CheckBox = TryCast(referenciaControles(0), CheckBox)
                                ' A CheckState of 1 is Checked.
                                cb.CheckState = 1
                            End If
                        End If
                    End If
                End If
                If tipo = "8" Then
                    ' Funcionario "E" selects efetivoRadioButton; anything else selects
                    ' comissionadoRadioButton.
                    Dim prefixoFuncionario As String = IIf(padrao.Funcionario = "E", "efetivo", "comissionado")
                    Dim funcionarioControles() = Me.Controls.Find(prefixoFuncionario & "RadioButton", True)
                    If funcionarioControles.Length > 0 Then
                        If TypeOf (funcionarioControles(0)) Is RadioButton Then
                            Dim prb As RadioButton = TryCast(funcionarioControles(0), RadioButton)
                            prb.Checked = True
                        End If
                    End If
                End If
            End If
        End If

        ' The relation choice is only restored when Resumido is set, since it sits inside this
        ' branch; Relacao "N" picks relacaoNominal, anything else relacaoCargoSal.
        If padrao.Resumido <> "" AndAlso padrao.Resumido IsNot Nothing Then
            Dim resumidoControles() = Me.Controls.Find("resumidoCheckBox", True)
            If resumidoControles.Length > 0 Then
                If TypeOf (resumidoControles(0)) Is CheckBox Then
                    Dim cb As CheckBox = TryCast(resumidoControles(0), CheckBox)
                    cb.CheckState = 1
                    Dim prefixoRelacao As Object = IIf(padrao.Relacao = "N", "relacaoNominal", "relacaoCargoSal")
                    Dim relacaoControles() = Me.Controls.Find(prefixoRelacao & "RadioButton", True)
                    If relacaoControles.Length > 0 Then
                        If TypeOf (relacaoControles(0)) Is RadioButton Then
                            Dim srb As RadioButton = TryCast(relacaoControles(0), RadioButton)
                            srb.Checked = True
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the calculation-type list for the given year and month; any failure while loading
    ''' leaves the combo unbound and shows the exception message.
    ''' </summary>
    Private Sub AlimentaTipocalculo(Ano As Integer, Mes As Integer)
        ' Any failure while loading leaves the combo unbound and is shown to the user.
        Try
            Dim tiposCalculo As Object
            ' The result is used late-bound, so each item must expose IdTipoCalculo, Descricao and
            ' Id.
            tiposCalculo = New RelatorioFolhaPagamentoBusiness().VerificaTipoCalculo(Ano, Mes)
            Dim descricao As New List(Of String)
            descricao.Clear()
            For Each item In tiposCalculo
                ' Calculation type 30 is left out of the list.
                If item.IdTipoCalculo <> 30 Then
                    ' An item with IdTipoCalculo 10, Descricao X and Id 5 becomes "10 - X (5)".
                    descricao.Add(item.IdTipoCalculo & " - " & item.Descricao & " (" & item.Id & ")")
                End If
            Next
            Dim dt As New DataTable
            dt.Columns.Add("id", Type.GetType("System.String"))
            dt.Columns.Add("descricao", Type.GetType("System.String"))
            For Each str As String In descricao
                ' The id column is the first two characters of that text, so "10 - X (5)" gives
                ' "10", while a one-digit type 5 gives "5 " (a five and a space).
                dt.Rows.Add(Mid(str, 1, 2), str)
            Next
            Dim ds As New DataSet
            ds.Tables.Add(dt)
            If tiposCalculo IsNot Nothing Then
                tipoCalculoComboBox.DisplayMember = "descricao"
                tipoCalculoComboBox.ValueMember = "id"
                tipoCalculoComboBox.DataSource = ds.Tables(0).DefaultView
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets IDTipoCalculo and TipoCalc from the first two characters of the selected item; with no
    ''' selection neither is touched.
    ''' </summary>
    Sub TipoCalculo()
        If tipoCalculoComboBox.SelectedIndex = -1 Then
        Else
            IDTipoCalculo = Mid(tipoCalculoComboBox.Text, 1, 2)
            ' The two-character prefix is compared as a number. Codes 10–13 and 40 give "M", 20–22
            ' give "D", and 30–31 give "REC". For example, "21 - X (7)" yields "D". Any other code
            ' leaves TipoCalc unchanged.
            If Mid(tipoCalculoComboBox.Text, 1, 2) = 10 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 11 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 12 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 13 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 40 Then
                TipoCalc = "M"
            ElseIf Mid(tipoCalculoComboBox.Text, 1, 2) = 20 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 21 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 22 Then
                TipoCalc = "D"
            ElseIf Mid(tipoCalculoComboBox.Text, 1, 2) = 30 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 31 Then
                TipoCalc = "REC"
            End If
        End If
    End Sub

    Private Sub AlimentaFormaProvimentoComboBox()
        ' DisplayMember and ValueMember are set before DataSource so that the binding uses them at
        ' once.
        formaProvimentoComboBox.DisplayMember = "Descricao"
        formaProvimentoComboBox.ValueMember = "Codigo"
        formaProvimentoComboBox.DataSource = New TransparenciaBusiness().AlimentaFormaProvimento
        ' Selecting index 0 requires the returned list to hold at least one item.
        formaProvimentoComboBox.SelectedIndex = 0
    End Sub

    Private Sub funcionarioInicialTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioInicialTextBox.TextChanged
        ' Runs on every keystroke, so the name box always reflects the code currently typed.
        Me.descricaoInicialTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioInicialTextBox.Text)
    End Sub

    Private Sub funcionarioInicialTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown
        ' When Enter is pressed on an empty box, it opens the employee lookup, filtered by the
        ' current TipoCalc and the shared year and month. The box receives pesquisa.codigo
        ' whatever the dialog result, which in turn fires TextChanged to fill the name.
        If e.KeyCode = Keys.Enter Then
            If funcionarioInicialTextBox.Text = "" Then
                Dim pesquisa As New PesquisaFuncionarioForm
                pesquisa.TipoCalc = TipoCalc
                pesquisa.Ano = [Shared].Ano
                pesquisa.Mes = [Shared].Mes
                Dim resultado As DialogResult = pesquisa.ShowDialog
                funcionarioInicialTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
        End If
        ' Enter moves to the final employee box whether or not the lookup was opened.
        If e.KeyCode = Keys.Enter Then
            funcionarioFinalTextBox.Focus()
        End If
    End Sub

    Private Sub funcionarioInicialTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        ' A zero from Utils.SoNumeros marks the key as rejected, and setting Handled keeps that
        ' character out of the box.
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcionarioFinalTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioFinalTextBox.TextChanged
        Me.descricaoFinalTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioFinalTextBox.Text)
    End Sub

    Private Sub funcionarioFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcionarioFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If funcionarioFinalTextBox.Text = "" Then
                Dim pesquisa As New PesquisaFuncionarioForm
                pesquisa.TipoCalc = TipoCalc
                pesquisa.Ano = [Shared].Ano
                pesquisa.Mes = [Shared].Mes
                Dim resultado As DialogResult = pesquisa.ShowDialog
                funcionarioFinalTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ' From the last employee box, Enter moves focus to the toolbar and then selects
            ' gerarButton.
            botoesToolStrip.Focus()
            gerarButton.Select()
        End If
    End Sub

    Private Sub funcionarioFinalTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcionarioFinalTextBox.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub secaoInicialTextBox_TextChanged(sender As Object, e As EventArgs) Handles secaoInicialTextBox.TextChanged
        ' Shows the section description for the code typed, refreshed on each change.
        Me.descricaoSecaoInicialTextBox.Text = New SecaoBusiness().GetSingle(Me.secaoInicialTextBox.Text)
    End Sub

    Private Sub secaoInicialTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles secaoInicialTextBox.KeyDown
        ' Here the empty-text test comes before the Enter test, which has the same effect as the
        ' employee boxes: the lookup opens only for Enter on an empty box.
        If secaoInicialTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim pesquisa As New PesquisaSecaoForm
                Dim resultado As DialogResult = pesquisa.ShowDialog
                secaoInicialTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            secaoFinalTextBox.Focus()
        End If
    End Sub

    Private Sub secaoInicialTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles secaoInicialTextBox.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub secaoFinalTextBox_TextChanged(sender As Object, e As EventArgs) Handles secaoFinalTextBox.TextChanged
        Me.descricaoSecaoFinalTextBox.Text = New SecaoBusiness().GetSingle(Me.secaoFinalTextBox.Text)
    End Sub

    Private Sub secaoFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles secaoFinalTextBox.KeyDown
        If secaoFinalTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim pesquisa As New PesquisaSecaoForm
                Dim resultado As DialogResult = pesquisa.ShowDialog
                secaoFinalTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ' As with the final employee box, Enter ends at gerarButton.
            botoesToolStrip.Focus()
            gerarButton.Select()
        End If
    End Sub

    Private Sub secaoFinalTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles secaoFinalTextBox.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub selecaoButton_Click(sender As Object, e As EventArgs) Handles selecaoButton.Click
        Dim selecao As New SelecaoForm
        ' Passes this form's Name so the dialog knows which screen opened it.
        selecao.gbtela = Me.Name
        selecao.ShowDialog()

        ' The six exclusion lists are read after the modal dialog closes and before it is
        ' disposed.
        firmaNaoSelecionadosList = selecao.firmaNaoSelecionadosList
        fucaoNaoSelecionadosList = selecao.fucaoNaoSelecionadosList
        funcionariosNaoSelecionadosList = selecao.funcionariosNaoSelecionadosList
        localTrabalhoNaoSelecionadosList = selecao.localTrabalhoNaoSelecionadosList
        rhControleNaoSelecionadosList = selecao.RHControleNaoSelecionadosList
        rhResponsavelNaoSelecionadosList = selecao.RHResponsavelNaoSelecionadosList
        selecao.Dispose()
    End Sub
End Class

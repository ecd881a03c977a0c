' Collects the filters for a financial record report. Load fills the year combos and then the
' checked list of calculation types, and enables retroactive payments only when [Shared].Movimento
' is 19. Two buttons switch between layout models; the first disables and clears the extra
' options, and the second enables them again. Each employee, section and function code box accepts
' only keys that SoNumeros lets through, and shows a looked-up name whenever its text changes.
' Pressing Enter on an empty box opens a search dialog whose codigo fills the box, and Enter then
' moves focus toward the print button.
Imports Business
Imports System.Data.SqlClient
Imports FolhaPagamento.Utils
Partial Public Class FichaFinanceiraForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses further down attach the TextChanged, KeyDown and
    ''' KeyPress handlers to this box.
    ''' </summary>
    Private WithEvents funcionarioInicialTextBox As System.Windows.Forms.TextBox
    Private WithEvents label1 As Windows.Forms.Label
    Private WithEvents Label6 As Windows.Forms.Label
    Private WithEvents Label3 As Windows.Forms.Label
    Private WithEvents Label7 As Windows.Forms.Label

    ''' <summary>
    ''' Returns True when any FichaFinanceiraForm is in Application.OpenForms, and that includes
    ''' this instance once it is shown. No return type is declared, so the Boolean comes back as an
    ''' Object.
    ''' </summary>
    Function VerificaAbertura()


        If (From form In Application.OpenForms.OfType(Of FichaFinanceiraForm)).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub FichaFinanceiraForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centers the form in the primary screen's working area. The "/" gives a Double that is
        ' converted to Integer with banker's rounding. For example, a width of 1920 and a form
        ' width of 801 give 559.5, which becomes 560.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, ((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Activate()
        Windows.Forms.Application.EnableVisualStyles()
        ' Years are loaded before calculation types. Both loaders catch and report their own
        ' errors, so a failure in one does not stop the other.
        Call AlimentaExercicio()
        AlimentaTipocalculo()

        ' Retroactive payments can only be chosen when the shared movement value equals 19. In
        ' every other case the box is disabled.
        If [Shared].Movimento = 19 Then
            pagamentosRetroativoCheckBox.Enabled = True
        Else
            pagamentosRetroativoCheckBox.Enabled = False
        End If

    End Sub

    Private Sub AlimentaTipocalculo()
        ' Declared without a type, so Tipo.ID and Tipo.Descricao below are resolved late-bound at
        ' run time.
        Dim TipoCalculo
        ' Any failure leaves the list empty or half filled and shows a message.
        Try
            TipoCalculo = New FichaFinanceiraBusiness().VerificaTipoCalculo
            For Each Tipo In TipoCalculo
                ' Each entry is the text "ID - Descricao", so ID 3 with description X shows as "3
                ' - X". Every type is added checked, which means all of them are selected by
                ' default.
                tipoCalculoCheckedListBoxControl.Items.Add(Tipo.ID & " - " & Tipo.Descricao, CheckState.Checked)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try

    End Sub

    ''' <summary>
    ''' Adds to the same list as AlimentaTipocalculo. Any exception here is caught and discarded, so
    ''' the list can end up partly filled with no message shown.
    ''' </summary>
    Private Sub AlimentaTipocalculo_Complementar()
        Dim TipoCalculo
        Try
            TipoCalculo = New FichaFinanceiraBusiness().VerificaTipoCalculo_Complementar
            For Each Tipo In TipoCalculo
                tipoCalculoCheckedListBoxControl.Items.Add(Tipo.ID & " - " & Tipo.Descricao, CheckState.Checked)
            Next
        Catch ex As Exception

        End Try

    End Sub


    Public Sub AlimentaExercicio()
        Try
            Dim exercicioList = New MovimentoBusiness().ExercicoList
            Dim anolist As New List(Of String)
            Dim anolistfinal As New List(Of String)

            anolist.Clear()
            anolistfinal.Clear()
            ' Each item is converted to String and copied into two lists, so each year combo is
            ' built from its own copy.
            For Each ano As String In exercicioList
                anolist.Add(ano)
                anolistfinal.Add(ano)
            Next

            Dim dt1 As New DataTable
            dt1.Columns.Add("id", Type.GetType("System.String"))
            dt1.Columns.Add("descricao", Type.GetType("System.String"))
            Dim dt2 As New DataTable
            dt2.Columns.Add("id", Type.GetType("System.String"))
            dt2.Columns.Add("descricao", Type.GetType("System.String"))

            For Each Str As String In anolist
                ' The id column takes the first two characters of the text and the description
                ' keeps the whole string. For example, "2023" gives id "20" and description
                ' "2023".
                dt1.Rows.Add(Mid(Str, 1, 2), Str)
            Next

            For Each Str As String In anolistfinal
                dt2.Rows.Add(Mid(Str, 1, 2), Str)
            Next

            ' The two combos get separate tables and views. If both were bound to the same view,
            ' they would share one currency manager, and choosing a year in one would move the
            ' other.
            Dim ds1 As New DataSet
            ds1.Tables.Add(dt1)

            Dim ds2 As New DataSet
            ds2.Tables.Add(dt2)

            If Not exercicioList Is Nothing Then
                Me.exercicioInicialComboBox.DataSource = ds1.Tables(0).DefaultView
                Me.exercicioInicialComboBox.DisplayMember = "descricao"
                Me.exercicioInicialComboBox.ValueMember = "id"


            End If

            If Not exercicioList Is Nothing Then
                Me.exercicioFinalComboBox.DataSource = ds2.Tables(0).DefaultView
                Me.exercicioFinalComboBox.DisplayMember = "descricao"
                Me.exercicioFinalComboBox.ValueMember = "id"

            End If

            ' Setting Text looks for an item with the same display text, so both combos start on
            ' the current shared year when that year is in the list.
            Me.exercicioInicialComboBox.Text = [Shared].Ano
            Me.exercicioFinalComboBox.Text = [Shared].Ano

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try
    End Sub

    Private Sub modelo1Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modelo1Button.Click
        modelo1Button.Image = My.Resources.ok
        modelo2Button.Image = Nothing

        ' Modelo changes only when it holds 2. Any other value is left as it was.
        If Modelo = 2 Then
            Modelo = 1
        End If
        ' Model 1 disables these options and then unchecks them, so no option stays on while the
        ' user cannot see or change it.
        afastadosCheckBox.Enabled = False
        basesCheckBox.Enabled = False
        todosItensCheckBox.Enabled = False
        funcionarioExercicioGroupBox.Enabled = False
        naoSaltarPaginaFuncionarioCheckBox.Enabled = False
        geraZeradoCheckBox.Enabled = False
        separarPorCodigoCheckBox.Enabled = False

        afastadosCheckBox.CheckState = CheckState.Unchecked
        basesCheckBox.CheckState = CheckState.Unchecked
        todosItensCheckBox.CheckState = CheckState.Unchecked
        separarPorCodigoCheckBox.CheckState = CheckState.Unchecked
        naoSaltarPaginaFuncionarioCheckBox.CheckState = CheckState.Unchecked
        geraZeradoCheckBox.CheckState = CheckState.Unchecked
        ' This box is cleared even though the box itself is not disabled. It becomes unreachable
        ' because its group box was disabled above.
        funcionarioExercicioCheckBox.CheckState = CheckState.Unchecked

    End Sub
    Private Sub modelo2Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modelo2Button.Click
        modelo1Button.Image = Nothing
        modelo2Button.Image = My.Resources.ok
        ' As in modelo1Button_Click, Modelo changes only when it was 1.
        If Modelo = 1 Then
            Modelo = 2
        End If

        ' When the autonomous option is chosen, the absence and zeroed options stay disabled under
        ' model 2. In both branches their check state is not restored, so they stay unchecked as
        ' model 1 left them.
        If autonomoRadioButton.Checked Then
            afastadosCheckBox.Enabled = False
            geraZeradoCheckBox.Enabled = False
        Else
            afastadosCheckBox.Enabled = True
            geraZeradoCheckBox.Enabled = True
        End If

        basesCheckBox.Enabled = True
        todosItensCheckBox.Enabled = True
        separarPorCodigoCheckBox.Enabled = True
        naoSaltarPaginaFuncionarioCheckBox.Enabled = True
        funcionarioExercicioGroupBox.Enabled = True

    End Sub
    Private Sub funcionarioInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioInicialTextBox.TextChanged
        ' The name lookup runs on every text change. That includes each typed digit, clearing the
        ' box, and the code written by the search dialog.
        descricaoInicialTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioInicialTextBox.Text)
    End Sub

    Private Sub funcionarioInicialTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If funcionarioInicialTextBox.Text = "" Then
                ' The search dialog receives the shared year and month. Its codigo is copied back
                ' whatever DialogResult the dialog returned.
                Dim form As New PesquisaFuncionarioForm
                form.Ano = [Shared].Ano
                form.Mes = [Shared].Mes
                Dim rstDiag As DialogResult = form.ShowDialog()
                funcionarioInicialTextBox.Text = form.codigo
                form.Dispose()
            End If
        End If

        ' This check is separate from the one above, so Enter always moves to the final code box,
        ' whether or not the dialog opened.
        If e.KeyCode = Keys.Enter Then
            funcionarioFinalTextBox.Focus()
        End If
    End Sub

    Private Sub funcionarioInicialTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        ' The typed character's code goes through SoNumeros. A result of 0 sets Handled, which
        ' stops the character from reaching the box.
        Dim asckey As Int16 = Asc(e.KeyChar)
        asckey = SoNumeros(asckey, "")
        If asckey = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcionarioFinalTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioFinalTextBox.TextChanged
        ' Same lookup as the initial box, filling the final description on every change.
        descricaoFinalTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioFinalTextBox.Text)
    End Sub

    Private Sub funcionarioFinalTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If funcionarioFinalTextBox.Text = "" Then
                ' Same search flow as the initial employee box, with the chosen code written into
                ' the final box.
                Dim form As New PesquisaFuncionarioForm
                form.Ano = [Shared].Ano
                form.Mes = [Shared].Mes
                Dim rstDiag As DialogResult = form.ShowDialog()
                funcionarioFinalTextBox.Text = form.codigo
                form.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ' Focusing the tool strip and then selecting the print button leaves the next Enter or
            ' click ready to print after the range is filled in.
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If

    End Sub

    Private Sub funcionarioFinalTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioFinalTextBox.KeyPress
        Dim asckey As Int16 = Asc(e.KeyChar)
        asckey = SoNumeros(asckey, "")
        If asckey = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub secaoInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles secaoInicialTextBox.TextChanged
        ' Every change to the code refreshes the section description from SecaoBusiness.GetSingle.
        descricaoSecaoInicialTextBox.Text = New SecaoBusiness().GetSingle(secaoInicialTextBox.Text)
    End Sub

    Private Sub secaoInicialTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles secaoInicialTextBox.KeyDown
        ' This checks the empty text before the key, the reverse of the employee handlers, with
        ' the same result. The section search dialog is given no year or month.
        If secaoInicialTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim form2 As New PesquisaSecaoForm
                Dim rstDiag As DialogResult = form2.ShowDialog()
                secaoInicialTextBox.Text = form2.codigo
                form2.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            secaoFinalTextBox.Focus()
        End If
    End Sub

    Private Sub secaoInicialTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles secaoInicialTextBox.KeyPress
        ' Same digit filter as the employee boxes.
        Dim asckey As Int16 = Asc(e.KeyChar)
        asckey = SoNumeros(asckey, "")
        If asckey = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub secaoFinalTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles secaoFinalTextBox.TextChanged
        ' Refreshes the final section description on every text change.
        descricaoSecaoFinalTextBox.Text = New SecaoBusiness().GetSingle(secaoFinalTextBox.Text)
    End Sub

    Private Sub secaoFinalTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles secaoFinalTextBox.KeyDown
        ' Enter on an empty box opens the section search, and its codigo fills the box.
        If secaoFinalTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim form2 As New PesquisaSecaoForm
                Dim rstDiag As DialogResult = form2.ShowDialog()
                secaoFinalTextBox.Text = form2.codigo
                form2.Dispose()
            End If
        End If
        ' After the final section code, focus moves on to the print button.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub secaoFinalTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles secaoFinalTextBox.KeyPress
        ' Same digit filter on the final section code.
        Dim asckey As Int16 = Asc(e.KeyChar)
        asckey = SoNumeros(asckey, "")
        If asckey = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcaoInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcaoInicialTextBox.TextChanged
        ' Every change to the code refreshes the function description from
        ' FuncaoBusiness.GetSingle.
        descricaoFuncaoInicialTextBox.Text = New FuncaoBusiness().GetSingle(funcaoInicialTextBox.Text)
    End Sub

    Private Sub funcaoInicialTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcaoInicialTextBox.KeyDown
        ' Enter on an empty box opens the function search, which gets no year or month. Its codigo
        ' is copied back whatever the dialog returned.
        If funcaoInicialTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim form2 As New PesquisaFuncaoForm
                Dim rstDiag As DialogResult = form2.ShowDialog()
                funcaoInicialTextBox.Text = form2.codigo
                form2.Dispose()
            End If
        End If

        ' Enter moves on to the final function box even when the initial box already had a code.
        If e.KeyCode = Keys.Enter Then
            funcaoFinalTextBox.Focus()
        End If
    End Sub

    Private Sub funcaoInicialTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcaoInicialTextBox.KeyPress
        ' Same digit filter on the initial function code.
        Dim asckey As Int16 = Asc(e.KeyChar)
        asckey = SoNumeros(asckey, "")
        If asckey = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub funcaoFinalTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcaoFinalTextBox.TextChanged
        ' Refreshes the final function description on every text change.
        descricaoFuncaoFinalTextBox.Text = New FuncaoBusiness().GetSingle(funcaoFinalTextBox.Text)
    End Sub

    Private Sub funcaoFinalTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcaoFinalTextBox.KeyDown
        ' Same search flow as the initial function box, with the code written into the final box.
        If funcaoFinalTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                Dim form2 As New PesquisaFuncaoForm
                Dim rstDiag As DialogResult = form2.ShowDialog()
                funcaoFinalTextBox.Text = form2.codigo
                form2.Dispose()
            End If
        End If
        ' As with the other final boxes, Enter leads to the print button.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub funcaoFinalTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcaoFinalTextBox.KeyPress
        ' Same digit filter on the final function code.
        Dim asckey As Int16 = Asc(e.KeyChar)
        asckey = SoNumeros(asckey, "")
        If asckey = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub selecaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selecaoButton.Click

        Dim form As New SelecaoForm
        ' The form's Name is passed to SelecaoForm through gbtela.
        form.gbtela = Me.Name
        form.ShowDialog()

        ' funcionariosSelecionadosList receives the dialog's funcionariosNaoSelecionadosList. The
        ' other three fields take the lists whose names match their own.
        funcionariosSelecionadosList = form.funcionariosNaoSelecionadosList
        itemNaoSelecionadosList = form.itemNaoSelecionadosList
        fucaoNaoSelecionadosList = form.fucaoNaoSelecionadosList
        vinculoSelecionadosList = form.vinculoSelecionadosList
        ' All four lists are read before Dispose, so the dialog is disposed only after its results
        ' have been copied into this form's fields.
        form.Dispose()

    End Sub

End Class

' Builds an absences-and-leaves report for employees and shows it in a Stimulsoft viewer. On load
' the form centers itself, fills the year and month combos from MovimentoBusiness and preselects
' Ano and Mes. Four code boxes (employee, function, work location, RH control) each look up a
' description as the user types. When one resolves, the other three are disabled. On print,
' Alimenta turns the employee, year and month into a SQL filter, queries leaves and then absences,
' joins each to its employee data and merges both into ContarTodosList. The print handler then
' narrows that list by function, location or RH control and registers it with the firm data for
' the report.
Imports Business
Imports Stimulsoft.Report

Public Class FrmRelFaltasAfast

    ''' <summary>
    ''' Scratch record reused by Alimenta's loops: it is filled, added to a list, then replaced by a
    ''' new instance.
    ''' </summary>
    Dim funcionario As FaltasAfast = New FaltasAfast
    ''' <summary>
    ''' Leaves followed by absences, rebuilt on every Alimenta call and read only by the print
    ''' handler.
    ''' </summary>
    Dim ContarTodosList As List(Of FaltasAfast) = New List(Of FaltasAfast)
    Dim funcionarioList As List(Of FaltasAfast) = New List(Of FaltasAfast)
    ''' <summary>
    ''' Raw leave rows from the query; afastamentosList holds the same rows joined with employee
    ''' data. faltas and faltasList follow the same pattern for absences.
    ''' </summary>
    Dim afastamentos As List(Of FaltasAfast) = New List(Of FaltasAfast)
    Dim afastamentosList As List(Of FaltasAfast) = New List(Of FaltasAfast)
    Dim faltas As List(Of FaltasAfast) = New List(Of FaltasAfast)
    Dim faltasList As List(Of FaltasAfast) = New List(Of FaltasAfast)

    ''' <summary>
    ''' Returns an untyped Boolean that is True when any FrmRelFaltasAfast sits in
    ''' Application.OpenForms, and that includes this instance once it is shown.
    ''' </summary>
    Function VerificaAbertura()
        If Application.OpenForms.OfType(Of FrmRelFaltasAfast).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub FrmRelFaltasAfast_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The window is restored before centering, so the calculation below uses the normal Width
        ' and Height.
        WindowState = System.Windows.Forms.FormWindowState.Normal

        ' Half the free space on each axis centers the form, e.g. working area 1920 wide and form
        ' 800 wide gives (1920 - 800) / 2 = 560.
        Dim lateral As Double = (Screen.PrimaryScreen.WorkingArea.Width - Width) / 2
        Dim vertical As Double = (Screen.PrimaryScreen.WorkingArea.Height - Height) / 2

        Location = New Point(lateral, vertical)
        Me.Activate()

        alimentacompetencia()

        AlimentaExercicio()
        ' Matches the id column, which for years holds the same string as the description.
        exercicioComboBox.SelectedValue = Ano.ToString
        mesComboBox.SelectedIndex = Mes

    End Sub

    Function alimentacompetencia()

        ' carregar combo mes
        Dim vbQtde As Object = New MovimentoBusiness().VerificaMes()

        ' When VerificaMes reports zero months, nothing is bound and the combo keeps whatever it
        ' had.
        If vbQtde > 0 Then

            Dim ids As List(Of String) = New MovimentoBusiness().VerificaMesquantidade
            Dim list As List(Of String) = New List(Of String)
            Dim i As Integer
            list.Clear()
            list.Add("00 - Todos")
            ' The two-digit prefix is the position i + 1, while the name comes from the month
            ' value in ids. If ids started at 3, the first row would read "01 - " followed by the
            ' name of month 3, and Alimenta filters on that prefix.
            For i = 0 To ids.Count - 1
                ' Pads positions 1 to 9 to two digits: i = 8 gives "09" and i = 9 gives "10". The
                ' value column depends on this fixed width.
                If i < 9 Then
                    list.Add("0" & Convert.ToString(i + 1) & " - " & StrConv(MonthName(ids.Item(i), False), vbProperCase).ToString)
                Else
                    list.Add(Convert.ToString(i + 1) & " - " & StrConv(MonthName(ids.Item(i), False), vbProperCase).ToString)
                End If

            Next

            Dim dt As DataTable = New DataTable
            dt.Columns.Add("id", Type.GetType("System.String"))
            dt.Columns.Add("descricao", Type.GetType("System.String"))

            For Each id In list
                dt.Rows.Add(Mid(id, 1, 2), id)
            Next

            Dim ds As DataSet = New DataSet
            ds.Tables.Add(dt)

            ' list was created above, so this test always passes and the binding always happens.
            If list IsNot Nothing Then

                mesComboBox.DataSource = ds.Tables(0).DefaultView
                mesComboBox.DisplayMember = "descricao"
                mesComboBox.ValueMember = "id"

            End If

        End If

    End Function

    ''' <summary>
    ''' Binds each year string from ExercicoList as both value and text. Any exception is swallowed,
    ''' leaving the combo empty, and Load's SelectedValue assignment then has nothing to match.
    ''' </summary>
    Private Sub AlimentaExercicio()

        Try

            Dim dt As DataTable = New DataTable
            dt.Columns.Add("id", Type.GetType("System.String"))
            dt.Columns.Add("descricao", Type.GetType("System.String"))

            Dim list As List(Of String) = New MovimentoBusiness().ExercicoList
            For Each id In list
                dt.Rows.Add(id, id)
            Next

            Dim ds As DataSet = New DataSet
            ds.Tables.Add(dt)

            If list IsNot Nothing Then
                exercicioComboBox.DataSource = ds.Tables(0).DefaultView
                exercicioComboBox.DisplayMember = "descricao"
                exercicioComboBox.ValueMember = "id"
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the wait screen, rebuilds the data, filters it, registers it with the template and
    ''' opens the viewer. Every exit path re-enables the form and closes the wait screen.
    ''' </summary>
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click

        Dim report As StiReport = New StiReport
        ' The firm is read before the wait screen appears and outside both Try blocks.
        Dim firma As Firma = New FirmaBusiness().GetFirma

        ' Only showing the wait screen is guarded here. An error from Alimenta or the report load
        ' re-enables the form, closes the wait screen and is shown to the user.
        Try
            Enabled = False
            Cursor = Cursors.WaitCursor
            wkLabel1 = "Gerando Relatório..."
            wkLabel2 = "Por favor, aguarde."
            Enabled = False

            ' The wait screen is opened by type through DevExpress's SplashScreenManager.
            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
            ' Pumps messages so the cursor and wait screen paint before the blocking queries
            ' start.
            Application.DoEvents()
        Catch : End Try

        Try
            Alimenta()
            Application.DoEvents()

            ' The template comes from a fixed absolute path, and a missing file is handled by the
            ' Catch below.
            report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FaltasAfast.mrt")
        Catch ex As Exception
            Enabled = True
            Cursor = Cursors.Arrow
            ' False stops CloseForm from throwing when the wait screen never opened because the
            ' first Try failed.
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try

        ' Filter priority is function, then work location, then RH control, and otherwise every
        ' record. Each branch tests the description box, which is filled only when the code
        ' resolved, but compares against the code box text. The employee filter does not appear
        ' here because Alimenta already applied it in SQL.
        If descricaoFuncaoTextBox.Text <> "" Then
            report.RegData("Funcionario", ContarTodosList.Where(Function(x) x.Funcao = funcaoTextBox.Text).OrderBy(Function(x) x.Codigo).ToList)
        ElseIf descricaoLocalTrabalhoTextBox.Text <> "" Then
            report.RegData("Funcionario", ContarTodosList.Where(Function(x) x.LocalTrabalho = localTrabalhoTextBox.Text).OrderBy(Function(x) x.Codigo).ToList)
        ElseIf descricaoRhControleTextBox.Text <> "" Then
            report.RegData("Funcionario", ContarTodosList.Where(Function(x) x.RHCONTROLE = rhControleTextBox.Text).OrderBy(Function(x) x.Codigo).ToList)
        Else
            ' OrderBy is stable, so within the same Codigo the leaves still come before the
            ' absences, as ContarTodosList was built.
            report.RegData("Funcionario", ContarTodosList.OrderBy(Function(x) x.Codigo).ToList)
        End If

        ' Drops the database connections saved in the template, so the report reads only the
        ' objects registered with RegData.
        report.Dictionary.Databases.Clear()
        ' The template must define a variable named usuario, or this indexer has nothing to
        ' assign.
        report.Dictionary.Variables("usuario").Value = usuario
        report.RegData("Firma", firma)

        ' The form is re-enabled and the wait screen closed before Compile, so the viewer opens
        ' over a usable form.
        Enabled = True
        Cursor = Cursors.Arrow
        Application.DoEvents()
        ' Fecha a tela de aguarde
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
        Enabled = True

        report.Compile()
        report.Show()

    End Sub

    ''' <summary>
    ''' Rebuilds ContarTodosList from the database for the current employee, year and month. It
    ''' clears the lists first and returns no value.
    ''' </summary>
    Function Alimenta()

        afastamentos.Clear()
        afastamentosList.Clear()
        faltas.Clear()
        faltasList.Clear()
        ContarTodosList.Clear()

        Dim whereadcional As String = ""

        ' TryParse leaves chapa at 0 for non-numeric text, so the filter becomes CHAPA = 0.
        ' Leading zeros are dropped: "00123" gives CHAPA = 123.
        If funcionarioTextBox.Text <> "" Then
            Dim chapa As Long
            Long.TryParse(funcionarioTextBox.Text, chapa)
            whereadcional = whereadcional & "  and CHAPA = " & chapa.ToString & " "
        End If

        If exercicioComboBox.Text <> "" Then
            ' The year text is appended to the SQL as typed or selected.
            whereadcional = whereadcional & " AND YEAR (INICIO) = " & exercicioComboBox.Text & ""
        End If

        If mesComboBox.Text <> "00 - Todos" AndAlso mesComboBox.Text <> "" Then
            whereadcional = whereadcional & " AND MONTH(INICIO) = " & Mid(mesComboBox.Text, 1, 2) & ""
        End If

        ' Pass 1 loads leaves and pass 2 loads absences, both with the same whereadcional.
        For x = 1 To 2

            If x = 1 Then

                ' Assigns a new list, so the earlier Clear of afastamentos only emptied the
                ' previous result.
                afastamentos = New FaltasAfastBusiness().VerificaAfastamentos(whereadcional)

                If afastamentos.Count > 0 Then

                    For Each af As FaltasAfast In afastamentos
                        ' Runs one employee query per leave. A leave whose employee lookup returns
                        ' nothing is dropped, and several matches produce one report row each.
                        Dim funcionario As List(Of FaltasAfast) = New FaltasAfastBusiness().VerificaFuncionario(af.Codigo)

                        If funcionario.Count > 0 Then
                            For Each f In funcionario

                                Me.funcionario.Codigo = f.Codigo
                                Me.funcionario.Nome = f.Nome
                                Me.funcionario.Funcao = f.Funcao
                                ' The description is copied only when the code is present.
                                ' Otherwise it becomes an empty string rather than Nothing, and
                                ' the same rule applies to work location and RH control.
                                If Not IsNothing(f.Funcao) Then
                                    Me.funcionario.FuncaoDescricao = f.FuncaoDescricao
                                Else
                                    Me.funcionario.FuncaoDescricao = ""
                                End If
                                Me.funcionario.LocalTrabalho = f.LocalTrabalho
                                If Not IsNothing(f.LocalTrabalho) Then
                                    Me.funcionario.LocalTrabalhoDesc = f.LocalTrabalhoDesc
                                Else
                                    Me.funcionario.LocalTrabalhoDesc = ""
                                End If
                                Me.funcionario.RHCONTROLE = f.RHCONTROLE
                                If Not IsNothing(f.RHCONTROLE) Then
                                    Me.funcionario.NomeRHControle = f.NomeRHControle
                                Else
                                    Me.funcionario.NomeRHControle = ""
                                End If
                                Me.funcionario.Inicio = af.Inicio
                                Me.funcionario.Retorno = af.Retorno
                                ' For leaves, days are counted as the calendar-day difference:
                                ' Inicio on day 1 and Retorno on day 11 give 10. Both values must
                                ' convert with CDate.
                                Me.funcionario.DIAS = DateDiff(DateInterval.Day, CDate(af.Inicio), CDate(af.Retorno))
                                Me.funcionario.MotFaltaAfas = af.CODMOT
                                Me.funcionario.DescricaoMotivo = af.Motivo
                                ' Leaves put their motive code and text into DescricaoTipoFalta,
                                ' so leaves and absences share one description column in the
                                ' report.
                                Me.funcionario.DescricaoTipoFalta = af.CODMOT & " - " & af.Motivo

                                ' Me. selects the field, because the local list declared above has
                                ' the same name.
                                afastamentosList.Add(Me.funcionario)

                                ' Without a fresh instance, every added entry would be the same
                                ' object and would show the last row's values.
                                Me.funcionario = New FaltasAfast()

                            Next

                        End If

                    Next

                End If

            Else

                ' Absences go through the same employee join, with the same drop or duplicate
                ' behaviour as leaves.
                faltas = New FaltasAfastBusiness().VerificaFaltas(whereadcional)

                If faltas.Count > 0 Then

                    For Each af As FaltasAfast In faltas
                        Dim funcionario As List(Of FaltasAfast) = New FaltasAfastBusiness().VerificaFuncionario(af.Codigo)

                        If funcionario.Count > 0 Then
                            For Each f In funcionario

                                Me.funcionario.Codigo = f.Codigo
                                Me.funcionario.Nome = f.Nome
                                Me.funcionario.Funcao = f.Funcao
                                If Not IsNothing(f.Funcao) Then
                                    Me.funcionario.FuncaoDescricao = f.FuncaoDescricao
                                Else
                                    Me.funcionario.FuncaoDescricao = ""
                                End If
                                Me.funcionario.LocalTrabalho = f.LocalTrabalho
                                If Not IsNothing(f.LocalTrabalho) Then
                                    Me.funcionario.LocalTrabalhoDesc = f.LocalTrabalhoDesc
                                Else
                                    Me.funcionario.LocalTrabalhoDesc = ""
                                End If
                                Me.funcionario.RHCONTROLE = f.RHCONTROLE
                                If Not IsNothing(f.RHCONTROLE) Then
                                    Me.funcionario.NomeRHControle = f.NomeRHControle
                                Else
                                    Me.funcionario.NomeRHControle = ""
                                End If
                                Me.funcionario.Inicio = af.Inicio
                                Me.funcionario.Retorno = af.Retorno
                                ' For absences the day count comes from the query and is not
                                ' recomputed from the dates.
                                Me.funcionario.DIAS = af.DIAS
                                Me.funcionario.TIPOFALTA = af.TIPOFALTA
                                Me.funcionario.DescricaoTipoFalta = af.TIPOFALTA & " - " & af.DescricaoTipoFalta

                                faltasList.Add(Me.funcionario)

                                Me.funcionario = New FaltasAfast()

                            Next

                        End If

                    Next

                End If

            End If

        Next

        ' Leaves are added first and absences second, and the print handler relies on this order.
        ContarTodosList.AddRange(afastamentosList)
        ContarTodosList.AddRange(faltasList)

    End Function

    ''' <summary>
    ''' Looks up the name on every keystroke. A resolved name disables the other three filters, and
    ''' clearing it re-enables them. This filter reaches SQL, while the other three filter in
    ''' memory.
    ''' </summary>
    Private Sub funcionarioTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioTextBox.TextChanged

        descricaoFuncionarioTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioTextBox.Text)

        If descricaoFuncionarioTextBox.Text <> "" Then
            funcaoTextBox.Enabled = False
            descricaoFuncaoTextBox.Enabled = False
            localTrabalhoTextBox.Enabled = False
            descricaoLocalTrabalhoTextBox.Enabled = False
            rhControleTextBox.Enabled = False
            descricaoRhControleTextBox.Enabled = False
        Else
            funcaoTextBox.Enabled = True
            descricaoFuncaoTextBox.Enabled = True
            localTrabalhoTextBox.Enabled = True
            descricaoLocalTrabalhoTextBox.Enabled = True
            rhControleTextBox.Enabled = True
            descricaoRhControleTextBox.Enabled = True
        End If

    End Sub

    Private Sub funcionarioTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcionarioTextBox.KeyDown

        ' Enter on an empty box opens the employee search for the current Ano and Mes. Writing its
        ' codigo into the box fires TextChanged, which fills the name.
        If e.KeyCode = Keys.Enter Then
            If funcionarioTextBox.Text = "" Then

                ' pesquisa funcionario
                Dim f As PesquisaFuncionarioForm
                f = New PesquisaFuncionarioForm With {
                    .Ano = Ano,
                    .Mes = Mes
                }
                Dim result As DialogResult = f.ShowDialog
                ' codigo is read whatever DialogResult the search returned.
                funcionarioTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then funcionarioTextBox.Focus()

    End Sub

    Private Sub funcionarioTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcionarioTextBox.KeyPress

        Dim key As Short = Asc(e.KeyChar)

        ' When SoNumeros returns 0, Handled drops the character before it reaches the box.
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same exclusive-filter logic as the employee box, using the function description lookup.
    ''' </summary>
    Private Sub funcaoTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcaoTextBox.TextChanged

        descricaoFuncaoTextBox.Text = New FuncaoBusiness().GetSingle(funcaoTextBox.Text)

        If descricaoFuncaoTextBox.Text <> "" Then
            funcionarioTextBox.Enabled = False
            descricaoFuncionarioTextBox.Enabled = False
            localTrabalhoTextBox.Enabled = False
            descricaoLocalTrabalhoTextBox.Enabled = False
            rhControleTextBox.Enabled = False
            descricaoRhControleTextBox.Enabled = False
        Else
            funcionarioTextBox.Enabled = True
            descricaoFuncionarioTextBox.Enabled = True
            localTrabalhoTextBox.Enabled = True
            descricaoLocalTrabalhoTextBox.Enabled = True
            rhControleTextBox.Enabled = True
            descricaoRhControleTextBox.Enabled = True
        End If

    End Sub

    Private Sub funcaoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcaoTextBox.KeyDown

        ' The conditions are nested in the opposite order to the other KeyDown handlers, with the
        ' same effect.
        If funcaoTextBox.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                ' pesquisa função
                Dim f As PesquisaFuncaoForm
                f = New PesquisaFuncaoForm()
                Dim result As DialogResult = f.ShowDialog
                funcaoTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then funcaoTextBox.Focus()

    End Sub

    Private Sub funcaoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles funcaoTextBox.KeyPress

        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")

        If key = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub localTrabalhoTextBox_TextChanged(sender As Object, e As EventArgs) Handles localTrabalhoTextBox.TextChanged

        ' Same exclusive-filter logic, using the work location description lookup.
        descricaoLocalTrabalhoTextBox.Text = New LocalTrabalhoBusiness().GetDescricao(localTrabalhoTextBox.Text)

        If descricaoLocalTrabalhoTextBox.Text <> "" Then
            funcionarioTextBox.Enabled = False
            descricaoFuncionarioTextBox.Enabled = False
            funcaoTextBox.Enabled = False
            descricaoFuncaoTextBox.Enabled = False
            rhControleTextBox.Enabled = False
            descricaoRhControleTextBox.Enabled = False
        Else
            funcionarioTextBox.Enabled = True
            descricaoFuncionarioTextBox.Enabled = True
            funcaoTextBox.Enabled = True
            descricaoFuncaoTextBox.Enabled = True
            rhControleTextBox.Enabled = True
            descricaoRhControleTextBox.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other code boxes, Enter here opens the search when the box is empty but does not
    ''' move or refocus.
    ''' </summary>
    Private Sub localTrabalhoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles localTrabalhoTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            If localTrabalhoTextBox.Text = "" Then
                ' pesquisa local de trabalho
                Dim f As PesquisaLocalTrabalhoForm
                f = New PesquisaLocalTrabalhoForm()
                Dim result As DialogResult = f.ShowDialog
                localTrabalhoTextBox.Text = f.codigo
                f.Dispose()
            End If
        End If

    End Sub

    Private Sub localTrabalhoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles localTrabalhoTextBox.KeyPress

        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub rhControleTextBox_TextChanged(sender As Object, e As EventArgs) Handles rhControleTextBox.TextChanged

        ' Same exclusive-filter logic, using the RH control description lookup.
        descricaoRhControleTextBox.Text = New RHControleBusiness().GetDescricao(rhControleTextBox.Text)

        If descricaoRhControleTextBox.Text <> "" Then
            funcionarioTextBox.Enabled = False
            descricaoFuncionarioTextBox.Enabled = False
            funcaoTextBox.Enabled = False
            descricaoFuncaoTextBox.Enabled = False
            localTrabalhoTextBox.Enabled = False
            descricaoLocalTrabalhoTextBox.Enabled = False
        Else
            funcionarioTextBox.Enabled = True
            descricaoFuncionarioTextBox.Enabled = True
            funcaoTextBox.Enabled = True
            descricaoFuncaoTextBox.Enabled = True
            localTrabalhoTextBox.Enabled = True
            descricaoLocalTrabalhoTextBox.Enabled = True
        End If

    End Sub

    Private Sub rhControleTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles rhControleTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then

            If rhControleTextBox.Text = "" Then
                ' pesquisa controle rh
                Dim f As PesquisaRhControleForm
                f = New PesquisaRhControleForm()
                Dim result As DialogResult = f.ShowDialog
                rhControleTextBox.Text = f.codigo
                f.Dispose()
            End If

        End If

        ' Ends the keyboard path of year, month, employee and RH control on the print button.
        If e.KeyCode = Keys.Enter Then

            botoesToolStrip.Focus()
            imprimirButton.Select()

        End If

    End Sub

    Private Sub rhControleTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rhControleTextBox.KeyPress

        Dim key As Short = Asc(e.KeyChar)
        key = SoNumeros(key, "")
        If key = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Enter moves focus from year to month.
    ''' </summary>
    Private Sub exercicioComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles exercicioComboBox.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter
                mesComboBox.Focus()
                Exit Select
        End Select

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice, not on Load's programmatic
    ''' SelectedValue, so the month list is rebuilt only then. Errors are swallowed.
    ''' </summary>
    Private Sub exercicioComboBox_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles exercicioComboBox.SelectionChangeCommitted

        Try
            alimentacompetenciaAtualizada(exercicioComboBox.SelectedValue)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the month list for the given year and tries to keep the previously selected month
    ''' code. Nothing changes when the month combo is empty or the year has no months.
    ''' </summary>
    Function alimentacompetenciaAtualizada(ano)

        Dim messelecionado As String

        If mesComboBox.Text <> "" Then

            ' The old value is read before rebinding, because the new DataSource resets the
            ' selection.
            messelecionado = mesComboBox.SelectedValue
            Dim vbQtde As Object = New MovimentoBusiness().VerificaMesAtualiza(ano)

            If vbQtde > 0 Then
                Dim ids As List(Of String) = New MovimentoBusiness().VerificaMesquantidadeAtualiza(ano)
                Dim list As List(Of String) = New List(Of String)
                Dim i As Integer
                list.Clear()
                list.Add("00 - Todos")
                For i = 0 To ids.Count - 1
                    If i < 9 Then
                        list.Add("0" & Convert.ToString(i + 1) & " - " & StrConv(MonthName(ids.Item(i), False), vbProperCase))
                    Else
                        list.Add(Convert.ToString(i + 1) & " - " & StrConv(MonthName(ids.Item(i), False), vbProperCase))
                    End If

                Next

                Dim dt As DataTable = New DataTable
                dt.Columns.Add("id", Type.GetType("System.String"))
                dt.Columns.Add("descricao", Type.GetType("System.String"))

                For Each id In list
                    dt.Rows.Add(Mid(id, 1, 2), id)
                Next

                Dim ds As DataSet = New DataSet
                ds.Tables.Add(dt)

                If list IsNot Nothing Then

                    mesComboBox.DataSource = ds.Tables(0).DefaultView
                    mesComboBox.DisplayMember = "descricao"
                    mesComboBox.ValueMember = "id"

                End If

                If ds.Tables(0).Rows.Count > 0 Then
                    Dim qtd = ds.Tables(0).Rows.Count - 1
                    If qtd >= CInt(messelecionado) Then
                        mesComboBox.SelectedValue = messelecionado
                    End If
                End If

            End If

        End If

    End Function

    ''' <summary>
    ''' Enter moves focus from month to the employee code box.
    ''' </summary>
    Private Sub mesComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles mesComboBox.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter
                funcionarioTextBox.Focus()
        End Select

    End Sub

End Class

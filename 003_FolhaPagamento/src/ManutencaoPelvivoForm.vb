' Runs a per-employee maintenance pass over payroll records for a chosen calculation type and
' period range. On load the form fills the calculation-type combo for the current Ano and Mes, can
' preselect the type passed in IDTipoCal, and fills two period combos. The selected type sets
' TipoCalc ("M", "D" or "REC"), which chooses the table alias in the SQL fragments that the button
' handler builds from the employee and period ranges. Gera passes those fragments to
' ManutencaoPelvivoBusiness to list the matching employees. For each employee record it runs a
' series of check-then-update calls tied to the id that FuncionarioNovo returns. On close, the
' chosen type's code is left in IDTipoCalculo for the caller to read.
Imports Business

Public Class ManutencaoPelvivoForm
    ''' <summary>
    ''' Numeric code of the selected calculation type, taken from the first two characters of the
    ''' combo text by TipoCalculo and written again in FormClosing.
    ''' </summary>
    Public IDTipoCalculo As Integer
    ''' <summary>
    ''' Type code the caller may set before showing the form; a nonzero value makes Load preselect
    ''' the first combo item whose text starts with that code.
    ''' </summary>
    Public IDTipoCal As Integer
    ''' <summary>
    ''' "M", "D" or "REC", set by TipoCalculo; it picks the table alias (A12, A16 or A20) in the SQL
    ''' filters and is passed on to the employee search dialog.
    ''' </summary>
    Public TipoCalc As String

    ''' <summary>
    ''' Period filter fragment built by manutencaoButton_Click and passed to Gera; it stays empty
    ''' unless both period combos have text.
    ''' </summary>
    Dim Sqlano As String = ""
    ''' <summary>
    ''' Employee-range fragment, made of " AND ..." clauses appended in manutencaoButton_Click and
    ''' passed to Gera.
    ''' </summary>
    Dim Sql As String = ""
    Private filtroItem As Boolean
    Private folhaPagamentoItem As New Business.ManutencaoPelvivo

    Dim ContarTodos As New List(Of ManutencaoPelvivo)
    Private reciboList As New List(Of Business.ManutencaoPelvivo)
    Private reciboListTotal As New List(Of Business.ManutencaoPelvivo)
    Private relatorioFolha As New Business.ManutencaoPelvivo
    Private relatorioFolhaList As New List(Of Business.ManutencaoPelvivo)
    Private relatorioSecao As New List(Of Business.ManutencaoPelvivo)
    Private secaoInvalida As New Business.RelatorioFolhaPagamento
    Private consultaCalculoList As New List(Of ConsultaCalculo)

    ''' <summary>
    ''' Returns True while any instance of this form is open, including the one it is called on.
    ''' </summary>
    Public Function VerificaAbertura()

        If Application.OpenForms.OfType(Of ManutencaoPelvivoForm)().Any Then
            Return True
        Else
            Return False
        End If

    End Function
    Private Sub ManutencaoPelvivoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area, which excludes the taskbar.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        ' The combo must be bound before the preselection below can search its items.
        AlimentaTipocalculo(Ano, Mes)
        TipoCalculo()

        ' For an Integer, comparing with Nothing means comparing with 0, so a zero code skips the
        ' search. Each SelectedIndex assignment raises SelectedIndexChanged, which reruns
        ' TipoCalculo, so TipoCalc and the title follow whichever item the loop stops on. If no
        ' item matches, the last item stays selected.
        If IDTipoCal <> Nothing Then

            For i = 0 To tipoCalculoComboBox.Items.Count - 1

                tipoCalculoComboBox.SelectedIndex = i

                ' The first two characters of the text are converted to a number for the
                ' comparison, so "21 - ..." matches a code of 21.
                If IDTipoCal = Mid(tipoCalculoComboBox.Text, 1, 2) Then

                    Exit For

                End If
            Next
        Else
            If tipoCalculoComboBox.SelectedIndex = -1 Then
                tipoCalculoComboBox.Text = ""
            Else
                tipoCalculoComboBox.SelectedIndex = 0
            End If
        End If

        ' Runs last so both period combos open on the current Mes and Ano.
        CarregaPeriodo(Ano, Mes)

    End Sub
    ''' <summary>
    ''' Builds display strings of the form "code - description (id)" and binds them to the
    ''' calculation-type combo. The value member is the first two characters, so codes are assumed
    ''' to be two digits. Any exception, including a null result from VerificaTipoCalculo, is caught
    ''' with no message and leaves the combo unbound.
    ''' </summary>
    Private Sub AlimentaTipocalculo(ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim objTipocalculo = (New Business.RelatorioFolhaPagamentoBusiness).VerificaTipoCalculo(Ano, Mes)
            Dim listaTipoCalculo As New List(Of String)
            listaTipoCalculo.Clear()
            For Each objItem In objTipocalculo
                listaTipoCalculo.Add(objItem.IdTipoCalculo & " - " & objItem.Descricao & " (" & objItem.Id & ")")
            Next

            Dim table As New DataTable
            table.Columns.Add("id", Type.GetType("System.String"))
            table.Columns.Add("descricao", Type.GetType("System.String"))

            For Each i As String In listaTipoCalculo
                table.Rows.Add(Mid(i, 1, 2), i)
            Next

            Dim ds As New DataSet
            ds.Tables.Add(table)

            If Not (objTipocalculo Is Nothing) Then
                tipoCalculoComboBox.DisplayMember = "descricao"
                tipoCalculoComboBox.ValueMember = "id"
                tipoCalculoComboBox.DataSource = ds.Tables(0).DefaultView
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Maps the two-digit code at the start of the combo text to a calculation kind and sets the
    ''' window title. Codes 10–13 and 40 map to "M", 20–22 to "D", and 30–31 to "REC". Any other
    ''' code leaves TipoCalc and the title as they were. For example, "21 - ..." gives "D" and a
    ''' title that mentions the 13º Salário.
    ''' </summary>
    Sub TipoCalculo()

        ' With nothing selected, Mid and CInt on the empty text would fail, so the method returns
        ' early.
        If tipoCalculoComboBox.SelectedIndex = -1 Then
            Exit Sub
        End If

        IDTipoCalculo = CInt(Mid(tipoCalculoComboBox.Text, 1, 2))

        If CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 10 Or CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 11 Or CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 12 Or CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 13 Or CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 40 Then
            TipoCalc = "M"
        ElseIf CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 20 Or CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 21 Or CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 22 Then
            TipoCalc = "D"
        ElseIf CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 30 Or CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 31 Then
            TipoCalc = "REC"
        End If

        If TipoCalc = "REC" Then
            Me.Text = "Manutenção de Pelvivo - Rescisão / " & StrConv(MonthName(Mes), vbProperCase) & " / " & Ano & "  [ManutencaoPelvivoForm]"
        End If
        If TipoCalc = "D" Then
            Me.Text = "Manutenção de Pelvivo - 13º Salário / " & StrConv(MonthName(Mes), vbProperCase) & " / " & Ano & "  [ManutencaoPelvivoForm]"
        End If
        If TipoCalc = "M" Then
            Me.Text = "Manutenção de Pelvivo - " & StrConv(MonthName(Mes), vbProperCase) & " / " & Ano & "  [ManutencaoPelvivoForm]"
        End If

    End Sub

    ''' <summary>
    ''' Fills both period combos with "MM/year" entries from VerificaPeriodo. Each combo gets its
    ''' own DataTable. If both were bound to the same view, they would share a binding position, and
    ''' choosing a start period would also move the end period.
    ''' </summary>
    Public Sub CarregaPeriodo(ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim objPeriodo = (New Business.RelatorioFolhaPagamentoBusiness).VerificaPeriodo()
            Dim listaPeriodo As New List(Of String)
            Dim listaPeriodoFinal As New List(Of String)
            listaPeriodo.Clear()
            listaPeriodoFinal.Clear()

            For Each objItem In objPeriodo
                ' Format pads the month to two digits, so month 3 becomes "03/" followed by the
                ' year. The button handler relies on this fixed layout when it reads the month
                ' from characters 1–2 and the year from character 4 onward.
                listaPeriodo.Add(Format(objItem.MES, "00") & "/" & objItem.ANO)
                listaPeriodoFinal.Add(Format(objItem.MES, "00") & "/" & objItem.ANO)
            Next

            Dim table As New DataTable
            table.Columns.Add("id", Type.GetType("System.String"))
            table.Columns.Add("descricao", Type.GetType("System.String"))
            Dim table2 As New DataTable
            table2.Columns.Add("id", Type.GetType("System.String"))
            table2.Columns.Add("descricao", Type.GetType("System.String"))

            For Each i As String In listaPeriodo
                table.Rows.Add(Mid(i, 1, 2), i)
            Next
            For Each i As String In listaPeriodoFinal
                table2.Rows.Add(Mid(i, 1, 2), i)
            Next

            Dim ds As New DataSet
            ds.Tables.Add(table)
            Dim ds2 As New DataSet
            ds2.Tables.Add(table2)

            If Not (objPeriodo Is Nothing) Then
                periodoInicialComboBox.DataSource = ds.Tables(0).DefaultView
                periodoInicialComboBox.DisplayMember = "descricao"
                periodoInicialComboBox.ValueMember = "id"
            End If

            If Not (objPeriodo Is Nothing) Then
                periodoFinalComboBox.DataSource = ds2.Tables(0).DefaultView
                periodoFinalComboBox.DisplayMember = "descricao"
                periodoFinalComboBox.ValueMember = "id"
            End If

            ' Both combos start on the current Mes and Ano, so by default the range covers a
            ' single month.
            periodoInicialComboBox.Text = Format(Mes, "00") & "/" & Ano
            periodoFinalComboBox.Text = Format(Mes, "00") & "/" & Ano

        Catch ex As Exception
            MsgBox("Erro ao carregar os períodos: " & ex.Message, MsgBoxStyle.Critical, "Folha de Pagamento")

        End Try
    End Sub
    ''' <summary>
    ''' Shows the employee name for the typed code. It also fires when the search dialog fills the
    ''' box.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioInicialTextBox.TextChanged
        descricaoInicialTextBox.Text = (New Business.FuncionarioBusiness).GetNome(funcionarioInicialTextBox.Text)
    End Sub

    Private Sub funcionarioInicialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown
        ' Enter on an empty box opens the employee search, filtered by the current calculation
        ' kind, Ano and Mes. The chosen code goes into the box and triggers the name lookup above.
        If e.KeyCode = Keys.Enter Then
            If funcionarioInicialTextBox.Text = "" Then

                Dim pesquisa As New PesquisaFuncionarioForm()
                pesquisa.TipoCalc = TipoCalc
                pesquisa.Ano = Ano
                pesquisa.Mes = Mes
                Dim resultado As DialogResult = pesquisa.ShowDialog()
                funcionarioInicialTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()

            End If
        End If

        ' Enter always moves on to the final-employee box, whether or not the search dialog was
        ' shown.
        If e.KeyCode = Keys.Enter Then
            funcionarioFinalTextBox.Focus()
        End If
    End Sub
    Private Sub funcionarioInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        ' Utils.SoNumeros returns 0 for a key it rejects; marking the event handled then keeps
        ' that character out of the box.
        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub funcionarioFinalTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioFinalTextBox.TextChanged
        descricaoFinalTextBox.Text = (New Business.FuncionarioBusiness).GetNome(funcionarioFinalTextBox.Text)
    End Sub

    ''' <summary>
    ''' Works the same way as the initial-employee Enter handling. Afterwards focus goes to the
    ''' toolbar and the maintenance button is selected, so the next Enter can start the run.
    ''' </summary>
    Private Sub funcionarioFinalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If funcionarioFinalTextBox.Text = "" Then

                Dim pesquisa As New PesquisaFuncionarioForm()
                pesquisa.TipoCalc = TipoCalc
                pesquisa.Ano = Ano
                pesquisa.Mes = Mes
                Dim resultado As DialogResult = pesquisa.ShowDialog()
                funcionarioFinalTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()

            End If

        End If
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            manutencaoButton.Select()
        End If
    End Sub
    Private Sub funcionarioFinalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioFinalTextBox.KeyPress
        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = Utils.SoNumeros(keyAscii, "")
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Validates the inputs, builds the employee and period SQL fragments in the Sql and Sqlano
    ''' fields, and runs Gera while a wait splash screen is shown. Gera runs on the UI thread, so
    ''' the form is disabled for the whole run.
    ''' </summary>
    Private Sub manutencaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles manutencaoButton.Click
        relatorioSecao.Clear()
        Dim report As New Stimulsoft.Report.StiReport
        Dim firmaAtual As Firma = (New FirmaBusiness).GetFirma

        ' This check runs only when a final employee is entered. The comparison is between the two
        ' numeric values.
        If Val(funcionarioFinalTextBox.Text) < Val(funcionarioInicialTextBox.Text) And funcionarioFinalTextBox.Text <> "" Then
            MsgBox("Funcionário final deve ser maior que o funcionário inicial", MsgBoxStyle.Information)
            funcionarioFinalTextBox.Focus()
            Exit Sub
        End If

        ' An empty type text would leave TipoCalc stale and make Gera split an empty string, so
        ' the run is stopped here.
        If tipoCalculoComboBox.Text = "" Then
            MsgBox("Tipo de cálculo inválido.", MsgBoxStyle.Information, "Folha de Pagamento")
            tipoCalculoComboBox.Focus()
            Exit Sub
        End If

        ' Both fragments are reset so that filters from an earlier click are not carried into this
        ' run.
        Sql = ""
        Sqlano = ""

        ' Val and CLng reduce the text to a whole number, so only digits reach the SQL; "00120"
        ' becomes "120", and an empty box becomes "0".
        Dim chapaInicial As String = CLng(Val(funcionarioInicialTextBox.Text)).ToString()
        Dim chapaFinal As String = CLng(Val(funcionarioFinalTextBox.Text)).ToString()

        ' Employee filters are added when both ends are given or only one of them is. A final
        ' employee without an initial one filters up to the final employee.
        If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
            ' The CHAPA column is filtered on the alias that matches the kind: A16 for "D", A20
            ' for "REC", and A12 for everything else, including when TipoCalc was never set.
            If TipoCalc = "D" Then
                Sql = Sql & " AND A16.CHAPA >= " & chapaInicial & " AND A16.CHAPA <= " & chapaFinal & ""
            ElseIf TipoCalc = "REC" Then
                Sql = Sql & " AND A20.CHAPA >= " & chapaInicial & " AND A20.CHAPA <= " & chapaFinal & ""
            Else
                Sql = Sql & " AND A12.CHAPA >= " & chapaInicial & " AND A12.CHAPA <= " & chapaFinal & ""
            End If

        ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text = "" Then
            If TipoCalc = "D" Then
                Sql = Sql & " AND A16.CHAPA >= " & chapaInicial & ""
            ElseIf TipoCalc = "REC" Then
                Sql = Sql & " AND A20.CHAPA >= " & chapaInicial & ""
            Else
                Sql = Sql & " AND A12.CHAPA >= " & chapaInicial & ""
            End If

        ElseIf funcionarioInicialTextBox.Text = "" And funcionarioFinalTextBox.Text <> "" Then
            If TipoCalc = "D" Then
                Sql = Sql & " AND A16.CHAPA <= " & chapaFinal & ""
            ElseIf TipoCalc = "REC" Then
                Sql = Sql & " AND A20.CHAPA <= " & chapaFinal & ""
            Else
                Sql = Sql & " AND A12.CHAPA <= " & chapaFinal & ""
            End If

        End If

        '' período inicial e final
        If periodoInicialComboBox.Text <> "" And periodoFinalComboBox.Text <> "" Then
            ' From "03/YYYY", Mid(4, 7) takes the year and Mid(1, 2) takes "03".
            Dim anoInicial = Mid(periodoInicialComboBox.Text, 4, 7)
            Dim anoFinal = Mid(periodoFinalComboBox.Text, 4, 7)
            Dim mesInicial = Mid(periodoInicialComboBox.Text, 1, 2)
            Dim mesFinal = Mid(periodoFinalComboBox.Text, 1, 2)

            If TipoCalc = "D" Then

                ' Both sides are turned into six-character "YYYYMM" strings, with the month
                ' zero-padded through replicate and right. Because the width is fixed, BETWEEN
                ' compares them in calendar order: "YYYY03" to "YYYY05" covers three months, and a
                ' range that crosses a year end still sorts correctly.
                Sqlano = "CAST(CAST(A16.ANO AS VARCHAR) + right(replicate('0',2) + CAST(A16.MES AS VARCHAR),2) AS VARCHAR) BETWEEN CAST(CAST(" & anoInicial & " As VARCHAR) + Right(replicate('0',2) + CAST(" & mesInicial & " AS VARCHAR),2) AS VARCHAR) AND CAST(CAST(" & anoFinal & " As VARCHAR) + Right(replicate('0',2) + CAST(" & mesFinal & " AS VARCHAR),2) AS VARCHAR)"

            ElseIf TipoCalc = "REC" Then

                Sqlano = "CAST(CAST(A20.ANO AS VARCHAR) + right(replicate('0',2) + CAST(A20.MES AS VARCHAR),2) AS VARCHAR) BETWEEN CAST(CAST(" & anoInicial & " As VARCHAR) + Right(replicate('0',2) + CAST(" & mesInicial & " AS VARCHAR),2) AS VARCHAR) AND CAST(CAST(" & anoFinal & " As VARCHAR) + Right(replicate('0',2) + CAST(" & mesFinal & " AS VARCHAR),2) AS VARCHAR)"

            Else
                Sqlano = "CAST(CAST(A12.ANO AS VARCHAR) + right(replicate('0',2) + CAST(A12.MES AS VARCHAR),2) AS VARCHAR) BETWEEN CAST(CAST(" & anoInicial & " As VARCHAR) + Right(replicate('0',2) + CAST(" & mesInicial & " AS VARCHAR),2) AS VARCHAR) AND CAST(CAST(" & anoFinal & " As VARCHAR) + Right(replicate('0',2) + CAST(" & mesFinal & " AS VARCHAR),2) AS VARCHAR)"

            End If

        End If

        Try
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            ' Sets the two messages for the wait form before it is shown.
            wkLabel1 = "Gerando Relatório..."
            wkLabel2 = "Por favor, aguarde."
            Me.Enabled = False
            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
            ' Lets the splash screen paint before the long synchronous call starts.
            Application.DoEvents()
        Catch ex As Exception

        End Try

        ' Gera handles its own errors, so the re-enable and splash close below always run.
        Gera(Sql, Sqlano)

        Me.Enabled = True
        Me.Cursor = Cursors.Arrow
        Application.DoEvents()

        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
        Me.Enabled = True

    End Sub

    ''' <summary>
    ''' Lists employees matching the fragments with VerificaTodosFuncionario and then, for each
    ''' record from VerificaFuncionario, gets an id from FuncionarioNovo by month and CPF. It then
    ''' runs several independent check-then-update pairs with that id. Each pair has its own Try, so
    ''' a failure in one is ignored and the rest still run. Only an error outside those blocks shows
    ''' a message and ends the whole loop. The function always returns Nothing.
    ''' </summary>
    Public Function Gera(ByVal Sql, ByVal Sqlano)

        Try

            Dim TipoCalculo As String = tipoCalculoComboBox.Text
            ' c(0) is the text before the first "-", for example "21 " from "21 - ...".
            Dim c() As String = Split(TipoCalculo, "-")

            Dim Idmovi As Integer = (New Business.MovimentoBusiness).GetIdMovimento(c(0))
            Application.DoEvents()

            ' The period fragment is passed first and the employee fragment second.
            ContarTodos = (New Business.ManutencaoPelvivoBusiness).VerificaTodosFuncionario(Sqlano, Sql)
            For Each objContarTodos In ContarTodos

                ' Keeps the splash screen and window responsive between the database round trips
                ' on the UI thread.
                Application.DoEvents()

                ' Looks up the records for the employee's code together with the ANO and MES of
                ' the listed row.
                Dim ContarAnoMes = (New Business.ManutencaoPelvivoBusiness).VerificaFuncionario(objContarTodos.CODIGO, objContarTodos.ANO, objContarTodos.MES)
                If ContarAnoMes.Count > 0 Then
                    For Each objProximo In ContarAnoMes

                        Dim idana = (New Business.ManutencaoPelvivoBusiness).FuncionarioNovo(objProximo.Mes, objProximo.CPF)
                        ' UPDATEAFPAI07 is called twice, with 2 and 3 as its last argument, using
                        ' the admission date from the outer employee row. It is skipped when
                        ' FuncionarioNovo returned no positive id.
                        For iinc = 2 To 3
                            Try
                                Application.DoEvents()
                                If idana > 0 Then
                                    Dim AFPAI07 = (New Business.ManutencaoPelvivoBusiness).UPDATEAFPAI07(idana, objContarTodos.DataAdmissao, iinc)
                                End If
                            Catch ex As Exception

                            End Try
                        Next

                        Try
                            Application.DoEvents()

                            Dim idffer = (New Business.ManutencaoPelvivoBusiness).VerificaControleFerias(objProximo.Codigo)
                            ' Every update below follows the same rule: it runs only when its
                            ' check returns a positive value and idana is positive.
                            If idffer > 0 And idana > 0 Then
                                Dim b = (New Business.ManutencaoPelvivoBusiness).UPDATEControleFerias(objProximo.Codigo, idana)
                            End If
                        Catch ex As Exception

                        End Try

                        Try
                            Application.DoEvents()

                            Dim idffer = (New Business.ManutencaoPelvivoBusiness).VerificaTbControleFeriasLancamento(objProximo.Codigo)
                            If idffer > 0 And idana > 0 Then
                                Dim d = (New Business.ManutencaoPelvivoBusiness).UPDATETbControleFeriasLancamento(objProximo.Codigo, idana)
                            End If
                        Catch ex As Exception

                        End Try

                        Try
                            Application.DoEvents()

                            Dim ii = (New Business.ManutencaoPelvivoBusiness).Verificatb_controleferias_cc(objProximo.Codigo)
                            If ii > 0 And idana > 0 Then
                                Dim d = (New Business.ManutencaoPelvivoBusiness).UPDATEtb_controleferias_cc(objProximo.Codigo, idana)
                            End If
                        Catch ex As Exception

                        End Try

                        Try
                            Application.DoEvents()

                            Dim iifa = (New Business.ManutencaoPelvivoBusiness).VerificaFaltas(objProximo.Codigo)
                            If iifa > 0 And idana > 0 Then
                                Dim z = (New Business.ManutencaoPelvivoBusiness).UPDATEFaltas(objProximo.Codigo, idana)
                            End If
                        Catch ex As Exception

                        End Try

                        Try
                            Application.DoEvents()

                            Dim x = (New Business.ManutencaoPelvivoBusiness).VerificaAFPAI99(objProximo.Codigo)
                            If x > 0 And idana > 0 Then
                                Dim w = (New Business.ManutencaoPelvivoBusiness).UPDATEAFPAI99(objProximo.Codigo, idana)
                            End If
                        Catch ex As Exception

                        End Try

                        Try
                            Application.DoEvents()

                            Dim i = (New Business.ManutencaoPelvivoBusiness).VerificaAfastamentoCid(objProximo.Codigo)
                            If i > 0 And idana > 0 Then
                                Dim q = (New Business.ManutencaoPelvivoBusiness).UPDATEAfastamentoCid(objProximo.Codigo, idana)
                            End If
                        Catch ex As Exception

                        End Try

                        Try
                            Application.DoEvents()

                            Dim f = (New Business.ManutencaoPelvivoBusiness).VerificaTrabalhadorBeneficioPrevidenciario(objProximo.Codigo)
                            If f > 0 And idana > 0 Then
                                Dim p = (New Business.ManutencaoPelvivoBusiness).UPDATETrabalhadorBeneficioPrevidenciario(objProximo.Codigo, idana)
                            End If
                        Catch ex As Exception

                        End Try

                    Next
                End If
            Next


        Catch ex As Exception
            MsgBox("Erro ao executar a manutenção: " & ex.Message, MsgBoxStyle.Critical, "Folha de Pagamento")
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Keeps TipoCalc and the window title in step with the selected type, including selections
    ''' made in code during Load.
    ''' </summary>
    Private Sub tipoCalculoComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipoCalculoComboBox.SelectedIndexChanged
        TipoCalculo()
    End Sub

    ''' <summary>
    ''' Saves the selected type's code into IDTipoCalculo for the caller. SelectedValue is the
    ''' two-character id column. With no selection, CStr gives an empty string, Split returns a
    ''' single empty element, and the code becomes 0.
    ''' </summary>
    Private Sub ManutencaoPelvivoForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Resultado() As String = Split(CStr(Me.tipoCalculoComboBox.SelectedValue), "-")
        If Resultado(0) = "" Then
            IDTipoCalculo = 0
        Else
            IDTipoCalculo = (Resultado(0))
        End If
    End Sub

End Class

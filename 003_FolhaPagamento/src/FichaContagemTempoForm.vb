Imports Business
Imports Stimulsoft.Report

''' <summary>
''' Time-counting sheet (TBAtribuicaoAula) used to rank the active employees of the functions
''' chosen in SelecaoForm: days in earlier links of the same CPF, days in the current link up to
''' the base date, less absences and leaves. Processing writes one row per employee in the
''' [Shared] period; the grid and the report show the ranking by function.
''' </summary>
Public Class FichaContagemTempoForm

#Region "Métodos"

    Private Sub FichaContagemTempoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Day 0 of the month after Mes is the last day of Mes. For Mes 12 the month is 13, which
        ' rolls into January of the next year, and day 0 is 31 December.
        dataBaseTextBox.Text = DateSerial(Ano, Mes + 1, 0).ToString("dd/MM/yyyy")
        ' A sheet already processed in this period is shown as it stands.
        If (New FichaContagemTempoBusiness).VerificaRegistros() > 0 Then CarregaGrid()
    End Sub

    ''' <summary>
    ''' The functions marked in SelecaoForm, as a filter on the function code; none marked means
    ''' every function.
    ''' </summary>
    Private Function FiltroFuncao(ByVal coluna As String) As String
        ' The selection is stored under this form's Name, the same key given to SelecaoForm as
        ' gbtela.
        Dim funcoes As List(Of Integer) = (New SelecaoFuncaoBusiness).List(Me.Name).Select(Function(x) x.Codigo).ToList
        ' An empty string adds no condition, so every function is included.
        If funcoes.Count = 0 Then Return ""
        ' Codes 3 and 7 with coluna "CGFUNCAO" give " AND CGFUNCAO IN (3,7)". The codes are
        ' integers, so only digits and commas are joined in.
        Return " AND " & coluna & " IN (" & String.Join(",", funcoes) & ")"
    End Function

    Private Sub CarregaGrid()
        fichaGridControl.DataSource = (New FichaContagemTempoBusiness).ListFuncao(FiltroFuncao("CGFUNCAO"))
        fichaGridControl.Refresh()
    End Sub

    Private Sub selecaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selecaoButton.Click
        Dim selecao As New SelecaoForm
        selecao.gbtela = Me.Name
        ' The grid is not reloaded here; the new selection is read again on the next processing or
        ' printing.
        selecao.ShowDialog()
        selecao.Dispose()
    End Sub

    Private Sub processarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles processarButton.Click
        If dataBaseTextBox.Text = "" Then
            MsgBox("Campo Data Base obrigatorio em branco!", MsgBoxStyle.Information)
            dataBaseTextBox.Focus()
            Exit Sub
        End If
        If Not IsDate(dataBaseTextBox.Text) Then
            MsgBox("Campo Data Base inválido!", MsgBoxStyle.Information)
            dataBaseTextBox.Focus()
            Exit Sub
        End If

        Dim dataBase As Date = CDate(dataBaseTextBox.Text)
        Dim negocio As New FichaContagemTempoBusiness
        ' Rows with ATIVID 1 are excluded even when no function is selected.
        Dim funcionarios As List(Of FichaContagemTempo) = negocio.ListFuncionario(FiltroFuncao("A7.CGFUNCAO") & " AND A7.ATIVID <> 1")
        ' A Nothing result ends the run without a message or a grid reload.
        If funcionarios Is Nothing Then Exit Sub
        Dim gravados As Integer = 0
        For Each ficha As FichaContagemTempo In funcionarios
            ' Only links still open are ranked.
            If negocio.VerificaSeTemDTDEMISSAO(ficha.Codigo) Is Nothing OrElse Not ficha.DTAADMISSAO.HasValue Then Continue For
            situacaoLabel.Text = "Processando " & ficha.Codigo & " - " & ficha.NOME
            ' The loop runs on the UI thread, so the label is repainted by hand to show progress.
            situacaoLabel.Refresh()

            ' Earlier links of the same person, closed before this admission.
            Dim diasAnteriores As Integer = 0
            Dim periodos As New List(Of String)
            ' Without a CPF, earlier links cannot be matched and count zero days.
            If ficha.CPF <> "" Then
                ' A Nothing result from either lookup is treated as an empty list.
                For Each vinculo As FichaContagemTempo In If(negocio.VerificaDiasTempoAnterior(ficha.CPF, ficha.Codigo), New List(Of FichaContagemTempo))
                    For Each anterior As FichaContagemTempo In If(negocio.VerificaNaoTemDTDEMISSAO(vinculo.Codigo, ficha.DTAADMISSAO.Value), New List(Of FichaContagemTempo))
                        ' Periods that lack either date are neither counted nor listed.
                        If anterior.DTAADMISSAO.HasValue And anterior.DTDEMISSAO.HasValue Then
                            ' Both ends are counted, so days 1 to 10 of a month give 9 + 1 = 10
                            ' days.
                            diasAnteriores += DateDiff(DateInterval.Day, anterior.DTAADMISSAO.Value, anterior.DTDEMISSAO.Value) + 1
                            periodos.Add(anterior.DTAADMISSAO.Value.ToString("dd/MM/yyyy") & " a " & anterior.DTDEMISSAO.Value.ToString("dd/MM/yyyy"))
                        End If
                    Next
                Next
            End If
            ficha.DIAS_ANT = diasAnteriores
            ficha.DiasAnterioresPeriodo = String.Join("; ", periodos)
            ' Admission on day 1 with a base date of day 30 of the same month gives 30. A base
            ' date before admission gives a negative count, which is raised to 0.
            ficha.DIAS_ATUAL = Math.Max(0, DateDiff(DateInterval.Day, ficha.DTAADMISSAO.Value, dataBase) + 1)
            ficha.HORAS_ATUAL = 0
            ficha.FALTAS = negocio.VerificaFaltas(ficha.Codigo) + negocio.VerificaInicioRetorno(ficha.Codigo)
            ' TOTAL is days in earlier links plus current days less absences, so 100 + 30 - 5
            ' gives 125. It can be negative.
            ficha.TOTAL = ficha.DIAS_ANT + ficha.DIAS_ATUAL - ficha.FALTAS

            Dim resultado As Boolean
            ' An employee already on the sheet is updated, so processing again overwrites that
            ' employee's earlier row.
            If negocio.VerificaCodigo(ficha.Codigo) > 0 Then
                resultado = negocio.Update(ficha)
            Else
                resultado = negocio.Insert(ficha)
            End If
            If Not resultado Then
                MsgBox("Erro ao gravar a ficha do funcionário " & ficha.Codigo & "!", MsgBoxStyle.Critical)
                ' Processing stops at the first failed write; rows already written remain, and
                ' only those are counted.
                Exit For
            End If
            gravados += 1
        Next
        situacaoLabel.Text = gravados & " funcionário(s) processado(s)."
        CarregaGrid()
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaContagemTempo.mrt")
        ' Removing the report's own connections leaves only the data registered below.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
        relatorio.Dictionary.Variables("DataBase").Value = dataBaseTextBox.Text
        relatorio.RegData("Firma", (New FirmaBusiness).GetFirma)
        ' The report gets the same list as the grid, filtered by the same functions.
        relatorio.RegData("FichaContagemTempo", (New FichaContagemTempoBusiness).ListFuncao(FiltroFuncao("CGFUNCAO")))
        ' The report is compiled before it is shown.
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub sairButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sairButton.Click
        Close()
    End Sub

    Private Sub dataBaseTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataBaseTextBox.TextChanged
        Utils.TextBoxData(dataBaseTextBox)
    End Sub

    Private Sub dataBaseTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataBaseTextBox.KeyPress
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub dataBaseTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataBaseTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            ' Enter moves on to the process button.
            processarButton.Select()
        End If
    End Sub

    Public Function VerificaAbertura()
        ' This is True whenever any instance of this form is open, including this one.
        If Application.OpenForms.OfType(Of FichaContagemTempoForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

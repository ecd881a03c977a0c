' Finds the employees due a probationary-evaluation salary progression for a reference month and
' year, works out each one's next salary band and pay, and applies the progression to the grid row
' the user picks. The search fills funcionarioProgressaoList, AnoRef and MesRef, binds the list to
' the grid and locks the filters. A row click enables the apply button. Applying writes the
' progression, band history, employee band and evaluation records through the business classes,
' handles back pay and a per-employee file when the reference period differs from the system
' period, then clears the form and shows a report. The class field funcionario serves both as the
' apply loop's variable and as the record passed to the updates, so the search must run before
' applying.
Imports Business
Imports DevExpress.Utils
Imports Stimulsoft.Report

Partial Public Class EstagioProbatorioForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the filters, loads the candidates, fills each one's current and next salary in
    ''' place, and then locks the filters so the grid stays tied to the AnoRef and MesRef used here.
    ''' </summary>
    Private Sub buscaFuncionariosButton_Click(sender As Object, e As EventArgs) Handles buscaFuncionariosButton.Click
        If mesProgressaoTextBox.Text = "" Then
            MsgBox("Selecione um mês de referência!", MsgBoxStyle.Information)
            mesProgressaoTextBox.Focus()
            Exit Sub
        End If

        If anoProgressaoTextBox.Text = "" Then
            MsgBox("Selecione um ano de referência!", MsgBoxStyle.Information)
            anoProgressaoTextBox.Focus()
            Exit Sub
        End If

        ' An empty code means all functions. A typed code with no description is rejected as
        ' unresolved.
        If descricaoFuncaoTextBox.Text = "" And codigoFuncaoTextBox.Text <> "" Then
            MsgBox("Selecione uma função válida!", MsgBoxStyle.Information)
            codigoFuncaoTextBox.Focus()
            Exit Sub
        End If

        ' Blocks a reference month later than the system month within the system year.
        If mesProgressaoTextBox.Text > [Shared].Mes And anoProgressaoTextBox.Text = [Shared].Ano Then
            MsgBox("Mês de referência não pode ser maior que o mês do sistema!", MsgBoxStyle.Information)
            mesTextBox.Focus()
            Exit Sub
        End If
        ' The apply step reuses these, so editing the text boxes after a search has no effect
        ' until a new search.
        AnoRef = anoProgressaoTextBox.Text
        MesRef = mesProgressaoTextBox.Text
        Dim funcionario As FuncionarioEstagioProbatorio = New FuncionarioEstagioProbatorio
        SQL = ""
        If codigoFuncaoTextBox.Text <> "" Then
            ' Val reads leading digits, so "12a" filters on 12 and non-numeric text filters on 0.
            SQL = " AND A7.CGFUNCAO = " & CLng(Val(codigoFuncaoTextBox.Text))
        End If
        funcionarioProgressaoList = (New FuncionarioBusiness()).EstagioProbatorioBuscaFuncionario(funcionario, SQL, AnoRef, MesRef)
        Dim VerificaProximoPromocao As Integer
        Dim SalarioNovo As String
        Dim temPromocao

        If funcionarioProgressaoList.Count > 0 Then
            arquivoProgressBar.EditValue = 0
            arquivoProgressBar.Properties.Maximum = funcionarioProgressaoList.Count
            For Each funcionario In funcionarioProgressaoList
                ' Last day of the reference month, built as day/month/year text: the first of the
                ' month plus one month minus one day, so month 02 of 2024 gives 29/02/2024.
                Dim dataFim As Date = DateAdd("d", -1, (DateAdd("m", 1, "01/" & MesRef & "/" & AnoRef)))
                ' Type 2 employees whose check returns less than 6 are skipped. They stay in the
                ' grid with their loaded values, and only the progress bar advances.
                If funcionario.Tipo = 2 Then
                    VerificaProximoPromocao = (New EstagioProbatorioBusiness).VerificaTipo2Promovido(funcionario.Codigo, dataFim)
                    If VerificaProximoPromocao < 6 Then
                        GoTo prox
                    End If
                End If

                ' The lookup returns text that is compared and assigned with implicit numeric
                ' conversion. Zero or a negative result leaves the salary at 0.
                SalarioNovo = (New FaixaSalarialBusiness()).VerificaValorEstagioProbatorio(AnoRef, MesRef, funcionario.FaixaSalarial)
                If SalarioNovo > 0 Then
                    funcionario.Salario = SalarioNovo
                Else
                    funcionario.Salario = 0
                End If
                ' The next salary defaults to the current one and changes only if a valid next
                ' band with a positive value is found below.
                funcionario.ProximoSalario = funcionario.Salario

                ' "S/P" marks an employee with no next band. The apply step refuses to progress
                ' such rows.
                funcionario.ProximaFaixaSalarial = "S/P"
                temPromocao = (New FuncaoBusiness()).EstagioProbatorioVerificaFuncao(AnoRef, MesRef, funcionario.CodigoFuncao)
                ' Each row holds the function's bands in keys Faixa1 to Faixa70. When the current
                ' band is at FaixaN, FaixaN+1 becomes the next band if it is neither Nothing nor
                ' empty. For example, Faixa3 = "C" and Faixa4 = "D" give "C" → "D".
                For Each faixas As IDictionary(Of String, Object) In temPromocao
                    ' Index 70 is never compared because it has no following key, so an employee
                    ' at the last band keeps "S/P".
                    For ContaFaixas = 1 To 70
                        If ContaFaixas < 70 Then
                            If faixas("Faixa" & ContaFaixas) = funcionario.FaixaSalarial Then
                                If Not IsNothing(faixas("Faixa" & (ContaFaixas + 1))) Then
                                    If faixas("Faixa" & (ContaFaixas + 1)) <> "" Then
                                        funcionario.ProximaFaixaSalarial = faixas("Faixa" & (ContaFaixas + 1))
                                    End If
                                End If
                                ' Leaves only the band loop. Later rows are still scanned and can
                                ' overwrite the next band.
                                Exit For
                            End If
                        End If
                    Next
                Next

                ' A next band whose value is zero or less keeps ProximoSalario equal to the
                ' current salary.
                If funcionario.ProximaFaixaSalarial <> "S/P" Then
                    Dim Novo As String = (New FaixaSalarialBusiness()).VerificaValorEstagioProbatorio(AnoRef, MesRef, funcionario.ProximaFaixaSalarial)
                    If Novo > 0 Then
                        funcionario.ProximoSalario = Novo
                    End If
                End If
prox:
                ' DoEvents repaints the progress bar during the lookups. The increment runs for
                ' skipped employees too, so the bar reaches Maximum.
                System.Windows.Forms.Application.DoEvents()
                arquivoProgressBar.EditValue += 1
            Next
            funcionarioGridControl.DataSource = funcionarioProgressaoList
            funcionarioGridView.RefreshData()
            ' Focuses the next-band column so the value the user will apply is in view.
            funcionarioGridView.FocusedColumn = funcionarioGridView.Columns.Item("ProximaFaixaSalarial")
            ' Everything is locked, including apply. Apply is enabled only by a cell click, which
            ' ensures a focused row exists before applying.
            If funcionarioProgressaoList.Count > 0 Then
                limparConsultaButton.Enabled = True
                dataTextBox.Enabled = False
                codigoFuncaoTextBox.Enabled = False
                descricaoFuncaoTextBox.Enabled = False
                buscaFuncionariosButton.Enabled = False
                mesProgressaoTextBox.Enabled = False
                anoProgressaoTextBox.Enabled = False
                aplicaProgressaoButton.Enabled = False
            End If
        Else
            MsgBox("Nenhum funcionário encontrado nessa função.", vbInformation)
        End If
    End Sub

    ''' <summary>
    ''' Unlocks the filters and clears the grid and function code, but keeps the month and year text
    ''' and the loaded list.
    ''' </summary>
    Private Sub limparConsultaButton_Click(sender As Object, e As EventArgs) Handles limparConsultaButton.Click
        codigoFuncaoTextBox.Clear()
        dataTextBox.Enabled = True
        codigoFuncaoTextBox.Enabled = True
        descricaoFuncaoTextBox.Enabled = True
        funcionarioGridControl.DataSource = Nothing
        arquivoProgressBar.EditValue = 0
        aplicaProgressaoButton.Enabled = False
        limparConsultaButton.Enabled = False
        buscaFuncionariosButton.Enabled = True
        mesProgressaoTextBox.Enabled = True
        anoProgressaoTextBox.Enabled = True
    End Sub

    Private Sub funcionarioGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles funcionarioGridView.RowCellClick
        aplicaProgressaoButton.Enabled = True
    End Sub
    ''' <summary>
    ''' Reads Codigo from the field funcionario, which the apply loop has already replaced with the
    ''' focused row's data. The date is stored as text with a 00:00:00 time.
    ''' </summary>
    Public Function AlimentaAvaliacao() As EstagioProbatorio
        Dim estagio As New EstagioProbatorio

        estagio.Codigo = funcionario.Codigo
        estagio.DataProgressao = CDate(dataTextBox.Text).ToString("yyyy/MM/dd HH:mm:ss")

        Return estagio
    End Function

    ''' <summary>
    ''' The focused row's next band is stored as FaixaSalarial, so UpdateFaixaSalarial writes the
    ''' new band as the employee's current one.
    ''' </summary>
    Public Function AlimentaFuncionario() As FuncionarioEstagioProbatorio
        Dim funcionario As New FuncionarioEstagioProbatorio

        funcionario.Codigo = funcionarioGridView.GetFocusedRowCellValue("Codigo")
        funcionario.FaixaSalarial = funcionarioGridView.GetFocusedRowCellValue("ProximaFaixaSalarial")
        ' The evaluation type of the row being applied decides which evaluations are closed.
        funcionario.Tipo = Me.funcionario.Tipo

        Return funcionario
    End Function

    ''' <summary>
    ''' Builds the history text from the focused row, e.g. "Mudou da Faixa C para Faixa D dia "
    ''' followed by the current date and time in the default format.
    ''' </summary>
    Public Function AlimentaHistoricoFaixa() As HistoricoFaixa
        Dim novoHistorico As New HistoricoFaixa
        Dim FaixaAnterior = funcionarioGridView.GetFocusedRowCellValue("FaixaSalarial")
        Dim FaixaAtual = funcionarioGridView.GetFocusedRowCellValue("ProximaFaixaSalarial")
        novoHistorico.Codigo = funcionarioGridView.GetFocusedRowCellValue("Codigo")
        novoHistorico.Historico = "Mudou da Faixa " & FaixaAnterior & " para Faixa " & FaixaAtual & " dia " & Now() & ""

        Return novoHistorico
    End Function
    ''' <summary>
    ''' All values except funcao come from the focused grid row. The previous and new salary are the
    ''' ones computed by the search.
    ''' </summary>
    Public Function AlimentaProgressao(funcao As String) As Progressao
        Dim novaProgressao As New Progressao()

        novaProgressao.Codigo = funcionarioGridView.GetFocusedRowCellValue("Codigo")
        novaProgressao.Funcao = funcao
        novaProgressao.DataProgressao = CDate(dataTextBox.Text)
        novaProgressao.FaixaAnterior = funcionarioGridView.GetFocusedRowCellValue("FaixaSalarial")
        novaProgressao.FaixaAtual = funcionarioGridView.GetFocusedRowCellValue("ProximaFaixaSalarial")
        novaProgressao.SalarioAnterior = funcionarioGridView.GetFocusedRowCellValue("Salario")
        novaProgressao.SalarioAtual = CDec(funcionarioGridView.GetFocusedRowCellValue("ProximoSalario"))
        novaProgressao.DataRegistro = Now.ToString("yyyy/MM/dd HH:mm:ss")
        novaProgressao.Motivo = "Avaliação"

        Return novaProgressao
    End Function
    ''' <summary>
    ''' This runs only when the reference year or month differs from the system's, as the back pay
    ''' does. It requires items with table codes 64 and 65 to exist, and returns False, so that
    ''' nothing is applied, when one is missing.
    ''' </summary>
    Function verifica_aplicar() As Boolean
        Try
            If anoProgressaoTextBox.Text <> [Shared].Ano Or mesProgressaoTextBox.Text <> [Shared].Mes Then
                Dim BuscaItemRetroativo As Object = (New ItemBusiness).EstagioProbatorioProgressãoAvaliação
                If BuscaItemRetroativo.Count = 0 Then
                    MsgBox("Para lançamentos retroativos é necessário criar um item com código de tabela 64 (Pagamento Retroativo de Progressão por Avaliação).", MsgBoxStyle.Critical)
                    Return False
                End If

                Dim BuscaItemRetroativo2 As List(Of String) = (New ItemBusiness).EstagioProbatorioProgressãoAvaliaçãoPrevidência
                If BuscaItemRetroativo2.Count = 0 Then
                    MsgBox("Para lançamentos retroativos é necessário criar um item com código de tabela 65 (Pagamento Retroativo de Progressão por Avaliação-Previdência).", MsgBoxStyle.Critical)
                    Return False
                End If
            End If
        Catch ex As Exception

        End Try
        ' An exception in either lookup is caught and ignored, so execution reaches here and the
        ' check passes.
        Return True
    End Function

    ''' <summary>
    ''' Applies the progression to the focused row only. Each record is saved in order: progression,
    ''' band history, employee band, evaluation, then back pay when the reference period is not the
    ''' system period.
    ''' </summary>
    Private Sub aplicaProgressaoButton_Click(sender As Object, e As EventArgs) Handles aplicaProgressaoButton.Click
        Dim codigo As Integer = 0
        ' Stops before any confirmation when a retroactive item is missing.
        If Not verifica_aplicar() Then Exit Sub

        Dim codigo2 = funcionarioGridView.GetFocusedRowCellValue("Codigo")
        Dim Nome = funcionarioGridView.GetFocusedRowCellValue("Nome")

        ' No is the default button, so pressing Enter cancels.
        If MsgBox("Funcionários com próxima faixa salarial = 'S/P' não receberão progressão. Deseja continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            Try
                ' The form stays disabled until the end. Each error exit below re-enables it and
                ' restores the cursor itself, because Exit Sub skips the final restore.
                Me.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                Me.Enabled = False
                System.Windows.Forms.Application.DoEvents()
            Catch
            End Try
            Dim nome_funcionario = ""
            Dim path = ""
            Dim novoCaminho = ""
            Dim FaixaQtde As Object = funcionarioGridView.GetFocusedRowCellValue("ProximaFaixaSalarial")
            ' An "S/P" row skips all writes and leaves codigo at 0, which ends with the "no
            ' employees" message.
            If FaixaQtde <> "S/P" Then
                ' The loop variable is the class field funcionario, so the assignments through
                ' Me.funcionario change the list item being iterated.
                For Each funcionario In funcionarioProgressaoList.Where(Function(f) f.Codigo = codigo2)
                    Me.funcionario.Nome = Nome
                    ' Splits today's date, formatted year/month/day, into parts. The month is
                    ' stored as its Portuguese name.
                    Dim DataAtual() As String = Split(Now.ToString("yyyy/MM/dd"), "/")
                    Me.funcionario.Ano = DataAtual(0)
                    Me.funcionario.Mes = BuscaMes(DataAtual(1))
                    Me.funcionario.Dia = DataAtual(2)

                    ' The date must parse and be exactly 10 characters, so "05/03/2024" passes and
                    ' "5/3/2024" is rejected.
                    If dataTextBox.Text = "" Or (Not IsDate(dataTextBox.Text) Or Not dataTextBox.TextLength = 10) Then
                        Me.Enabled = True
                        Me.Cursor = Cursors.Arrow
                        MsgBox("Data invalida !", MsgBoxStyle.Information)
                        dataTextBox.Focus()
                        Exit Sub
                    End If

                    ' The employee's function for the reference period is looked up and passed on
                    ' to AlimentaProgressao.
                    Dim CGFuncao = (New FuncionarioBusiness).VerificaCGFuncao(funcionario.Codigo, AnoRef, MesRef)
                    Me.funcionario.Funcao = CGFuncao

                    ' The progression is inserted only when the lookup for this employee and date
                    ' returns nothing. The history and band updates still run either way.
                    Dim progressaoLista As List(Of String) = (New ProgressaoBusiness).VerificaFuncionario(funcionario.Codigo, dataTextBox.Text)
                    Dim resposta As Boolean

                    If progressaoLista.Count = 0 Then
                        progressao = AlimentaProgressao(funcionario.Funcao)
                        resposta = (New ProgressaoBusiness).Insert(progressao)
                        If resposta = False Then
                            Me.Enabled = True
                            Me.Cursor = Cursors.Arrow
                            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                            Return
                        End If
                    End If

                    historicoFaixa = AlimentaHistoricoFaixa()
                    resposta = (New HistoricoFaixaBusiness).InsertEstagio(historicoFaixa)
                    If Not resposta Then
                        Me.Enabled = True
                        Me.Cursor = Cursors.Arrow
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    ' This replaces the loop object. From here on, funcionario carries only Codigo,
                    ' the next band read from the grid and the evaluation type.
                    Me.funcionario = AlimentaFuncionario()
                    ' Uses the replaced field, so the band written is the focused row's next band.
                    resposta = (New FuncionarioBusiness).UpdateFaixaSalarial(funcionario)
                    If resposta = False Then
                        Me.Enabled = True
                        Me.Cursor = Cursors.Arrow
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                        Return
                    End If
                    estagioProbatorio = AlimentaAvaliacao()
                    ' Type 2 goes to UpdateTipo1, and every other type goes to UpdateTipo2
                    ' together with the reference year.
                    If funcionario.Tipo = 2 Then
                        resposta = (New EstagioProbatorioBusiness).UpdateTipo1(estagioProbatorio)
                    Else
                        resposta = (New EstagioProbatorioBusiness).UpdateTipo2(estagioProbatorio, AnoRef)
                    End If

                    ' Same period test as verifica_aplicar. Back pay and the file run only for a
                    ' past reference period.
                    If anoProgressaoTextBox.Text <> [Shared].Ano Or mesProgressaoTextBox.Text <> [Shared].Mes Then
                        Dim Resp As Object = funcionarioGridView.GetFocusedRowCellValue("ProximaFaixaSalarial")
                        PagaRetroativo(funcionario.Codigo)

                        path = "C:\syvelio\Avaliação"
                        If Not System.IO.Directory.Exists(path) Then
                            System.IO.Directory.CreateDirectory(path)
                        End If
                        ' With a system period of 2024-05 and reference month "3" of 2024, the
                        ' folder becomes "\geração 2024-05 retroativo 2024-03". CInt plus "0#"
                        ' pads the month to two digits.
                        novoCaminho = "\geração " & [Shared].Ano & "-" & Format([Shared].Mes, "0#") & " retroativo " & anoProgressaoTextBox.Text & "-" & Format(CInt(mesProgressaoTextBox.Text), "0#")
                        If Not System.IO.Directory.Exists(path + novoCaminho & "") Then
                            System.Windows.Forms.Application.DoEvents()
                            System.IO.Directory.CreateDirectory(path + novoCaminho)
                        End If
                        ' File name prefix is the row code and name, e.g. "15-Maria".
                        nome_funcionario = codigo2 & "-" & Nome
                        GeraCSV(funcionario.Codigo, Nome, nome_funcionario, path, novoCaminho)
                        Resp = ""
                    End If
                Next
                ' Incremented once after the loop, so it is 1 for any non-"S/P" row, whatever the
                ' number of iterations.
                codigo = codigo + 1
            Else
                Dim Add = funcionarioGridView.GetFocusedRowCellValue("Codigo")
            End If

            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            System.Windows.Forms.Application.DoEvents()
            Me.Enabled = True
            If codigo <> 0 Then
                If anoProgressaoTextBox.Text <> [Shared].Ano Or mesProgressaoTextBox.Text <> [Shared].Mes Then
                    ' The path shown is built from the last employee's folder and name.
                    MsgBox("Progressão aplicada com sucesso para " & codigo & " funcionário(s). Os arquivos do excel para conferência estão em " & path + novoCaminho & "\" & nome_funcionario & ".xlsx.", MsgBoxStyle.Information)
                Else
                    MsgBox("Progressão aplicada com sucesso para " & codigo & " funcionário(s).", MsgBoxStyle.Information)
                End If
            Else
                MsgBox("O processo terminou sem encontrar funcionários selecionados para progressão.", MsgBoxStyle.Information)
                btLimpar_Click()
                Exit Sub
            End If
            ' Clears the grid but not funcionarioProgressaoList, which the report still reads
            ' below.
            btLimpar_Click()

            Dim report As StiReport = New StiReport
            Dim dadosFirma As Firma = (New FirmaBusiness).GetFirma
            report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ProgressaoAvaliacao.mrt")
            ' Removes the template's own connections so the report uses only the data registered
            ' here.
            report.Dictionary.Databases.Clear()
            report.Dictionary.Variables("usuario").Value = [Shared].Usuario
            report.RegData("Firma", dadosFirma)
            ' Limits the report to the applied employee, whose Nome and date fields were set in
            ' the loop.
            report.RegData("ProgressaoAvaliacao", funcionarioProgressaoList.Where(Function(p) p.Codigo = codigo2))
            report.Compile()
            report.Show()
        End If
    End Sub
    ''' <summary>
    ''' Maps "01" to "12" to Portuguese month names. Any other text, such as "1", is returned
    ''' unchanged.
    ''' </summary>
    Public Function BuscaMes(ByVal mes As String)
        Select Case mes
            Case "01" : mes = "Janeiro"
            Case "02" : mes = "Fevereiro"
            Case "03" : mes = "Março"
            Case "04" : mes = "Abril"
            Case "05" : mes = "Maio"
            Case "06" : mes = "Junho"
            Case "07" : mes = "Julho"
            Case "08" : mes = "Agosto"
            Case "09" : mes = "Setembro"
            Case "10" : mes = "Outubro"
            Case "11" : mes = "Novembro"
            Case "12" : mes = "Dezembro"
        End Select
        Return mes
    End Function
    ''' <summary>
    ''' Same reset as the clear button, except that the function code text is kept.
    ''' </summary>
    Private Sub btLimpar_Click()
        funcionarioGridControl.DataSource = Nothing
        limparConsultaButton.Enabled = False
        aplicaProgressaoButton.Enabled = False
        arquivoProgressBar.EditValue = 0
        dataTextBox.Enabled = True
        codigoFuncaoTextBox.Enabled = True
        descricaoFuncaoTextBox.Enabled = True
        buscaFuncionariosButton.Enabled = True
        mesProgressaoTextBox.Enabled = True
        anoProgressaoTextBox.Enabled = True
    End Sub

End Class

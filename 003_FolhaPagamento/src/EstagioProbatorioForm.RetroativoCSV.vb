' Computes, posts and reports the retroactive pay difference from a probationary salary
' progression for one employee. PagaRetroativo recalculates each month from the progression month
' and year in the form's text boxes up to the month before [Shared].Mes of [Shared].Ano. It then
' posts the new-minus-old remuneration as two monthly entries: one for items whose incinss or
' incrpps flag is 'N' and one for 'S'. GeraCSV walks the same month range and saves an Excel
' workbook comparing old and new values per item. The key handlers move focus between the date
' fields, allow only digits, check the year and let the user pick the next salary band on the
' grid.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Business

Partial Public Class EstagioProbatorioForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in a fixed order: the monthly recalculation first, then the 'N' entry, then
    ''' the 'S' entry. An insert failure stops the method before the 'S' entry.
    ''' </summary>
    Sub PagaRetroativo(codigo As String)

        Try

            ' Cont counts the months recalculated below and is later passed to each insert.
            Dim Cont As Integer = 0
            Dim valorFaixaAntiga As Decimal
            Dim valorFaixaNova As Decimal

            ' If the progression is month 11 of the year before and the current month is 3, the
            ' loops run 11, 12, 1 and 2, so Cont ends at 4. A progression in the current month
            ' runs no months and leaves Cont at 0.
            For Ano As Integer = anoProgressaoTextBox.Text To [Shared].Ano
                For Mes As Integer = IIf(Ano = anoProgressaoTextBox.Text, mesProgressaoTextBox.Text, 1) To IIf(Ano = [Shared].Ano, [Shared].Mes - 1, 12)
                    ' gbtela_aux holds "frmavaliacao" only while each calcular call runs and is
                    ' cleared right after it.
                    gbtela_aux = "frmavaliacao"
                    Using Calculo = New CalculoForm
                        ' The last argument is False only for the first month and True for every
                        ' later one.
                        Calculo.calcular(Ano, Mes, funcionario.Codigo, Nothing, IIf(Cont = 0, False, True))
                    End Using
                    gbtela_aux = ""
                    Cont += 1
                Next
            Next

            ' TipoPrevidencia "1" filters on the incinss flag and any other value on incrpps, so
            ' only items without incidence are summed.
            If Me.funcionario.TipoPrevidencia = "1" Then
                Me.SQL = " AND A3.incinss = 'N'"
            Else
                Me.SQL = " AND A3.incrpps = 'N'"
            End If

            valorFaixaAntiga = New CalculoBusiness().RemuneracaoAFPAI12(funcionario.Codigo, Me.SQL, Me.anoProgressaoTextBox.Text, Me.mesProgressaoTextBox.Text)

            valorFaixaNova = New CalculoBusiness().RemuneracaoAFPAI12Calcular(funcionario.Codigo, Me.SQL, Me.anoProgressaoTextBox.Text, Me.mesProgressaoTextBox.Text)

            ' Only positive values count. With new 1500 and old 1200 the result is 300. With new 0
            ' and old 1200 it is -1200. The result reuses valorFaixaAntiga.
            valorFaixaAntiga = IIf(valorFaixaNova > 0, IIf(IsNothing(valorFaixaNova), 0, valorFaixaNova), 0) -
                                IIf(valorFaixaAntiga > 0, IIf(IsNothing(valorFaixaAntiga), 0, valorFaixaAntiga), 0)

            Me.item = New ItemBusiness().EstagioProgressãoAvaliaçãoNaoIncidencia

            If Not item Is Nothing Then

                Dim lancamento As Object = New LancamentoMensalBusiness().VerificaLancamento(funcionario.Codigo, item.Codigo)

                ' An entry is inserted only when this employee has none for the item. An existing
                ' entry is left as it is, and the user is told.
                If lancamento.Count = 0 Then
                    If Not New LancamentoMensalBusiness().InsertPagaRetroativo64(funcionario, item.Codigo, Cont, valorFaixaAntiga) Then
                        MsgBox("Erro ao inserir lançamento mensal do item: " & item.Codigo & " para o funcionário: " & funcionario.Codigo & " - " & funcionario.Nome, MsgBoxStyle.Critical, "Insert")
                        Exit Sub
                    End If
                Else
                    MsgBox("Lançamento automático do item: " & item.Codigo & "-" & item.CodigoDescricao & ", para o funcionário " & funcionario.Codigo & "-" & funcionario.Nome & ", não efetuado. Já existe lançamento.", MsgBoxStyle.Information)
                End If
            End If

            ' Second pass, identical to the first except that it selects items with incidence 'S'.
            If Me.funcionario.TipoPrevidencia = "1" Then
                Me.SQL = "AND A3.incinss ='S'"
            Else
                Me.SQL = " AND A3.incrpps ='S'"
            End If

            valorFaixaAntiga = New CalculoBusiness().RemuneracaoAFPAI12(funcionario.Codigo, Me.SQL, Me.anoProgressaoTextBox.Text, Me.mesProgressaoTextBox.Text)

            valorFaixaNova = New CalculoBusiness().RemuneracaoAFPAI12Calcular(funcionario.Codigo, Me.SQL, Me.anoProgressaoTextBox.Text, Me.mesProgressaoTextBox.Text)

            valorFaixaAntiga = IIf(valorFaixaNova > 0, IIf(IsNothing(valorFaixaNova), 0, valorFaixaNova), 0) -
                                IIf(valorFaixaAntiga > 0, IIf(IsNothing(valorFaixaAntiga), 0, valorFaixaAntiga), 0)

            Me.item = New ItemBusiness().EstagioProgressãoAvaliaçãoIncidencia

            If Not item Is Nothing Then

                Dim lancamento As Object = New LancamentoMensalBusiness().VerificaLancamento(funcionario.Codigo, item.Codigo)

                If lancamento.Count = 0 Then
                    If Not New LancamentoMensalBusiness().InsertPagaRetroativo64(funcionario, item.Codigo, Cont, valorFaixaAntiga) Then
                        MsgBox("Erro ao inserir lançamento mensal do item: " & item.Codigo & " para o funcionário: " & funcionario.Codigo & " - " & funcionario.Nome, MsgBoxStyle.Critical, "Insert")
                        Exit Sub
                    End If
                Else
                    MsgBox("Lançamento automático do item: " & item.Codigo & "-" & item.CodigoDescricao & ", para o funcionário " & funcionario.Codigo & "-" & funcionario.Nome & ", não efetuado. Já existe lançamento.", MsgBoxStyle.Information)
                End If
            End If

        Catch ex As Exception

            ' Any exception ends the method with a message. Entries already inserted remain.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return

        End Try

    End Sub

    ''' <summary>
    ''' Builds the workbook through Excel interop and saves it as .xlsx. nomeArquivo is both the
    ''' title in cell A1 and the file name.
    ''' </summary>
    Public Sub GeraCSV(codigo As String, nome As String, nomeArquivo As String, CriaDiretorioArquivos As String, caminho_ger As String)

        Dim ApkDoExcel As Excel.Application = Nothing

        Try

            Dim valorAntigoDecimal As Decimal
            Dim valorNovoDecimal As Decimal
            Dim tributavelDecimal As Decimal
            Dim naoTributavelDecimal As Decimal
            Dim diferencaDecimal As Decimal

            Dim tributavelExcel As Decimal
            Dim naoTributavelExcel As Decimal

            Dim wbDoExcel As Excel.Workbook
            Dim wsDoExcel As Excel.Worksheet
            ' Columns 1 and 2 hold the item and its incidence flag, so month columns start at 3.
            ' Data rows start at 4, below the header in row 3.
            Dim col As Integer = 3
            Dim row As Integer = 4

            ApkDoExcel = New Microsoft.Office.Interop.Excel.Application
            wbDoExcel = ApkDoExcel.Workbooks.Add
            ApkDoExcel.Visible = False
            ' The added sheet becomes the active one, so ActiveSheet refers to it.
            wbDoExcel.Worksheets.Add()
            wsDoExcel = wbDoExcel.ActiveSheet
            wsDoExcel.Cells(1, 1) = nomeArquivo
            wsDoExcel.Cells(3, 1) = "Item"
            wsDoExcel.Cells(3, 2) = "Tributável"

            ' Each month gets two columns: a month/year label over the old value and a blank
            ' header over the new value. With 4 months these fill columns 3 to 10, and "Diferença"
            ' lands in column 11.
            For Ano As Integer = anoProgressaoTextBox.Text To [Shared].Ano
                For Mes As Integer = IIf(Ano = anoProgressaoTextBox.Text, mesProgressaoTextBox.Text, 1) To IIf(Ano = [Shared].Ano, [Shared].Mes - 1, 12)
                    wsDoExcel.Cells(3, col) = Mes & "/" & Ano
                    col = col + 1
                    wsDoExcel.Cells(3, col) = ""
                    col = col + 1
                Next
            Next

            wsDoExcel.Cells(3, col) = "Diferença"

            Me.ItemList = New CalculoBusiness().VerificaItemCalculado(Me.anoProgressaoTextBox.Text, Me.mesProgressaoTextBox.Text, codigo)

            Me.arquivoProgressBar.EditValue = 0
            ' The bar's maximum is the item count. DoEvents lets the form repaint while Excel is
            ' being filled.
            Me.arquivoProgressBar.Properties.Maximum = Me.ItemList.Count
            Application.DoEvents()

            For Each item In Me.ItemList

                valorAntigoDecimal = 0
                valorNovoDecimal = 0
                diferencaDecimal = 0

                ' Looked up again for each item with the same employee code.
                Dim funcionario As Object = New FuncionarioBusiness().VerificaTipoPrevidencia(codigo)
                Dim item1 As Object = New EstagioProbatorioBusiness().VerificaItem(item.Codigo)

                col = 1

                ' "0000#" pads the code to five digits, so 12 becomes "00012".
                wsDoExcel.Cells(row, col) = Format(item.Codigo, "0000#") & "-" & item1.DESRES & ""

                col = col + 1

                ' TIPOPREV 1 shows INCINSS and anything else shows INCRPPS. The flag is kept in
                ' Me.trib to pick which total the item feeds.
                If funcionario.TIPOPREV = 1 Then

                    wsDoExcel.Cells(row, col) = item1.INCINSS

                    col = col + 1

                    Me.trib = item1.INCINSS

                Else

                    wsDoExcel.Cells(row, col) = item1.INCRPPS

                    col = col + 1

                    Me.trib = item1.INCRPPS

                End If

                ' Same month range as the header, so each old/new pair falls under its month's two
                ' columns.
                For Ano As Integer = Me.anoProgressaoTextBox.Text To [Shared].Ano

                    For Mes As Integer = IIf(Ano = Me.anoProgressaoTextBox.Text, mesProgressaoTextBox.Text, 1) To IIf(Ano = [Shared].Ano, [Shared].Mes - 1, 12)

                        Dim valorAntigo As Object = New CalculoBusiness().VerificaEstagioProbatorio(Ano, Mes, codigo, item.Codigo)

                        Dim valorNovo As Object = New CalculoBusiness().VerificaEstagioProbatorio12_calcular(Ano, Mes, codigo, item.Codigo)
                        Dim valorAntigo1 As String

                        ' A month with no record counts as 0.
                        If valorAntigo Is Nothing Then
                            valorAntigo1 = 0
                        Else
                            valorAntigo1 = valorAntigo.VALVENDES
                        End If
                        Dim valorNovo1 As String

                        If valorNovo Is Nothing Then
                            valorNovo1 = 0
                        Else
                            valorNovo1 = valorNovo.VALVENDES
                        End If

                        ' Turns text such as "1.234,56" into "1234.56" by dropping the dots and
                        ' making the comma a decimal point.
                        wsDoExcel.Cells(row, col) = IIf(valorAntigo Is Nothing, 0, valorAntigo1.ToString.Replace(".", "").Replace(",", "."))
                        col = col + 1

                        ' The old value is subtracted and the new value added below. Over the
                        ' months, valorAntigoDecimal becomes sum(new) minus sum(old): old 100 and
                        ' new 120 in two months gives +40.
                        valorAntigoDecimal -= IIf(valorAntigo Is Nothing, 0, valorAntigo1)

                        wsDoExcel.Cells(row, col) = IIf(valorNovo Is Nothing, 0, valorNovo1.ToString.Replace(".", "").Replace(",", "."))
                        col = col + 1

                        valorAntigoDecimal += IIf(valorNovo Is Nothing, 0, valorNovo1)

                    Next

                Next

                ' Appends one line per item to Me.SQL.
                Me.SQL += "" & valorAntigoDecimal & vbCrLf

                ' Items flagged "S" go to the taxable total and all others to the non-taxable one.
                ' Each value is rounded to two decimals through Format before it is added.
                If trib = "S" Then

                    ''calcula valores do calculo retroativo
                    tributavelDecimal = tributavelDecimal + Format(valorNovoDecimal + valorAntigoDecimal, "###0.00")

                    tributavelExcel = Format(valorNovoDecimal + valorAntigoDecimal, "###0.00")

                    ' Written in the column after the last month pair, under "Diferença".
                    wsDoExcel.Cells(row, col) = tributavelExcel

                    wsDoExcel.Cells(row, col).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight

                Else

                    ''calcula valores do calculo retroativo

                    naoTributavelDecimal += Format(diferencaDecimal + valorAntigoDecimal, "###0.00")

                    naoTributavelExcel = Format(diferencaDecimal + valorAntigoDecimal, "###0.00")

                    wsDoExcel.Cells(row, col) = naoTributavelExcel

                    wsDoExcel.Cells(row, col).HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlRight

                End If


                row = row + 1

                Me.arquivoProgressBar.EditValue += 1

                Application.DoEvents()

            Next

            ''Diferença
            wsDoExcel.Cells(row, col) = ""
            ' Skips one row, then writes the taxable and non-taxable totals on two rows.
            row += 1
            col = 1
            wsDoExcel.Cells(row, col) = "Diferença Total Tributável"
            col += 1

            wsDoExcel.Cells(row, col) = tributavelDecimal

            row += 1
            col = 1

            wsDoExcel.Cells(row, col) = "Diferença Total Não Tributável"
            col += 1

            wsDoExcel.Cells(row, col) = naoTributavelDecimal

            ' caminho_ger is appended straight after CriaDiretorioArquivos with no separator
            ' between them.
            wbDoExcel.SaveAs(CriaDiretorioArquivos & caminho_ger & "\" & nomeArquivo & ".xlsx",
                             Excel.XlFileFormat.xlOpenXMLWorkbook)
            wbDoExcel = Nothing
            ' Closing and quitting ends the hidden Excel instance once the file is saved.
            ApkDoExcel.Workbooks.Close()
            ApkDoExcel.Quit()
            wsDoExcel = Nothing

        Catch ex As Exception

            ' Failures end the export with a message and close the Excel instance.
            If Not ApkDoExcel Is Nothing Then
                ' Turning alerts off keeps Quit from stopping on a prompt about the unsaved
                ' workbook.
                ApkDoExcel.DisplayAlerts = False
                ApkDoExcel.Quit()
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return

        End Try

    End Sub

    ''' <summary>
    ''' Enter on the grid sets the next salary band and salary of the focused row, and enables
    ''' applying the progression.
    ''' </summary>
    Private Sub funcionarioGridView_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles funcionarioGridView.KeyDown

        If e.KeyCode = Keys.Enter Then

            Me.aplicaProgressaoButton.Enabled = True

            ' The current band is kept so it can be put back if the search dialog returns no code.
            Dim proximaFaixaAtual = Me.funcionarioGridView.GetFocusedRowCellValue("ProximaFaixaSalarial")
            Dim faixaSalarial = Me.funcionarioGridView.GetFocusedRowCellValue("FaixaSalarial")

            ' ProximaFaixaSalarial holds the text captured by RepositoryItemTextEdit1_KeyDown.
            If Me.ProximaFaixaSalarial <> "" Then

                Dim val = New FaixaSalarialBusiness().VerificaValorEstagioProbatorio(Me.anoProgressaoTextBox.Text, Me.mesProgressaoTextBox.Text, Me.ProximaFaixaSalarial)

                ' A value of 0 for the progression month and year is treated as an invalid band.
                If val = 0 Then
                    MsgBox("Faixa salárial inválida, Favor selecione Faixa Salárial valida", MsgBoxStyle.Information)

                    Dim pesquisaFaixaSalarial As FolhaPagamento.PesquisaFaixaSalarialForm
                    pesquisaFaixaSalarial = New PesquisaFaixaSalarialForm
                    Dim resp As DialogResult = pesquisaFaixaSalarial.ShowDialog

                    ' A Nothing codigo means the dialog closed without a choice.
                    If Not (pesquisaFaixaSalarial.codigo Is Nothing) Then

                        Me.funcionarioGridView.SetFocusedRowCellValue("ProximaFaixaSalarial", pesquisaFaixaSalarial.codigo)

                        Dim valor1 = New FaixaSalarialBusiness().VerificaValorEstagioProbatorio(Me.anoProgressaoTextBox.Text, Me.mesProgressaoTextBox.Text, pesquisaFaixaSalarial.codigo)

                        Me.funcionarioGridView.SetFocusedRowCellValue("ProximoSalario", valor1)

                    Else

                        Me.funcionarioGridView.SetFocusedRowCellValue("ProximaFaixaSalarial", proximaFaixaAtual)

                    End If
                    ' Dialogs shown with ShowDialog are not disposed on close, so they are
                    ' disposed here.
                    pesquisaFaixaSalarial.Dispose()

                    Exit Sub

                Else

                    Me.funcionarioGridView.SetFocusedRowCellValue("ProximaFaixaSalarial", Me.ProximaFaixaSalarial)
                    Me.funcionarioGridView.SetFocusedRowCellValue("ProximoSalario", val)

                    Exit Sub

                End If

            Else

                ' With no band typed, the search dialog opens straight away.
                Dim pesquisaFaixaSalarial As FolhaPagamento.PesquisaFaixaSalarialForm
                pesquisaFaixaSalarial = New PesquisaFaixaSalarialForm
                Dim resp As DialogResult = pesquisaFaixaSalarial.ShowDialog

                If Not (pesquisaFaixaSalarial.codigo Is Nothing) Then

                    Me.funcionarioGridView.SetFocusedRowCellValue("ProximaFaixaSalarial", pesquisaFaixaSalarial.codigo)

                    Dim valor1 = New FaixaSalarialBusiness().VerificaValorEstagioProbatorio(Me.anoProgressaoTextBox.Text, Me.mesProgressaoTextBox.Text, pesquisaFaixaSalarial.codigo)

                    Me.funcionarioGridView.SetFocusedRowCellValue("ProximoSalario", valor1)

                Else

                    Me.funcionarioGridView.SetFocusedRowCellValue("ProximaFaixaSalarial", proximaFaixaAtual)

                End If
                pesquisaFaixaSalarial.Dispose()

            End If

        End If

    End Sub

    Private Sub RepositoryItemTextEdit1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Then

            Dim value = TryCast(sender, DevExpress.XtraEditors.TextEdit).EditValue
            ' A null edit value is stored as an empty string, which sends the grid handler to the
            ' search dialog.
            Me.ProximaFaixaSalarial = If(value Is Nothing, String.Empty, value.ToString())

        End If

    End Sub

    Private Sub dataTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dataTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then

            Me.mesProgressaoTextBox.Focus()

        End If

    End Sub

    Private Sub mesProgressaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mesProgressaoTextBox.KeyPress
        Dim keyValue As Short = Asc(e.KeyChar)
        ' A zero result from SoNumeros marks the key as rejected, and Handled keeps the character
        ' out of the box.
        keyValue = SoNumeros(keyValue, "")
        If keyValue = 0 Then e.Handled = True
    End Sub

    Private Sub anoProgressaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles anoProgressaoTextBox.KeyPress
        Dim keyValue As Short = Asc(e.KeyChar)
        keyValue = SoNumeros(keyValue, "")
        If keyValue = 0 Then e.Handled = True
    End Sub

    Private Sub mesProgressaoTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles mesProgressaoTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then

            Me.anoProgressaoTextBox.Focus()

        End If

    End Sub

    Private Sub anoProgressaoTextBox_LostFocus(sender As Object, e As System.EventArgs) Handles anoProgressaoTextBox.LostFocus

        If Me.anoProgressaoTextBox.Text <> "" Then

            ' The year must be exactly four characters and not after [Shared].Ano. Focus goes back
            ' to the box until it is fixed.
            If Len(Me.anoProgressaoTextBox.Text) <> 4 Or CDbl(Me.anoProgressaoTextBox.Text) > [Shared].Ano Then

                MsgBox("Ano inválido.", MsgBoxStyle.Information)

                Me.anoProgressaoTextBox.Focus()

            End If

        End If

    End Sub

    Private Sub codigoFuncionarioTextBox_LostFocus(sender As Object, e As System.EventArgs) Handles codigoFuncionarioTextBox.LostFocus

        If Me.codigoFuncionarioTextBox.Text <> "" Then

            ' A dismissal date only brings up a warning. The code stays in the box and nothing is
            ' blocked.
            Dim TRabalhador As Object = New FuncionarioBusiness().VerificaDataDemissao(Me.codigoFuncionarioTextBox.Text)
            Dim data As Boolean = IsDate(TRabalhador.DTDEMISSAO)

            If data = True Then

                MsgBox("Funcionário ja está Desligado!", MsgBoxStyle.Information)

            End If

        End If

    End Sub

End Class

' Shows one employee's payroll items for three consecutive months side by side in a DevExpress
' grid. It highlights rows where one month's value differs from both of the others, and it appends
' total rows. The caller sets the public period fields before the form loads, and Load works out
' the two earlier periods into shared fields. Every way of picking an employee (typing, Enter, the
' search dialog, the first/last/previous/next buttons) ends in BuscaNome. BuscaNome checks that a
' calculation exists and then calls ATUALIZA, which merges the three month queries into
' comparaMesesList and binds it. Any change to the code text clears the grid, so the reload must
' run after the text is set.
Imports Business
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Public Class ComparaMesesForm

    ''' <summary>
    ''' Set by the caller before showing the form; passed on unchanged to the print form.
    ''' </summary>
    Public IdTipoCalculo As String
    ''' <summary>
    ''' Calculation type used by the search and navigation queries; Load replaces an empty value
    ''' with "M".
    ''' </summary>
    Public TipoCalc As String
    Public CodigoDescricaoItem As String
    Public CodigoFuncionario As String
    ''' <summary>
    ''' Ano and Mes are the latest of the three compared periods; both earlier periods are derived
    ''' from them in Load.
    ''' </summary>
    Public Ano As Integer
    Public Mes As Integer

    Dim RANDLE As Integer
    Dim IdMovimento As Integer
    ''' <summary>
    ''' Merged result rows, one per distinct "item - description" text across the three months;
    ''' cleared and rebuilt on every ATUALIZA call.
    ''' </summary>
    Dim comparaMesesList As New List(Of ComparaMeses)
    ''' <summary>
    ''' Reusable builder row: ATUALIZA fills it, adds it to the list, then replaces it with a fresh
    ''' instance so the added row is not changed later.
    ''' </summary>
    Dim comparaMeses As New ComparaMeses()
    Dim mesAtualList As New List(Of ComparaMeses)()
    Dim Atual As New ComparaMeses
    Dim mesAnteriorList As New List(Of ComparaMeses)()
    Dim Anterior As New ComparaMeses
    Dim mesAntepenultimoList As New List(Of ComparaMeses)()
    Dim Antepenultimo As New ComparaMeses
    ''' <summary>
    ''' wkanop/wkmesp hold the month before Ano/Mes and wkanor/wkmesr the month before that; only
    ''' the window title uses them.
    ''' </summary>
    Dim wkanop As Object
    Dim wkmesp As Object
    Dim wkanor As Object
    Dim wkmesr As Object
    ''' <summary>
    ''' AnoNew/MesAnt hold the previous period and AnoNewAP/MesAntAP the one two months back;
    ''' ATUALIZA passes them to the queries.
    ''' </summary>
    Dim AnoNew As Object
    Dim AnoNewAP As Object
    Dim MesAnt As Object
    Dim MesAntAP As Object
    ''' <summary>
    ''' Month names for the column labels, chosen in Load from MesAnt.
    ''' </summary>
    Dim NomeAnt As Object
    Dim NomeAP As Object
    ''' <summary>
    ''' Employee code as typed, captured in BuscaNome before any zero padding and passed to
    ''' ATUALIZA.
    ''' </summary>
    Dim Codigo As Object
    ''' <summary>
    ''' Bold font for the three total rows; drawn in CustomDrawCell and released in the Disposed
    ''' handler.
    ''' </summary>
    Dim fonteTotal As New Font("Tahoma", 8.25, FontStyle.Bold)

    ''' <summary>
    ''' Returns True when any ComparaMesesForm is in the open-forms collection, so a caller can
    ''' check whether an instance is already shown.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of ComparaMesesForm)().Any Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub ComparaMesesForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Prepara Form
        Me.WindowState = FormWindowState.Normal
        ' Centers the form on the primary screen's working area.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        ' An empty calculation type falls back to "M" before any query or dialog uses it.
        If TipoCalc = "" Then
            TipoCalc = "M"
        End If
        codigoTextBox.Text = CodigoFuncionario
        ' Previous month with year rollover: Mes = 1 gives month 12 of Ano - 1, otherwise Mes - 1
        ' of the same year.
        If Mes = 1 Then
            wkanop = Ano - 1
            wkmesp = 12
        Else
            wkanop = Ano
            wkmesp = Mes - 1
        End If

        ' Steps back one more month from the result above. With Mes = 2, wkmesp = 1, so this gives
        ' month 12 of Ano - 1; with Mes = 1, wkmesp = 12, so it gives month 11 of Ano - 1.
        If wkmesp = 1 Then
            wkanor = Ano - 1
            wkmesr = 12
        Else
            wkanor = wkanop
            wkmesr = wkmesp - 1
        End If

        ' Gives the same previous period as wkanop/wkmesp, kept in the fields that ATUALIZA passes
        ' to VerificaMesAnterior.
        If Not Mes = 1 Then
            AnoNew = Ano
            MesAnt = Mes - 1
        Else
            MesAnt = 12
            AnoNew = Ano - 1
        End If

        ' Two months back, computed directly: Mes = 2 gives 12 of Ano - 1, Mes = 1 gives 11 of Ano
        ' - 1, and any other month gives Mes - 2 of Ano.
        If Mes = 2 Then
            AnoNewAP = Ano - 1
            MesAntAP = 12
        ElseIf Mes = 1 Then
            AnoNewAP = Ano - 1
            MesAntAP = 11
        Else
            MesAntAP = Mes - 2
            AnoNewAP = Ano
        End If

        ' MesAnt is an Integer in an Object, so each comparison with a digit string is numeric.
        ' NomeAnt receives MesAnt's name and NomeAP the name of the month before it. Example:
        ' MesAnt = 3 gives "Março" and "Fevereiro".
        If MesAnt = "1" Then
            NomeAnt = "Janeiro"
            NomeAP = "Dezembro"
        End If
        If MesAnt = "2" Then
            NomeAnt = "Fevereiro"
            NomeAP = "Janeiro"
        End If
        If MesAnt = "3" Then
            NomeAnt = "Março"
            NomeAP = "Fevereiro"
        End If
        If MesAnt = "4" Then
            NomeAnt = "Abril"
            NomeAP = "Março"
        End If
        If MesAnt = "5" Then
            NomeAnt = "Maio"
            NomeAP = "Abril"
        End If
        If MesAnt = "6" Then
            NomeAnt = "Junho"
            NomeAP = "Maio"
        End If
        If MesAnt = "7" Then
            NomeAnt = "Julho"
            NomeAP = "Junho"
        End If
        If MesAnt = "8" Then
            NomeAnt = "Agosto"
            NomeAP = "Julho"
        End If
        If MesAnt = "9" Then
            NomeAnt = "Setembro"
            NomeAP = "Agosto"
        End If
        If MesAnt = "10" Then
            NomeAnt = "Outubro"
            NomeAP = "Setembro"
        End If
        If MesAnt = "11" Then
            NomeAnt = "Novembro"
            NomeAP = "Outubro"
        End If
        If MesAnt = "12" Then
            NomeAnt = "Dezembro"
            NomeAP = "Novembro"
        End If

        ' Label texts: atualLabel shows the period two months back, anteriorLabel the previous
        ' one, and antePenultimoLabel Mes/Ano.
        atualLabel.Text = UCase(NomeAP) & "/" & AnoNewAP
        anteriorLabel.Text = UCase(NomeAnt) & "/" & AnoNew
        antePenultimoLabel.Text = UCase(MonthName(Mes, False)) & "/" & Ano

        ' The title spans from two months back (wkmesr/wkanor) to Mes/Ano.
        Me.Text = ("Comparação entre Meses:  " & UCase(MonthName(CInt(wkmesr), False) & "/" & wkanor & "  à  " & UCase(MonthName(Mes, False)) & "/" & Ano) & " [ComparaMesesForm] ")
        codigoTextBox.Select()
        ' Loads the comparison at once when the caller preset CodigoFuncionario, which was copied
        ' into the text box above.
        BuscaNome()
    End Sub

    ''' <summary>
    ''' Enter on an empty code opens the employee search with the current period; Enter on a filled
    ''' code reloads the comparison.
    ''' </summary>
    Private Sub codigoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If codigoTextBox.Text = "" Then
                Dim pesquisaFuncionarioForm As New PesquisaFuncionarioForm()
                pesquisaFuncionarioForm.TipoCalc = TipoCalc
                pesquisaFuncionarioForm.Ano = Ano
                pesquisaFuncionarioForm.Mes = Mes
                Dim result As DialogResult = pesquisaFuncionarioForm.ShowDialog()
                ' An empty code from the dialog means nothing was chosen, so no load follows.
                codigoTextBox.Text = pesquisaFuncionarioForm.codigo
                pesquisaFuncionarioForm.Dispose()
                If (codigoTextBox.Text <> "") Then
                    BuscaNome()
                    codigoTextBox.Focus()
                End If
            Else
                BuscaNome()
                codigoTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change to the text, including programmatic ones, so each change looks up the
    ''' name again and empties the grid until ATUALIZA binds a new list.
    ''' </summary>
    Private Sub codigoTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoTextBox.TextChanged
        descricaoTextBox.Text = (New FuncionarioBusiness).GetNome(codigoTextBox.Text)
        comparaGridControl.DataSource = Nothing
        If codigoTextBox.Text = "" Then
            comparaGridControl.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Validates the typed code and then reloads. When VerificaCalculoMensal returns 0 for this
    ''' employee and period, it shows a message and clears the code, and that clear also empties the
    ''' name and the grid. Exceptions here are caught and dropped silently.
    ''' </summary>
    Public Function BuscaNome()
        Try
            If codigoTextBox.Text = "" Then
                Exit Try
            End If
            If codigoTextBox.Text <> "" Then
                Codigo = codigoTextBox.Text
                ' Codigo is captured before the padding below, so ATUALIZA receives the text as
                ' typed, not the zero-padded form.
                Dim r As Integer = (New ComparaMesesBusiness).VerificaCalculoMensal(Codigo, Ano, Mes)
                If r = 0 Then
                    MsgBox("Cálculo de funcionário não encontrado!", MsgBoxStyle.Information)
                    codigoTextBox.Text = ""
                    Exit Try
                End If
            End If
            ' A five-character code loads as is. Otherwise the text is left-padded with zeros to
            ' six characters (for example "123" becomes "000123"), and each step of the padding
            ' fires TextChanged before ATUALIZA runs.
            If Len(codigoTextBox.Text) = 5 Then
                ATUALIZA(Codigo)
            Else
                If codigoTextBox.Text <> "" Then
                    While Len(codigoTextBox.Text) < (6)
                        codigoTextBox.Text = "0" + codigoTextBox.Text
                    End While
                    If Not codigoTextBox.Text = "00000" Then
                        ATUALIZA(Codigo)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Builds the comparison in three passes, oldest month first, then the previous month, then
    ''' Mes/Ano. Each pass either creates a row for an "item - description" text not seen yet or
    ''' fills in its own month's hours and value on the existing row. It then adds highlight rules
    ''' and three total rows and binds the list sorted by Item. Any exception, including one from a
    ''' malformed hours text, is reported in a message box.
    ''' </summary>
    Public Function ATUALIZA(ByVal codigo)
        Try
            comparaMesesList.Clear()
            comparaGridControl.DataSource = Nothing
            ' Clears the highlight rules from the last employee; otherwise they would pile up,
            ' because new rules are added on every call.
            comparaGridView.FormatRules.Clear()
            comparaGridView.RefreshData()

            Dim TotalAtualPlus As Decimal = 0
            Dim TotalAnteriorPlus As Decimal = 0
            Dim TotalAntePenultimoPlus As Decimal = 0
            Dim TotalAtualMinus As Decimal = 0
            Dim TotalAnteriorMinus As Decimal = 0
            Dim TotalAntePenultimoMinus As Decimal = 0

            ' Oldest month first: rows created in this pass keep the Item set here, and the later
            ' passes only fill their own columns.
            Dim verificaMesAntepenultimo As List(Of ComparaMeses) = (New ComparaMesesBusiness()).VerificaMesAntepenultimo(codigo, MesAntAP, AnoNewAP)
            If verificaMesAntepenultimo.Count > 0 Then    'Verifica se existe calculo
                For Each c As ComparaMeses In verificaMesAntepenultimo
                    Dim searchValueAntePenultimo As String = c.Item & " - " & c.Descricao
                    ' Rows are matched by the combined "item - description" text stored in
                    ' Descricao, not by the item number alone.
                    Dim existingKeySearchValueAntePenultimo As Integer = comparaMesesList.Where(Function(x) x.Descricao = searchValueAntePenultimo).Count()
                    If existingKeySearchValueAntePenultimo = 0 Then
                        ' Items above 499 are treated as deductions. Their value is negated and
                        ' added to the Minus total, so a deduction of 150,00 is stored as -150.00
                        ' and lowers Total Líquido, which is Minus + Plus.
                        If c.Item > 499 Then
                            comparaMeses.Item = c.Item
                            comparaMeses.Descricao = c.Item & " - " & c.Descricao
                            ' The hours text is split on the comma. If the part after it parses to
                            ' 0, only the whole part is shown, so "8,00" shows as "8" while "8,50"
                            ' stays "8,50". Text without a comma makes lista(1) throw, which the
                            ' outer Catch reports.
                            Dim lista As String() = Split(c.HorasAntePenultimo, ",")
                            Dim zerosPlusAntepenultimo As String = CType(lista(1), Integer)
                            If Not zerosPlusAntepenultimo = "0" Then
                                comparaMeses.HorasAntePenultimo = c.HorasAntePenultimo
                            Else
                                comparaMeses.HorasAntePenultimo = lista(0)
                            End If
                            comparaMeses.ValorAntePenultimo = FormatDecimal((CDbl(c.ValorAntePenultimo) * -1), 2)
                            TotalAntePenultimoMinus += comparaMeses.ValorAntePenultimo
                        Else
                            ' Earnings keep the Plus total. Item is only reassigned through an
                            ' Integer conversion, so the prefixed zeros do not survive in the
                            ' number.
                            If c.Item < 10 Then
                                comparaMeses.Item = CType("00" & CType(c.Item, String), Integer)
                            ElseIf comparaMeses.Item < 100 Then
                                comparaMeses.Item = CType("0" & CType(c.Item, String), Integer)
                            End If
                            comparaMeses.Descricao = c.Item & " - " & c.Descricao
                            Dim lista As String() = Split(c.HorasAntePenultimo, ",")
                            Dim zerosPlusAntepenultimo As String = CType(lista(1), Integer)
                            If Not zerosPlusAntepenultimo = "0" Then
                                comparaMeses.HorasAntePenultimo = c.HorasAntePenultimo
                            Else
                                comparaMeses.HorasAntePenultimo = lista(0)
                            End If
                            comparaMeses.ValorAntePenultimo = FormatDecimal(c.ValorAntePenultimo, 2)
                            TotalAntePenultimoPlus += comparaMeses.ValorAntePenultimo
                        End If
                        comparaMesesList.Add(comparaMeses)
                        ' A fresh instance is needed because the row just added is held by
                        ' reference in the list.
                        comparaMeses = New ComparaMeses()
                    Else
                        ' The row already exists, so only this month's columns are updated. Item
                        ' and Descricao stay as they were set when the row was created.
                        Dim ssvAP As ComparaMeses = comparaMesesList.Where(Function(x) x.Descricao = searchValueAntePenultimo).SingleOrDefault()
                        Dim indexSvAP As Integer = comparaMesesList.IndexOf(ssvAP)
                        If c.Item > 499 Then
                            Dim lista As String() = Split(c.HorasAntePenultimo, ",")
                            Dim zerosPlusAntepenultimo As String = CType(lista(1), Integer)
                            If Not zerosPlusAntepenultimo = "0" Then
                                ssvAP.HorasAntePenultimo = c.HorasAntePenultimo
                            Else
                                ssvAP.HorasAntePenultimo = lista(0)
                            End If
                            ssvAP.ValorAntePenultimo = FormatDecimal((CDbl(c.ValorAntePenultimo) * -1), 2)
                            TotalAntePenultimoMinus += ssvAP.ValorAntePenultimo
                        Else
                            Dim lista As String() = Split(c.HorasAntePenultimo, ",")
                            Dim zerosPlusAntepenultimo As String = CType(lista(1), Integer)
                            If Not zerosPlusAntepenultimo = "0" Then
                                ssvAP.HorasAntePenultimo = c.HorasAntePenultimo
                            Else
                                ssvAP.HorasAntePenultimo = lista(0)
                            End If
                            ssvAP.ValorAntePenultimo = FormatDecimal(c.ValorAntePenultimo, 2)
                            TotalAntePenultimoPlus += ssvAP.ValorAntePenultimo
                        End If
                        comparaMesesList(indexSvAP) = ssvAP
                        comparaMeses = New ComparaMeses()
                    End If
                Next
            End If
            ' Second pass, for the previous period (MesAnt/AnoNew); same create-or-update rules as
            ' above.
            Dim verificaMesAnterior As List(Of ComparaMeses) = (New ComparaMesesBusiness()).VerificaMesAnterior(codigo, MesAnt, AnoNew)
            If verificaMesAnterior.Count > 0 Then    'Verifica se existe calculo
                For Each c As ComparaMeses In verificaMesAnterior
                    Dim searchValueAnterior As String = c.Item & " - " & c.Descricao
                    Dim existingKeySearchValueAnterior As Integer = comparaMesesList.Where(Function(x) x.Descricao = searchValueAnterior).Count()
                    If existingKeySearchValueAnterior = 0 Then
                        If c.Item > 499 Then
                            comparaMeses.Item = c.Item
                            comparaMeses.Descricao = c.Item & " - " & c.Descricao
                            Dim lista As String() = Split(c.HorasAnterior, ",")
                            Dim zerosPlusAnterior As String = CType(lista(1), Integer)
                            If Not zerosPlusAnterior = "0" Then
                                comparaMeses.HorasAnterior = c.HorasAnterior
                            Else
                                comparaMeses.HorasAnterior = lista(0)
                            End If
                            comparaMeses.ValorAnterior = FormatDecimal((CDbl(c.ValorAnterior) * -1), 2)
                            TotalAnteriorMinus += comparaMeses.ValorAnterior
                        Else
                            If c.Item < 10 Then
                                comparaMeses.Item = CType("00" & CType(c.Item, String), Integer)
                            ElseIf comparaMeses.Item < 100 Then
                                comparaMeses.Item = CType("0" & CType(c.Item, String), Integer)
                            End If
                            comparaMeses.Descricao = c.Item & " - " & c.Descricao
                            Dim lista As String() = Split(c.HorasAnterior, ",")
                            Dim zerosPlusAnterior As String = CType(lista(1), Integer)
                            If Not zerosPlusAnterior = "0" Then
                                comparaMeses.HorasAnterior = c.HorasAnterior
                            Else
                                comparaMeses.HorasAnterior = lista(0)
                            End If
                            comparaMeses.ValorAnterior = FormatDecimal(c.ValorAnterior, 2)
                            TotalAnteriorPlus += comparaMeses.ValorAnterior
                        End If
                        comparaMesesList.Add(comparaMeses)
                        comparaMeses = New ComparaMeses()
                    Else
                        Dim ssvA As ComparaMeses = comparaMesesList.Where(Function(x) x.Descricao = searchValueAnterior).SingleOrDefault()
                        Dim indexSvA As Integer = comparaMesesList.IndexOf(ssvA)
                        If c.Item > 499 Then
                            Dim lista As String() = Split(c.HorasAnterior, ",")
                            Dim zerosPlusAnterior As String = CType(lista(1), Integer)
                            If Not zerosPlusAnterior = "0" Then
                                ssvA.HorasAnterior = c.HorasAnterior
                            Else
                                ssvA.HorasAnterior = lista(0)
                            End If
                            ssvA.ValorAnterior = FormatDecimal((CDbl(c.ValorAnterior) * -1), 2)
                            TotalAnteriorMinus += ssvA.ValorAnterior
                        Else
                            Dim lista As String() = Split(c.HorasAnterior, ",")
                            Dim zerosPlusAnterior As String = CType(lista(1), Integer)
                            If Not zerosPlusAnterior = "0" Then
                                ssvA.HorasAnterior = c.HorasAnterior
                            Else
                                ssvA.HorasAnterior = lista(0)
                            End If
                            ssvA.ValorAnterior = FormatDecimal(c.ValorAnterior, 2)
                            TotalAnteriorPlus += ssvA.ValorAnterior
                        End If
                        comparaMesesList(indexSvA) = ssvA
                        comparaMeses = New ComparaMeses()
                    End If
                Next
            End If
            ' Third pass, for Mes/Ano itself, with the same rules.
            Dim verificaMesAtual As List(Of ComparaMeses) = (New ComparaMesesBusiness()).VerificaMesAtual(codigo, Ano, Mes)
            If verificaMesAtual.Count > 0 Then    'Verifica se existe calculo
                For Each c As ComparaMeses In verificaMesAtual
                    Dim searchValueAtual As String = c.Item & " - " & c.Descricao
                    Dim existingKeySearchValueAtual As Integer = comparaMesesList.Where(Function(x) x.Descricao = searchValueAtual).Count()
                    If existingKeySearchValueAtual = 0 Then
                        If c.Item > 499 Then
                            comparaMeses.Item = c.Item
                            comparaMeses.Descricao = c.Item & " - " & c.Descricao
                            Dim lista As String() = Split(c.HorasAtual, ",")
                            Dim zerosPlusAtual As String = CType(lista(1), Integer)
                            If Not zerosPlusAtual = "0" Then
                                comparaMeses.HorasAtual = c.HorasAtual
                            Else
                                comparaMeses.HorasAtual = lista(0)
                            End If
                            comparaMeses.ValorAtual = FormatDecimal((CDbl(c.ValorAtual) * -1), 2)
                            TotalAtualMinus += comparaMeses.ValorAtual
                        Else
                            If c.Item < 10 Then
                                comparaMeses.Item = CType("00" & CType(c.Item, String), Integer)
                            ElseIf comparaMeses.Item < 100 Then
                                comparaMeses.Item = CType("0" & CType(c.Item, String), Integer)
                            End If
                            comparaMeses.Descricao = c.Item & " - " & c.Descricao
                            Dim lista As String() = Split(c.HorasAtual, ",")
                            Dim zerosPlusAtual As String = CType(lista(1), Integer)
                            If Not zerosPlusAtual = "0" Then
                                comparaMeses.HorasAtual = c.HorasAtual
                            Else
                                comparaMeses.HorasAtual = lista(0)
                            End If
                            comparaMeses.ValorAtual = FormatDecimal(c.ValorAtual, 2)
                            TotalAtualPlus += comparaMeses.ValorAtual
                        End If
                        comparaMesesList.Add(comparaMeses)
                        comparaMeses = New ComparaMeses()
                    Else
                        Dim ssvAtual As ComparaMeses = comparaMesesList.Where(Function(x) x.Descricao = searchValueAtual).SingleOrDefault()
                        Dim indexSvAtual As Integer = comparaMesesList.IndexOf(ssvAtual)
                        If c.Item > 499 Then
                            Dim lista As String() = Split(c.HorasAtual, ",")
                            Dim zerosPlusAtual As String = CType(lista(1), Integer)
                            If Not zerosPlusAtual = "0" Then
                                ssvAtual.HorasAtual = c.HorasAtual
                            Else
                                ssvAtual.HorasAtual = lista(0)
                            End If
                            ssvAtual.ValorAtual = FormatDecimal((CDbl(c.ValorAtual) * -1), 2)
                            TotalAtualMinus += ssvAtual.ValorAtual
                        Else
                            Dim lista As String() = Split(c.HorasAtual, ",")
                            Dim zerosPlusAtual As String = CType(lista(1), Integer)
                            If Not zerosPlusAtual = "0" Then
                                ssvAtual.HorasAtual = c.HorasAtual
                            Else
                                ssvAtual.HorasAtual = lista(0)
                            End If
                            ssvAtual.ValorAtual = FormatDecimal(c.ValorAtual, 2)
                            TotalAtualPlus += ssvAtual.ValorAtual
                        End If
                        comparaMesesList(indexSvAtual) = ssvAtual
                        comparaMeses = New ComparaMeses()
                    End If
                Next
            End If

            ' Picks rows whose oldest-month value differs from both other months. The three
            ' queries here and below together cover every row where one month stands apart. A row
            ' missing from a month has that value unset, so it compares as different.
            Dim linhas = (From x In comparaMesesList Where x.ValorAntePenultimo <> x.ValorAnterior And x.ValorAntePenultimo <> x.ValorAtual Select x.Descricao).ToList()
            For Each item In linhas
                Application.DoEvents()
                ' One rule per flagged description paints the whole row light coral when the
                ' grid's first column equals that text. This only works while column 0 is bound to
                ' Descricao.
                Dim gridFormatVencAP As New GridFormatRule
                Dim formatConditionVencAP As New FormatConditionRuleValue
                gridFormatVencAP.Column = comparaGridView.Columns(0)
                gridFormatVencAP.ApplyToRow = True
                formatConditionVencAP.Appearance.BackColor = Color.LightCoral
                formatConditionVencAP.Condition = FormatCondition.Equal
                formatConditionVencAP.Value1 = item
                gridFormatVencAP.Rule = formatConditionVencAP
                comparaGridView.FormatRules.Add(gridFormatVencAP)
                Me.comparaGridControl.Select()
            Next
            Dim linhasA = (From x In comparaMesesList Where x.ValorAnterior <> x.ValorAntePenultimo And x.ValorAnterior <> x.ValorAtual Select x.Descricao).ToList()
            For Each item In linhasA
                Application.DoEvents()
                Dim gridFormatVencA As New GridFormatRule
                Dim formatConditionVencA As New FormatConditionRuleValue
                gridFormatVencA.Column = comparaGridView.Columns(0)
                gridFormatVencA.ApplyToRow = True
                formatConditionVencA.Appearance.BackColor = Color.LightCoral
                formatConditionVencA.Condition = FormatCondition.Equal
                formatConditionVencA.Value1 = item
                gridFormatVencA.Rule = formatConditionVencA
                comparaGridView.FormatRules.Add(gridFormatVencA)
                Me.comparaGridControl.Select()
            Next
            Dim linhasAT = (From x In comparaMesesList Where x.ValorAtual <> x.ValorAnterior And x.ValorAtual <> x.ValorAntePenultimo Select x.Descricao).ToList()
            For Each item In linhasAT
                Application.DoEvents()
                Dim gridFormatVencAT As New GridFormatRule
                Dim formatConditionVencAT As New FormatConditionRuleValue
                gridFormatVencAT.Column = comparaGridView.Columns(0)
                gridFormatVencAT.ApplyToRow = True
                formatConditionVencAT.Appearance.BackColor = Color.LightCoral
                formatConditionVencAT.Condition = FormatCondition.Equal
                formatConditionVencAT.Value1 = item
                gridFormatVencAT.Rule = formatConditionVencAT
                comparaGridView.FormatRules.Add(gridFormatVencAT)
                Me.comparaGridControl.Select()
            Next

            ' The three total rows all get the highest positive Item plus one, so they sort after
            ' every item. OrderBy is stable, so they keep the order Vencimentos, Descontos,
            ' Líquido. If no row has a positive Item, Max throws and the Catch reports it.
            Dim i As Integer = (From x In comparaMesesList Where x.Item > 0 Select x.Item).Max
            comparaMeses.Item = i + 1
            comparaMeses.Descricao = "Total Vencimentos"
            comparaMeses.ValorAntePenultimo = FormatDecimal(TotalAntePenultimoPlus, 2)
            comparaMeses.ValorAnterior = FormatDecimal(TotalAnteriorPlus, 2)
            comparaMeses.ValorAtual = FormatDecimal(TotalAtualPlus, 2)
            comparaMesesList.Add(comparaMeses)

            comparaMeses = New ComparaMeses()
            comparaMeses.Item = i + 1
            comparaMeses.Descricao = "Total Descontos"
            comparaMeses.ValorAntePenultimo = FormatDecimal(TotalAntePenultimoMinus, 2)
            comparaMeses.ValorAnterior = FormatDecimal(TotalAnteriorMinus, 2)
            comparaMeses.ValorAtual = FormatDecimal(TotalAtualMinus, 2)
            comparaMesesList.Add(comparaMeses)

            comparaMeses = New ComparaMeses()
            comparaMeses.Item = i + 1
            comparaMeses.Descricao = "Total Líquido"
            ' Net pay per month is the sum of both totals, because deductions were stored as
            ' negative values.
            comparaMeses.ValorAntePenultimo = FormatDecimal(TotalAntePenultimoMinus + TotalAntePenultimoPlus, 2)
            comparaMeses.ValorAnterior = FormatDecimal(TotalAnteriorMinus + TotalAnteriorPlus, 2)
            comparaMeses.ValorAtual = FormatDecimal(TotalAtualMinus + TotalAtualPlus, 2)
            comparaMesesList.Add(comparaMeses)

            comparaMeses = New ComparaMeses()

            'Preenche o Grid principal com os itens da consulta 
            comparaGridControl.DataSource = comparaMesesList.OrderBy(Function(x) x.Item)
            Application.DoEvents()
            comparaGridView.RefreshData()
        Catch ex As Exception
            MsgBox("Erro ao carregar a comparação: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' Bolds the total rows, found by their description text. Negative row handles (group or
    ''' special rows) are skipped, and drawing errors are ignored so painting continues.
    ''' </summary>
    Private Sub comparaGridView_CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs) Handles comparaGridView.CustomDrawCell
        Dim view As GridView = CType(sender, GridView)
        If e.RowHandle < 0 Then Exit Sub
        Try
            Dim valor = view.GetRowCellDisplayText(e.RowHandle, view.Columns("Descricao"))
            If valor = "Total Vencimentos" Or valor = "Total Descontos" Or valor = "Total Líquido" Then
                e.Appearance.Font = fonteTotal
            End If
        Catch
        End Try
    End Sub

    Private Sub ComparaMesesForm_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        fonteTotal.Dispose()
    End Sub

    ''' <summary>
    ''' Jumps to the last employee GetLast returns for this calculation type and period, then
    ''' reloads; the result is used without a Nothing check.
    ''' </summary>
    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        Dim registro = (New ComparaMesesBusiness).Getlast(TipoCalc, Ano, Mes)
        codigoTextBox.Text = registro.Codigo
        BuscaNome()
    End Sub

    ''' <summary>
    ''' Same as the last-record button, using GetFirst.
    ''' </summary>
    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        Dim registro = (New ComparaMesesBusiness).GetFirst(TipoCalc, Ano, Mes)
        codigoTextBox.Text = registro.Codigo
        BuscaNome()
    End Sub

    ''' <summary>
    ''' Moves to the previous employee relative to the current code; when GetPrevious returns
    ''' Nothing, the form stays on the current employee.
    ''' </summary>
    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text <> "" Then
            Dim r = (New ComparaMesesBusiness).GetPrevious(codigoTextBox.Text, TipoCalc, Ano, Mes)
            If Not r Is Nothing Then
                codigoTextBox.Text = r.Codigo
                BuscaNome()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the previous-record button, using GetNext.
    ''' </summary>
    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text <> "" Then
            Dim r = (New ComparaMesesBusiness).GetNext(codigoTextBox.Text, TipoCalc, Ano, Mes)
            If Not r Is Nothing Then
                codigoTextBox.Text = r.Codigo
                BuscaNome()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the employee search; a Nothing code means no selection, so the current employee and
    ''' grid stay unchanged.
    ''' </summary>
    Private Sub consularButton_Click(sender As Object, e As EventArgs) Handles consularButton.Click
        Dim pesquisaFuncionarioForm As New PesquisaFuncionarioForm()
        pesquisaFuncionarioForm.TipoCalc = TipoCalc
        pesquisaFuncionarioForm.Ano = Ano
        pesquisaFuncionarioForm.Mes = Mes
        Dim result As DialogResult = pesquisaFuncionarioForm.ShowDialog()
        If Not pesquisaFuncionarioForm.codigo Is Nothing Then
            codigoTextBox.Text = pesquisaFuncionarioForm.codigo
            descricaoTextBox.Text = (New FuncionarioBusiness).GetNome(codigoTextBox.Text)
            If codigoTextBox.Text <> "" Then
                BuscaNome()
            End If
        End If
        pesquisaFuncionarioForm.Dispose()
    End Sub

    ''' <summary>
    ''' Passes each key through SoNumeros and swallows it when the result is 0.
    ''' </summary>
    Private Sub codigoTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoTextBox.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii, "") 'UTILIZAR SOMENTE NUMEROS INTEIROS
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the print form modally with the same calculation type and period as this form.
    ''' </summary>
    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        Dim imprimirComparaForm As New ImprimirComparaForm()
        imprimirComparaForm.TipoCalc = TipoCalc
        imprimirComparaForm.IdTipoCalculo = IdTipoCalculo
        imprimirComparaForm.Ano = Ano
        imprimirComparaForm.Mes = Mes
        Dim result As DialogResult = imprimirComparaForm.ShowDialog()
    End Sub

End Class

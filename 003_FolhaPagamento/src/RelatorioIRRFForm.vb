' Builds a per-employee, per-period IRRF report from payroll calculation data and shows it through
' a Stimulsoft template. On load the form fills a checked list of calculation types and two period
' combos, both defaulting to the current Business.Shared month and year. The print handler turns
' the checked types into up to four group flags and turns the employee and period fields into SQL
' fragments held in the Sql and Sqlano fields. It then runs one gathering block per raised flag
' through the business classes, each block filling its own list of RelatorioIRRF records. Those
' lists are joined, optionally filtered, sorted and registered with the report. Handlers on the
' two employee boxes look up names, open a search dialog on Enter and block keys that are
' rejected.
Imports Business

Public Class RelatorioIRRFForm


    ''' <summary>
    ''' Reports whether any RelatorioIRRFForm is listed in Application.OpenForms. Once this instance
    ''' has been shown it counts itself, so the result is True from then on. Declared without As, it
    ''' returns an Object holding the Boolean.
    ''' </summary>
    Function VerificaAbertura()

        If Application.OpenForms().OfType(Of RelatorioIRRFForm).Any Then
            Return True
        End If

        Return False

    End Function

    Private Sub RelatorioIRRFForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        ' Centres the form in the primary screen's working area. The division yields a Double that
        ' is converted to Integer for the Point: a 1920-wide area and an 800-wide form give X =
        ' 560.
        Me.Location = New Point((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        ' The type list is filled before the periods, but neither depends on the other. Each
        ' catches and reports its own failure, so the form still opens.
        AlimentaTodosTipocalculo()
        CarregaPeriodo(Business.Shared.Ano, Business.Shared.Mes)
    End Sub

    ''' <summary>
    ''' Adds one item per calculation type, with the text ID &amp; " - " &amp; Descricao. The print
    ''' handler reads only the part before the first hyphen of that text, so the ID must stay first
    ''' and numeric.
    ''' </summary>
    Private Sub AlimentaTodosTipocalculo()

        Try
            ' If loading fails, a message is shown and the list stays empty. Print will then
            ' stop, because no type is checked.
            Dim todosTipoCalculo = New FichaFinanceiraBusiness().VerificaTipoCalculo


            For Each tipo In todosTipoCalculo
                ' Every type starts checked, so printing without touching the list gathers each
                ' group that a listed ID belongs to.
                tipoCalculoCheckedListBoxControl.Items.Add(tipo.ID & " - " & tipo.Descricao, CheckState.Checked)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Fills both period combos from the periods that
    ''' RelatorioFolhaPagamentoBusiness.VerificaPeriodo returns, each shown as MM/AAAA, then writes
    ''' Mes and Ano into both. The print handler reads the period back from the combo text by
    ''' character position, so the two-digit month, slash and year layout must be kept.
    ''' </summary>
    Sub CarregaPeriodo(Ano As Integer, Mes As Integer)
        Try
            Dim ListaPeriodo = New RelatorioFolhaPagamentoBusiness().VerificaPeriodo()
            ' Two identical lists and, below, two separate tables feed the two combos. Giving each
            ' combo its own source keeps them from sharing one binding position, so choosing an
            ' initial period does not move the final one.
            Dim ListaPeriodoCompleto = New List(Of String)()
            Dim ListaPeriodoCompletoFinal = New List(Of String)()

            ListaPeriodoCompleto.Clear()
            ListaPeriodoCompletoFinal.Clear()
            For Each item In ListaPeriodo

                ' Format with "00" pads a numeric month, so MES 3 becomes "03". The text then
                ' always has the month in characters 1–2 and the year from character 4.
                ListaPeriodoCompleto.Add(String.Concat(Format(item.MES, "00"), "/", item.ANO))

                ListaPeriodoCompletoFinal.Add(String.Concat(Format(item.MES, "00"), "/", item.ANO))

            Next

            Dim dtPeriodo = New DataTable
            dtPeriodo.Columns.Add("id", Type.GetType("System.String"))
            dtPeriodo.Columns.Add("descricao", Type.GetType("System.String"))

            Dim dtPeriodoFinal = New DataTable
            dtPeriodoFinal.Columns.Add("id", Type.GetType("System.String"))
            dtPeriodoFinal.Columns.Add("descricao", Type.GetType("System.String"))

            For Each linha In ListaPeriodoCompleto
                ' The id column holds only the month, taken from the first two characters. The
                ' full MM/AAAA text is both the descricao shown and what the print handler parses.
                dtPeriodo.Rows.Add(Mid(linha, 1, 2), linha)
            Next

            For Each linha In ListaPeriodoCompletoFinal
                dtPeriodoFinal.Rows.Add(Mid(linha, 1, 2), linha)

            Next

            Dim dsPeriodo = New DataSet()
            dsPeriodo.Tables.Add(dtPeriodo)

            Dim dsPeriodoFinal = New DataSet()
            dsPeriodoFinal.Tables.Add(dtPeriodoFinal)

            If ListaPeriodo IsNot Nothing Then
                periodoInicialComboBox.DataSource = dsPeriodo.Tables(0).DefaultView()
                periodoInicialComboBox.DisplayMember = "descricao"
                periodoInicialComboBox.ValueMember = "id"
            End If

            If ListaPeriodo IsNot Nothing Then
                periodoFinalComboBox.DataSource = dsPeriodoFinal.Tables(0).DefaultView()
                periodoFinalComboBox.DisplayMember = "descricao"
                periodoFinalComboBox.ValueMember = "id"
            End If


            ' Both combos start on the current Business.Shared period; Mes 3 gives "03/" followed
            ' by the year. With equal texts, a print left at the defaults covers one month and
            ' uses the single-month template.
            periodoInicialComboBox.Text = String.Concat(Format(Mes, "00"), "/", Ano)
            periodoFinalComboBox.Text = String.Concat(Format(Mes, "00"), "/", Ano)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#Region " Imprimir "

    ''' <summary>
    ''' WHERE fragment for the employee (CHAPA) range. Each piece begins with " AND ", and the field
    ''' is empty when no range applies.
    ''' </summary>
    Private Sql As String = ""
    ''' <summary>
    ''' Condition that compares each row's year plus two-digit month with the chosen range. It stays
    ''' empty when either period box is blank.
    ''' </summary>
    Private Sqlano As String = ""
    ''' <summary>
    ''' Group flags: "S" when a checked type ID belongs to the group, "" otherwise. All are reset at
    ''' the start of every print.
    ''' </summary>
    Private CalcMensal As String = ""
    Private Calc13 As String = ""
    Private CalcRec As String = ""
    Private Calc13Mensal As String = ""
    ''' <summary>
    ''' Record being filled for the current verifica row. Right after it is added to a Contar list a
    ''' new instance replaces it, so each list entry is a distinct object.
    ''' </summary>
    Private folhaPagamento As New RelatorioIRRF()
    ''' <summary>
    ''' Concatenation of the four Contar lists, in the order mensal, 13, 13 mensal and rescisório,
    ''' that is handed to the report.
    ''' </summary>
    Private reciboListTotal As New List(Of RelatorioIRRF)()
    ''' <summary>
    ''' The geral lists hold the employee/period rows that each group's business query returns. The
    ''' Contar lists collect the finished records for that group.
    ''' </summary>
    Private geralMensalList As New List(Of RelatorioIRRF)()
    Private ContarMensalList As New List(Of RelatorioIRRF)()
    Private geral13List As New List(Of RelatorioIRRF)()
    Private Contar13List As New List(Of RelatorioIRRF)()
    Private geral13MensalList As New List(Of RelatorioIRRF)()
    Private Contar13MensalList As New List(Of RelatorioIRRF)()
    Private geralRecList As New List(Of RelatorioIRRF)()
    Private ContarRecList As New List(Of RelatorioIRRF)()
    ''' <summary>
    ''' Calculation items for the row being processed. Each VerificaItemCalculo call replaces the
    ''' list.
    ''' </summary>
    Private consultaCalculoList As New List(Of ConsultaCalculo)()

    ''' <summary>
    ''' Validates the filters, gathers records for each selected group, then loads the template and
    ''' shows the report. During gathering the window is disabled behind a splash form. Each exit
    ''' after that point (a group failure, a missing template, or success) re-enables the window,
    ''' restores the cursor and closes the splash.
    ''' </summary>
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click

        Dim report = New Stimulsoft.Report.StiReport
        Dim firmaBusiness As FirmaBusiness = New FirmaBusiness()
        ' The company record is read before any validation, so it is fetched even when printing
        ' stops at a message.
        Dim firma As Business.Firma = firmaBusiness.GetFirma()

        ' Module-level filters and flags are cleared first, so nothing from a previous print
        ' carries into this one.
        Sql = ""
        Sqlano = ""
        CalcMensal = ""
        Calc13 = ""
        CalcRec = ""
        Calc13Mensal = ""

        For Each item In tipoCalculoCheckedListBoxControl.CheckedItems

            ' Splitting on "-" leaves the ID with a trailing space, for example "10 ". Comparing
            ' that text with a number converts it numerically, so "10 " equals 10. A hyphen inside
            ' the description only adds later parts, which are ignored.
            Dim Separa() As String = Split(item.ToString(), "-")

            ' IDs 10, 11, 12, 13 and 40 raise the flag for the block labelled Folha Mensal. IDs
            ' 20–22 raise the 13º block, 30–31 the rescisório block and 99 the 13 mensal block.
            ' Any other checked ID raises no flag.
            If Separa(0) = 10 Or Separa(0) = 11 Or Separa(0) = 12 Or Separa(0) = 13 Or Separa(0) = 40 Then
                CalcMensal = "S"
            End If

            If Separa(0) = 20 Or Separa(0) = 21 Or Separa(0) = 22 Then
                Calc13 = "S"
            End If

            If Separa(0) = 30 Or Separa(0) = 31 Then
                CalcRec = "S"
            End If

            If Separa(0) = 99 Then
                Calc13Mensal = "S"
            End If

            Application.DoEvents()
        Next

        ' Stops when no checked item matched a group, which includes the case of an empty or fully
        ' unchecked list.
        If CalcMensal = "" And Calc13 = "" And CalcRec = "" And Calc13Mensal = "" Then
            MsgBox("É necessário selecionar um tipo de calculo.", MsgBoxStyle.Information)
            tipoCalculoCheckedListBoxControl.Focus()
            Exit Sub
        End If

        ' Val reads leading digits and returns 0 for empty text. The check therefore fires only
        ' when a final number is entered and is smaller than the initial one, for example initial
        ' 50 and final 20.
        If Val(funcionarioFinalTextBox.Text) < Val(funcionarioInicialTextBox.Text) And funcionarioFinalTextBox.Text <> "" Then
            MsgBox("Funcionário final deve ser maior que o funcionário inicial", MsgBoxStyle.Information)
            funcionarioFinalTextBox.Focus()
            Exit Sub
        Else


            ' With both numbers filled the range is inclusive at both ends. With only the initial
            ' filled it is a lower bound. With only the final filled, no CHAPA condition is added
            ' at all.
            If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
                sql = sql & " AND A.CHAPA >= " & Val(funcionarioInicialTextBox.Text) & " AND A.CHAPA <= " & Val(funcionarioFinalTextBox.Text) & ""
            End If

            If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text = "" Then
                sql = sql & " AND A.CHAPA >= " & Val(funcionarioInicialTextBox.Text) & ""
            End If


            If periodoInicialComboBox.Text <> "" And periodoFinalComboBox.Text <> "" Then
                ' Mid(text, 4, 7) takes the year after "MM/", and Mid(text, 1, 2) takes the month.
                ' Val drops the leading zero, so "03" becomes "3" before it goes into the SQL.
                Dim AnoI As String = CStr(Val(Mid(periodoInicialComboBox.Text, 4, 7)))
                Dim AnoF As String = CStr(Val(Mid(periodoFinalComboBox.Text, 4, 7)))
                Dim MesI As String = CStr(Val(Mid(periodoInicialComboBox.Text, 1, 2)))
                Dim MesF As String = CStr(Val(Mid(periodoFinalComboBox.Text, 1, 2)))

                ' Both sides become the year followed by a month padded with right('00'+month,2),
                ' so month 3 becomes "03". The text values then compare in calendar order while
                ' years have four digits. BETWEEN makes both ends inclusive.
                sqlAno = " CAST(CAST(A.ANO AS VARCHAR) + right(replicate('0',2) + CAST(A.MES AS VARCHAR),2) AS VARCHAR) BETWEEN " &
                    "CAST(CAST(" & AnoI & " As VARCHAR) + Right(replicate('0',2) + CAST(" & MesI & " AS VARCHAR),2) AS VARCHAR) AND CAST(CAST(" & AnoF & " As VARCHAR) + Right(replicate('0',2) + CAST(" & MesF & " AS VARCHAR),2) AS VARCHAR)"
            End If

            ' Failures while disabling the window, setting the wait texts in Business.Shared or
            ' showing the splash are swallowed, so gathering goes ahead even without the splash.
            Try

                Me.Enabled = False
                Cursor = Cursors.WaitCursor
                Business.Shared.wkLabel1 = "Gerando Relatório..."
                Business.Shared.wkLabel2 = "Por favor, aguarde."
                Me.Enabled = False
                DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(
                   GetType(AguardeWaitAuxiliarForm),
                   True, True)
                Application.DoEvents()

            Catch ex As Exception

            End Try

            ' Lists from a previous print are emptied so that this report holds only records from
            ' the current run.
            reciboListTotal.Clear()

            geralMensalList.Clear()
            ContarMensalList.Clear()

            geral13List.Clear()
            Contar13List.Clear()

            geral13MensalList.Clear()
            Contar13MensalList.Clear()

            geralRecList.Clear()
            ContarRecList.Clear()

            Application.DoEvents()

            ' The deduction settings are read once. DEDIRDEP, multiplied by the dependent count,
            ' is added to every record's deduction in all four blocks.
            Dim deducao = New FirmaBusiness().BuscaDeducaoCalculo()

            '****************************************
            'calculo mensal

            If CalcMensal = "S" Then
                consultaCalculoList.Clear()
                ' Sqlano and Sql are passed as built. The result is one row per employee and
                ' period to process.
                geralMensalList = New RelatorioIRRFBusiness().VerificaTodosFuncionarioMensal(Sqlano, Sql)

                If geralMensalList.Count > 0 Then
                    Try
                        For Each item In geralMensalList
                            ' Each row is looked up again by Codigo, Ano and Mes, and every row of
                            ' verifica becomes one report record.
                            Dim verifica = New RelatorioIRRFBusiness().VerificaFuncionario(item.Codigo, item.Ano, item.Mes)

                            ' The totals start at zero for each row of geralMensalList and are
                            ' shared by every verifica row under it.
                            Dim rendimento As Decimal = 0
                            Dim irrf As Decimal = 0
                            Dim desconto As Decimal = 0

                            If verifica.Count > 0 Then

                                For Each item3 In verifica
                                    consultaCalculoList = New RelatorioIRRFBusiness().VerificaItemCalculo(item3.Codigo, item3.Ano, item3.Mes, geralMensalList)
                                    For Each itemCalculo In consultaCalculoList

                                        ' The header fields are rewritten with the same item3
                                        ' values for every item.
                                        folhaPagamento.Codigo = item3.Codigo
                                        folhaPagamento.NOME = item3.NOME
                                        folhaPagamento.Ano = item3.Ano
                                        folhaPagamento.Mes = item3.Mes
                                        folhaPagamento.CPF = item3.CPF
                                        folhaPagamento.DescTpCalc = "Folha Mensal"
                                        folhaPagamento.MesDescricao = Utils.BuscaMes(Trim(item3.Mes))

                                        ' An item counts only when INCIRRF is "S" or its CODTAB is
                                        ' one of 13, 14, 16, 21, 85, 86 or 95. Any other item is
                                        ' ignored.
                                        If itemCalculo.INCIRRF = "S" Or itemCalculo.CODTAB = "14" Or itemCalculo.CODTAB = "16" _
                                            Or itemCalculo.CODTAB = "13" Or itemCalculo.CODTAB = "21" _
                                            Or itemCalculo.CODTAB = "85" Or itemCalculo.CODTAB = "86" _
                                            Or itemCalculo.CODTAB = "95" Then

                                            ' Item numbers below 500 add to income. Items numbered
                                            ' 500 and above are split between withheld tax and
                                            ' deductions by CODTAB.
                                            If itemCalculo.Item < 500 Then ' rubrica do cálculo

                                                rendimento = rendimento + itemCalculo.Valor
                                            Else

                                                ' CODTAB 13, 16, 21, 85, 86 and 95 go to irrf. Every
                                                ' other item numbered 500 or above, CODTAB 14
                                                ' included, goes to desconto.
                                                If itemCalculo.CODTAB = "13" Or itemCalculo.CODTAB = "16" _
                                                    Or itemCalculo.CODTAB = "21" _
                                                    Or itemCalculo.CODTAB = "85" Or itemCalculo.CODTAB = "86" _
                                                    Or itemCalculo.CODTAB = "95" Then
                                                    irrf = irrf + itemCalculo.Valor
                                                Else
                                                    desconto = desconto + itemCalculo.Valor
                                                End If

                                                ' In the monthly block only, an item numbered 500 or
                                                ' above with INCIRRF "S" whose CODTAB is outside 11,
                                                ' 13, 14, 16, 21, 85, 86 and 95 also lowers income.
                                                ' For example, item 510 with INCIRRF "S", CODTAB 50
                                                ' and Valor 100 adds 100 to desconto and subtracts
                                                ' 100 from rendimento.
                                                If itemCalculo.INCIRRF = "S" And Not (itemCalculo.CODTAB = "11" Or itemCalculo.CODTAB = "14" Or itemCalculo.CODTAB = "13" Or itemCalculo.CODTAB = "16" Or itemCalculo.CODTAB = "21" Or itemCalculo.CODTAB = "85" Or itemCalculo.CODTAB = "86" Or itemCalculo.CODTAB = "95") Then
                                                    rendimento = rendimento - itemCalculo.Valor
                                                End If

                                            End If

                                        End If

                                    Next
                                    ' Dependents are counted for each record from the employee's
                                    ' dependent list.
                                    Dim contadorDependente As Integer = 0

                                    Dim listaDependente = New DependenteBusiness().VerificaDependenteList(item3.Codigo)

                                    For Each itm In listaDependente

                                        ' DataNascimento is read by position as day/month/year
                                        ' text: characters 7–10 give the year and 4–5 the month.
                                        ' Age is measured against Business.Shared.Ano, not against
                                        ' the record's own year.
                                        Dim Idade = Business.Shared.Ano - CDbl(Mid(itm.DataNascimento, 7, 4))

                                        ' A dependent who is 18 by year difference is treated as
                                        ' 17 when the birth month equals or follows Shared.Mes.
                                        ' With Shared.Mes 5, birth month 5 or 9 gives 17 and
                                        ' counts, while birth month 4 stays 18.
                                        If Idade = 18 And CDbl(Mid(itm.DataNascimento, 4, 2)) >= Business.Shared.Mes Then
                                            Idade = Idade - 1
                                        End If

                                        ' A dependent under 18 always counts. One aged 18 or over
                                        ' counts only when ImpostoRenda is "P".
                                        If (Idade >= 18 And itm.ImpostoRenda = "P") Or Idade < 18 Then

                                            contadorDependente = contadorDependente + 1

                                        End If

                                    Next

                                    ' For example, three counted dependents and a DEDIRDEP of 100
                                    ' add 300 to desconto.
                                    desconto = desconto + (contadorDependente * deducao.DEDIRDEP)

                                    folhaPagamento.Deducao = desconto
                                    folhaPagamento.IRRF = irrf
                                    folhaPagamento.Rendimento = rendimento

                                    ' The record is added and folhaPagamento is replaced straight
                                    ' away, so the next record cannot overwrite this one.
                                    ContarMensalList.Add(folhaPagamento)
                                    folhaPagamento = New RelatorioIRRF()
                                Next
                            End If

                            ' Lets the window process pending messages between rows of the long
                            ' loop.
                            Application.DoEvents()
                        Next
                    Catch ex As Exception
                        ' A failure anywhere in the group restores the window, closes the splash,
                        ' reports the message and ends the print. Records gathered so far are not
                        ' shown.
                        Me.Enabled = True
                        Cursor = Cursors.Arrow
                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                        MsgBox(ex.Message, MsgBoxStyle.Critical)
                        Exit Sub
                    End Try


                End If
            End If

            '*******************************************
            'calculo 13

            If Calc13 = "S" Then

                ' Follows the same steps as the monthly block but uses the 13º queries and the
                ' label "13º - Salário". It has no step that lowers income for items numbered 500
                ' or above.
                consultaCalculoList.Clear()

                geral13List = New RelatorioIRRFBusiness().VerificaTodosFuncionario13(Sqlano, Sql)

                If geral13List.Count > 0 Then
                    Try
                        For Each item In geral13List
                            ' VerificaFuncionario13 and VerificaItemCalculo13 supply this group's
                            ' rows and items.
                            Dim verifica = New RelatorioIRRFBusiness().VerificaFuncionario13(item.Codigo, item.Ano, item.Mes)

                            Dim rendimento As Decimal = 0
                            Dim irrf As Decimal = 0
                            Dim desconto As Decimal = 0

                            If verifica.Count > 0 Then
                                For Each item3 In verifica
                                    consultaCalculoList = New RelatorioIRRFBusiness().VerificaItemCalculo13(item3.Codigo, item3.Ano, item3.Mes, geral13List)
                                    For Each itemCalculo In consultaCalculoList

                                        folhaPagamento.Codigo = item3.Codigo
                                        folhaPagamento.NOME = item3.NOME
                                        folhaPagamento.Ano = item3.Ano
                                        folhaPagamento.Mes = item3.Mes
                                        folhaPagamento.CPF = item3.CPF
                                        folhaPagamento.DescTpCalc = "13º - Salário"
                                        folhaPagamento.MesDescricao = Utils.BuscaMes(Trim(item3.Mes))

                                        ' 11 - Vale Transporte        16 - Vale Refeição
                                        ' 13 - IRRF - Categoria A     14 - Vale Alimentação
                                        ' 21 - VR-Débito             85 - Inclusão Judicial de desconto em pensão alimentícia de acordo trabalhista
                                        '86 - Inclusão Judicial de desconto em pensão alimentícia de decisão judicial trabalhista  
                                        '95 - Inclusão Judicial de desconto em pensão alimentícia de acordo extrajudicial 


                                        If itemCalculo.INCIRRF = "S" Or itemCalculo.CODTAB = "14" Or itemCalculo.CODTAB = "13" Or itemCalculo.CODTAB = "16" Or itemCalculo.CODTAB = "21" Or itemCalculo.CODTAB = "85" Or itemCalculo.CODTAB = "86" Or itemCalculo.CODTAB = "95" Then

                                            If itemCalculo.Item < 500 Then ' rubrica do cálculo

                                                rendimento = rendimento + itemCalculo.Valor

                                            Else

                                                If itemCalculo.CODTAB = "13" Or itemCalculo.CODTAB = "16" Or itemCalculo.CODTAB = "21" Or itemCalculo.CODTAB = "85" Or itemCalculo.CODTAB = "86" Or itemCalculo.CODTAB = "95" Then
                                                    irrf = irrf + itemCalculo.Valor
                                                Else
                                                    desconto = desconto + itemCalculo.Valor
                                                End If

                                            End If

                                        End If

                                    Next
                                    Dim contadorDependente As Integer = 0

                                    Dim listaDependente = New DependenteBusiness().VerificaDependenteList(item3.Codigo)

                                    For Each itm In listaDependente

                                        ' Same age rule as the monthly block: Shared.Ano minus the
                                        ' birth year, lowered by one at exactly 18 when the birth
                                        ' month is not before Shared.Mes.
                                        Dim Idade = Business.Shared.Ano - CDbl(Mid(itm.DataNascimento, 7, 4))

                                        If Idade = 18 And CDbl(Mid(itm.DataNascimento, 4, 2)) >= Business.Shared.Mes Then
                                            Idade = Idade - 1
                                        End If

                                        If (Idade >= 18 And itm.ImpostoRenda = "P") Or Idade < 18 Then
                                            contadorDependente = contadorDependente + 1
                                        End If
                                    Next

                                    desconto = desconto + (contadorDependente * deducao.DEDIRDEP)

                                    folhaPagamento.Deducao = desconto
                                    folhaPagamento.IRRF = irrf
                                    folhaPagamento.Rendimento = rendimento

                                    Contar13List.Add(folhaPagamento)
                                    folhaPagamento = New RelatorioIRRF()
                                Next
                            End If

                            Application.DoEvents()
                        Next
                    Catch ex As Exception
                        Me.Enabled = True
                        Cursor = Cursors.Arrow
                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                        MsgBox(ex.Message, MsgBoxStyle.Critical)
                        Exit Sub
                    End Try
                End If
            End If

            '*******************************************
            'calculo 13 Mensal

            If Calc13Mensal = "S" Then
                ' This block uses the monthly VerificaFuncionario and VerificaItemCalculo with the
                ' 13 mensal rows. DescTpCalc is never set here, so these records keep whatever
                ' value a new RelatorioIRRF holds. Income is not lowered the way the monthly block
                ' lowers it.
                consultaCalculoList.Clear()
                geral13MensalList = New RelatorioIRRFBusiness().VerificaTodosFuncionario13Mensal(Sqlano, Sql)

                If geral13MensalList.Count > 0 Then
                    Try
                        For Each item In geral13MensalList
                            Dim verifica = New RelatorioIRRFBusiness().VerificaFuncionario(item.Codigo, item.Ano, item.Mes)

                            Dim rendimento As Decimal = 0
                            Dim irrf As Decimal = 0
                            Dim desconto As Decimal = 0
                            If verifica.Count > 0 Then

                                For Each item3 In verifica
                                    consultaCalculoList = New RelatorioIRRFBusiness().VerificaItemCalculo(item3.Codigo, item3.Ano, item3.Mes, geral13MensalList)
                                    For Each itemCalculo In consultaCalculoList

                                        folhaPagamento.Codigo = item3.Codigo
                                        folhaPagamento.NOME = item3.NOME
                                        folhaPagamento.Ano = item3.Ano
                                        folhaPagamento.Mes = item3.Mes
                                        folhaPagamento.CPF = item3.CPF
                                        folhaPagamento.MesDescricao = Utils.BuscaMes(Trim(item3.Mes))

                                        ' 11 - Vale Transporte        16 - Vale Refeição
                                        ' 13 - IRRF - Categoria A     14 - Vale Alimentação
                                        ' 21 - VR-Débito             85 - Inclusão Judicial de desconto em pensão alimentícia de acordo trabalhista
                                        '86 - Inclusão Judicial de desconto em pensão alimentícia de decisão judicial trabalhista  
                                        '95 - Inclusão Judicial de desconto em pensão alimentícia de acordo extrajudicial 


                                        If itemCalculo.INCIRRF = "S" Or itemCalculo.CODTAB = "14" Or itemCalculo.CODTAB = "13" Or itemCalculo.CODTAB = "16" Or itemCalculo.CODTAB = "21" Or itemCalculo.CODTAB = "85" Or itemCalculo.CODTAB = "86" Or itemCalculo.CODTAB = "95" Then

                                            If itemCalculo.Item < 500 Then ' rubrica do cálculo

                                                rendimento = rendimento + itemCalculo.Valor

                                            Else

                                                If itemCalculo.CODTAB = "13" Or itemCalculo.CODTAB = "16" Or itemCalculo.CODTAB = "21" Or itemCalculo.CODTAB = "85" Or itemCalculo.CODTAB = "86" Or itemCalculo.CODTAB = "95" Then
                                                    irrf = irrf + itemCalculo.Valor
                                                Else
                                                    desconto = desconto + itemCalculo.Valor
                                                End If

                                            End If

                                        End If

                                    Next
                                    Dim contadorDependente As Integer = 0

                                    Dim listaDependente = New DependenteBusiness().VerificaDependenteList(item3.Codigo)

                                    For Each itm In listaDependente

                                        Dim Idade = Business.Shared.Ano - CDbl(Mid(itm.DataNascimento, 7, 4))

                                        If Idade = 18 And CDbl(Mid(itm.DataNascimento, 4, 2)) >= Business.Shared.Mes Then
                                            Idade = Idade - 1
                                        End If

                                        If (Idade >= 18 And itm.ImpostoRenda = "P") Or Idade < 18 Then
                                            contadorDependente = contadorDependente + 1
                                        End If
                                    Next

                                    desconto = desconto + (contadorDependente * deducao.DEDIRDEP)

                                    folhaPagamento.Deducao = desconto
                                    folhaPagamento.IRRF = irrf
                                    folhaPagamento.Rendimento = rendimento

                                    Contar13MensalList.Add(folhaPagamento)
                                    folhaPagamento = New RelatorioIRRF()
                                Next
                            End If

                            Application.DoEvents()
                        Next
                    Catch ex As Exception
                        Me.Enabled = True
                        Cursor = Cursors.Arrow
                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                        MsgBox(ex.Message, MsgBoxStyle.Critical)
                        Exit Sub
                    End Try
                End If
            End If

            '*******************************************
            'Rescisório

            If CalcRec = "S" Then
                ' In the rescisório block, VerificaTodosFuncionarioRec, VerificaFuncionarioRec and
                ' VerificaItemCalculoRec supply the rows and items. The classification and
                ' dependent rules match the 13º block.
                consultaCalculoList.Clear()
                geralRecList = New RelatorioIRRFBusiness().VerificaTodosFuncionarioRec(Sqlano, Sql)

                If geralRecList.Count > 0 Then
                    Try
                        For Each item In geralRecList
                            Dim verifica = New RelatorioIRRFBusiness().VerificaFuncionarioRec(item.Codigo, item.Ano, item.Mes)

                            Dim rendimento As Decimal = 0
                            Dim irrf As Decimal = 0
                            Dim desconto As Decimal = 0

                            If verifica.Count > 0 Then
                                For Each item3 In verifica
                                    consultaCalculoList = New RelatorioIRRFBusiness().VerificaItemCalculoRec(item3.Codigo, item3.Ano, item3.Mes, geralRecList)
                                    For Each itemCalculo In consultaCalculoList

                                        folhaPagamento.Codigo = item3.Codigo
                                        folhaPagamento.NOME = item3.NOME
                                        folhaPagamento.Ano = item3.Ano
                                        folhaPagamento.Mes = item3.Mes
                                        folhaPagamento.CPF = item3.CPF
                                        folhaPagamento.DescTpCalc = "Rescisório"
                                        folhaPagamento.MesDescricao = Utils.BuscaMes(Trim(item3.Mes))

                                        ' 11 - Vale Transporte        16 - Vale Refeição
                                        ' 13 - IRRF - Categoria A     14 - Vale Alimentação
                                        ' 21 - VR-Débito             85 - Inclusão Judicial de desconto em pensão alimentícia de acordo trabalhista
                                        '86 - Inclusão Judicial de desconto em pensão alimentícia de decisão judicial trabalhista  
                                        '95 - Inclusão Judicial de desconto em pensão alimentícia de acordo extrajudicial 


                                        If itemCalculo.INCIRRF = "S" Or itemCalculo.CODTAB = "14" Or itemCalculo.CODTAB = "13" Or itemCalculo.CODTAB = "16" Or itemCalculo.CODTAB = "21" Or itemCalculo.CODTAB = "85" Or itemCalculo.CODTAB = "86" Or itemCalculo.CODTAB = "95" Then

                                            If itemCalculo.Item < 500 Then ' rubrica do cálculo

                                                rendimento = rendimento + itemCalculo.Valor

                                            Else

                                                If itemCalculo.CODTAB = "13" Or itemCalculo.CODTAB = "16" Or itemCalculo.CODTAB = "21" Or itemCalculo.CODTAB = "85" Or itemCalculo.CODTAB = "86" Or itemCalculo.CODTAB = "95" Then
                                                    irrf = irrf + itemCalculo.Valor
                                                Else
                                                    desconto = desconto + itemCalculo.Valor
                                                End If

                                            End If

                                        End If

                                    Next
                                    Dim contadorDependente As Integer = 0

                                    Dim listaDependente = New DependenteBusiness().VerificaDependenteList(item3.Codigo)

                                    For Each itm In listaDependente

                                        Dim Idade = Business.Shared.Ano - CDbl(Mid(itm.DataNascimento, 7, 4))

                                        If Idade = 18 And CDbl(Mid(itm.DataNascimento, 4, 2)) >= Business.Shared.Mes Then
                                            Idade = Idade - 1
                                        End If

                                        If (Idade >= 18 And itm.ImpostoRenda = "P") Or Idade < 18 Then

                                            contadorDependente = contadorDependente + 1

                                        End If

                                    Next

                                    desconto = desconto + (contadorDependente * deducao.DEDIRDEP)

                                    folhaPagamento.Deducao = desconto
                                    folhaPagamento.IRRF = irrf
                                    folhaPagamento.Rendimento = rendimento

                                    ContarRecList.Add(folhaPagamento)
                                    folhaPagamento = New RelatorioIRRF()
                                Next
                            End If

                            Application.DoEvents()
                        Next
                    Catch ex As Exception
                        Me.Enabled = True
                        Cursor = Cursors.Arrow
                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                        MsgBox(ex.Message, MsgBoxStyle.Critical)
                        Exit Sub
                    End Try
                End If
            End If

            '*******************************
            'Contando Total
            reciboListTotal.AddRange(ContarMensalList)
            ' Appending keeps the groups in a fixed order, but the sort applied later reorders all
            ' records by employee, year and month.
            reciboListTotal.AddRange(Contar13List)
            reciboListTotal.AddRange(Contar13MensalList)
            reciboListTotal.AddRange(ContarRecList)


            ' Equal period texts mean a single month, which uses relatorio_FichaIRRF. Any range
            ' uses relatorio_FichaIRRFAno. Both templates load from a fixed path on drive C.
            If periodoInicialComboBox.Text = periodoFinalComboBox.Text Then

                ' When the template file is absent, the window is restored and the print stops
                ' before any data is registered.
                If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaIRRF.mrt") Then
                    Me.Enabled = True
                    Cursor = Cursors.Arrow
                    Application.DoEvents()
                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                    Me.Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaIRRF.mrt")
            Else

                ' This is the same missing-file handling as the single-month template, applied to
                ' the range template.
                If Not System.IO.File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaIRRFAno.mrt") Then
                    Me.Enabled = True
                    Cursor = Cursors.Arrow
                    Application.DoEvents()
                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                    Me.Enabled = True
                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_FichaIRRFAno.mrt")

            End If

            If incluirFuncionarioSemIRRFCheckBox.CheckState = CheckState.Unchecked Then
                ' With the box unchecked, records whose IRRF is zero are dropped. Both sides of
                ' the comparison are converted to Double.
                reciboListTotal = (From x In reciboListTotal Where CDbl(x.IRRF) <> CDbl("0,00")).ToList()
            End If

            ' Numeric order sorts by Codigo and alphabetical order by NOME, each followed by Ano
            ' and Mes. If neither button is checked, no Funcionario data is registered.
            If numericaRadioButton.Checked Then
                report.RegData("Funcionario", reciboListTotal.OrderBy(Function(x) x.Codigo).ThenBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ToList())
            ElseIf alfabeticaRadioButton.Checked Then
                report.RegData("Funcionario", reciboListTotal.OrderBy(Function(x) x.NOME).ThenBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ToList())
            End If

            Application.DoEvents()

            ' Clearing the template's own database connections leaves the business objects
            ' registered through RegData as the only data sources.
            report.Dictionary.Databases.Clear()
            ' The template must declare a variable named usuario, which receives the value of
            ' Business.Shared.Usuario.
            report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario

            ' The window is restored before Compile and Show, so the form is usable again while
            ' the report is displayed.
            Me.Enabled = True
            Cursor = Cursors.Arrow
            Application.DoEvents()
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            Me.Enabled = True
            ' Firma is registered after Funcionario, and both are in place before Compile.
            report.RegData("Firma", firma)

            report.Compile()
            report.Show()

        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs on every change, including each typed digit and text set by the search dialog, and
    ''' fetches the name through FuncionarioBusiness.GetNome.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioInicialTextBox.TextChanged
        descricaoInicialTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioInicialTextBox.Text)

    End Sub

    ''' <summary>
    ''' Enter on an empty box opens PesquisaFuncionarioForm for type "M" in the current Shared
    ''' period. It copies the dialog's codigo back whatever DialogResult the dialog closes with.
    ''' Enter then moves focus to the final box.
    ''' </summary>
    Private Sub funcionarioInicialTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If funcionarioInicialTextBox.Text = "" Then
                Dim form As PesquisaFuncionarioForm = New PesquisaFuncionarioForm()
                form.TipoCalc = "M"
                form.Ano = Business.Shared.Ano
                form.Mes = Business.Shared.Mes
                Dim resultado As DialogResult = form.ShowDialog()
                ' Setting Text here fires TextChanged, which fills descricaoInicialTextBox.
                funcionarioInicialTextBox.Text = form.codigo
                form.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            funcionarioFinalTextBox.Focus()
        End If
    End Sub

    Private Sub funcionarioInicialTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioInicialTextBox.KeyPress
        ' Utils.SoNumeros receives the key code. A result of 0 marks the key as handled, so the
        ' character is not inserted.
        Dim number As Short = Asc(e.KeyChar)
        number = Utils.SoNumeros(number, "")
        If number = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same name lookup as for the initial employee, filling descricaoFinalTextBox.
    ''' </summary>
    Private Sub funcionarioFinalTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles funcionarioFinalTextBox.TextChanged
        descricaoFinalTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioFinalTextBox.Text)
    End Sub

    ''' <summary>
    ''' Same search behaviour as the initial box. Enter then moves focus to the toolbar and selects
    ''' the print button.
    ''' </summary>
    Private Sub funcionarioFinalTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionarioFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If funcionarioFinalTextBox.Text = "" Then
                Dim form As PesquisaFuncionarioForm = New PesquisaFuncionarioForm()
                form.TipoCalc = "M"
                form.Ano = Business.Shared.Ano
                form.Mes = Business.Shared.Mes
                Dim resultado As DialogResult = form.ShowDialog()
                funcionarioFinalTextBox.Text = form.codigo
                form.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    Private Sub funcionarioFinalTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioFinalTextBox.KeyPress
        ' Same key filter as the initial box.
        Dim number As Short = Asc(e.KeyChar)
        number = Utils.SoNumeros(number, "")
        If number = 0 Then
            e.Handled = True
        End If
    End Sub
End Class

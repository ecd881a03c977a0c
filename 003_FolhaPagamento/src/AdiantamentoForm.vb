' Lets the user choose which employees get a salary advance and for how much, then records the
' chosen advances. On load, and whenever one of the two mode radio buttons is clicked, the
' employee list is fetched from AdiantamentoBusiness and each row gets a Liquido value. In one
' mode that value is earnings minus deductions; in the half-earnings mode it is an earnings
' figure, with half of it pre-filled as the advance. Every loader fills the shared
' adiantamentoList, and the sorting, click, edit and confirm handlers all read and change that
' same list. Confirming creates a movement through CalculoForm with the values passed to the
' constructor, then writes each selected advance through the business layer.
#Region "Imports"
Imports Business
Imports Business.AdiantamentoBusiness
#End Region

Public Class AdiantamentoForm
#Region "Variaveis"
    Public CalculoForm As CalculoForm
    ''' <summary>
    ''' Passed to VerificaAdiantamentoFuncionario on every load. CarregarTela and GERA_ADIANTA also
    ''' use it as their loop variable, so after one of those loads it refers to the last row read,
    ''' and that object is what the next load passes.
    ''' </summary>
    Dim adiantamento As New Adiantamento
    ''' <summary>
    ''' Holds the rows behind the grid and is the list that every handler changes. GERA_ADIANTA and
    ''' GERA_ADIANTAVenc clear it first, while CarregarTela only appends to it.
    ''' </summary>
    Dim adiantamentoList As New List(Of Adiantamento)
    ''' <summary>
    ''' Grid row handle saved before each change and restored after RefreshDataSource, so focus
    ''' stays on the edited row.
    ''' </summary>
    Dim RANDLE As Integer
    ''' <summary>
    ''' pagamento, fechamento and tipoCalculo are only passed on to CalculoForm.MovimentoCria when
    ''' the user confirms.
    ''' </summary>
    Dim pagamento As String
    Dim fechamento As String
    Dim tipoCalculo As Integer
    ''' <summary>
    ''' Item code and description written with every inserted advance.
    ''' </summary>
    Dim itemAdiantamento As Integer
    Dim itemAdiantamentoDescricao As String
    ''' <summary>
    ''' Set to False by GERA_ADIANTA and to True by GERA_ADIANTAVenc. The row click reads it to
    ''' choose between the whole Liquido and half of it, and it is False before either mode is
    ''' loaded.
    ''' </summary>
    Dim metadeVencimento As Boolean
#End Region

#Region "Construtor"
    Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' tipoCalculo and itemAdiantamento are Integers, so their text arguments are converted
    ''' implicitly, and non-numeric text throws here.
    ''' </summary>
    Public Sub New(ByVal dataPagamentoTextBox As String, ByVal dataFechamentoTextBox As String, ByVal tipoCalculoTextBox As String, ByVal itemAdiantamentoTextBox As String, ByVal itemAdiantamentoDescricaoTextBox As String)
        Me.New()
        Me.pagamento = dataPagamentoTextBox
        Me.fechamento = dataFechamentoTextBox
        Me.tipoCalculo = tipoCalculoTextBox
        Me.itemAdiantamento = itemAdiantamentoTextBox
        Me.itemAdiantamentoDescricao = itemAdiantamentoDescricaoTextBox
    End Sub

    ''' <summary>
    ''' Returns True when any AdiantamentoForm, this instance included once it is shown, is in
    ''' Application.OpenForms.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of AdiantamentoForm)().Any() Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "Voids"

    Private Sub AdiantamentoForm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area, e.g. a 1920-wide area and an
        ' 800-wide form give X = (1920 - 800) / 2 = 560.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()
        Me.adiantamentoGridControl.Select()
        Me.CarregarTela()
    End Sub

    ''' <summary>
    ''' Initial load: builds one row per employee with Liquido = earnings minus deductions, treating
    ''' a missing value as 0. Returns the list, or Nothing after showing the error message.
    ''' </summary>
    Public Function CarregarTela()
        Try

            Dim result As Integer
            Dim funcionario As Object

            ' The splash and cursor setup sit in their own Try so that a failure showing the wait
            ' form does not stop the load.
            Try
                'Aguarde
                Me.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                Business.[Shared].wkLabel1 = "Carregando..."
                Business.[Shared].wkLabel2 = "Por favor, aguarde."
                Me.Enabled = False
                DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                ' DoEvents lets the splash and wait cursor paint before the blocking business
                ' calls.
                Application.DoEvents()
            Catch
            End Try

            ' Rows are built only when VerificaAdiantamento returns a positive count; otherwise
            ' the grid keeps its source and the list is returned unchanged.
            result = New AdiantamentoBusiness().VerificaAdiantamento()
            If result > 0 Then
                funcionario = New AdiantamentoBusiness().VerificaAdiantamentoFuncionario(adiantamento)
                For Each adiantamento In funcionario
                    Dim Vencimento = New AdiantamentoBusiness().VerificaAdiantamentoVencimento(adiantamento.Codigo)
                    Dim Desconto = New AdiantamentoBusiness().VerificaAdiantamentoDesconto(adiantamento.Codigo)
                    adiantamento.Liquido = 0
                    ' Liquido receives Format's text in the current culture's separators, e.g.
                    ' 1500 - 200.5 gives 1,300.50. A value under 1 has no leading digit, so 0.5
                    ' becomes .50.
                    adiantamento.Liquido = Format(IIf(IsNothing(Vencimento), 0, Vencimento) - IIf(IsNothing(Desconto), 0, Desconto), "#,###.00")
                    ' Each row starts unselected; the click and edit handlers switch it to SIM.
                    adiantamento.Adianta = "NÃO"
                    adiantamentoList.Add(adiantamento)
                Next
                adiantamentoGridControl.DataSource = adiantamentoList
            End If

            ' Enabled is restored and the splash closed both here and in the Catch, so the form is
            ' not left disabled after an error.
            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            Application.DoEvents()
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            Me.Enabled = True

            Return adiantamentoList

        Catch ex As Exception
            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            MsgBox(ex.Message, vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Net-pay mode: rebuilds the list from scratch with the same calculation as CarregarTela and
    ''' clears metadeVencimento, so a row click advances the whole Liquido.
    ''' </summary>
    Public Function GERA_ADIANTA()
        Try

            Dim result As Integer
            Dim funcionario As Object

            adiantamentoList.Clear()
            metadeVencimento = False

            result = New AdiantamentoBusiness().VerificaAdiantamento()
            If result > 0 Then
                funcionario = New AdiantamentoBusiness().VerificaAdiantamentoFuncionario(adiantamento)
                'Barra de progresso
                adiantamentoProgressBar.EditValue = 0
                ' Maximum is the employee count, so the bar reaches its end with the last row.
                ' funcionario is late-bound, so Count is resolved at run time.
                adiantamentoProgressBar.Properties.Maximum = funcionario.Count
                Application.DoEvents()
                For Each adiantamento In funcionario
                    Dim Vencimento = New AdiantamentoBusiness().VerificaAdiantamentoVencimento(adiantamento.Codigo)
                    Dim Desconto = New AdiantamentoBusiness().VerificaAdiantamentoDesconto(adiantamento.Codigo)
                    adiantamento.Liquido = 0
                    adiantamento.Liquido = Format(IIf(IsNothing(Vencimento), 0, Vencimento) - IIf(IsNothing(Desconto), 0, Desconto), "#,###.00")
                    adiantamento.Adianta = "NÃO"

                    adiantamentoList.Add(adiantamento)

                    'Barra de progresso
                    Me.adiantamentoProgressBar.EditValue += 1
                    ' Lets the progress bar repaint after each employee.
                    Application.DoEvents()
                Next
                adiantamentoGridControl.DataSource = adiantamentoList
                ' The click handlers disable the other mode while loading, because DoEvents lets
                ' clicks through; it is re-enabled once loading ends.
                vencimentoRadioButton.Enabled = True

                adiantamentoProgressBar.EditValue = 0

            End If

            Return adiantamentoList
        Catch ex As Exception
            ' On failure the list is emptied and Nothing is returned, so no partial rows remain.
            adiantamentoList.Clear()
            adiantamentoProgressBar.EditValue = 0
            MsgBox(ex.Message, vbCritical)
            Return Nothing
        Finally
            ' Finally also runs when VerificaAdiantamento returns 0 and the If body is skipped.
            vencimentoRadioButton.Enabled = True
        End Try
    End Function

    ''' <summary>
    ''' Half-earnings mode: Liquido takes the value of VerificaVencimento (0 when it returns
    ''' nothing), and ValorAdiantado is pre-filled with half of it, e.g. 2,400.00 gives 1,200.00.
    ''' Employees whose value is 0 are left out of the list entirely.
    ''' </summary>
    Public Function GERA_ADIANTAVenc()
        Try

            Dim result As Integer
            Dim funcionario As Object

            adiantamentoList.Clear()
            metadeVencimento = True

            result = New AdiantamentoBusiness().VerificaAdiantamento()
            If result > 0 Then
                funcionario = New AdiantamentoBusiness().VerificaAdiantamentoFuncionario(adiantamento)
                'Barra de progresso
                adiantamentoProgressBar.EditValue = 0
                adiantamentoProgressBar.Properties.Maximum = funcionario.Count
                Application.DoEvents()
                ' A separate loop variable is used here, so the adiantamento field is not
                ' overwritten by this mode.
                For Each item In funcionario
                    Dim Liquido = New AdiantamentoBusiness().VerificaVencimento(item.Codigo)

                    item.Liquido = 0
                    item.Liquido = IIf(IsNothing(Liquido), 0, Liquido)
                    item.Adianta = "NÃO"

                    ' Zero-value employees are skipped but still step the progress bar, so it
                    ' still reaches Maximum.
                    If item.Liquido = 0 Then

                    Else 'Valores maiores que zero
                        ' The half is pre-filled while Adianta stays NÃO, so confirmButton_Click
                        ' ignores it until the row is switched to SIM.
                        item.ValorAdiantado = Format(item.Liquido / 2, "#,###.00")
                        adiantamentoList.Add(item)
                    End If

10:
                    'Barra de progresso
                    Me.adiantamentoProgressBar.EditValue += 1
                    Application.DoEvents()

                Next

                ' When every employee had 0, the grid is cleared instead of being bound to an
                ' empty list.
                If adiantamentoList.Count = 0 Then
                    adiantamentoGridControl.DataSource = Nothing
                Else
                    adiantamentoGridControl.DataSource = adiantamentoList
                End If

                liquidoRadioButton.Enabled = True

                adiantamentoProgressBar.EditValue = 0

            End If

            Return adiantamentoList
        Catch ex As Exception
            adiantamentoList.Clear()
            adiantamentoProgressBar.EditValue = 0
            MsgBox(ex.Message, vbCritical)
            Return Nothing
        Finally
            liquidoRadioButton.Enabled = True
        End Try
    End Function

    ''' <summary>
    ''' The grid may be bound to a sorted query rather than to the list, so row handles do not match
    ''' list indexes. The entry is therefore found by Codigo plus its current Adianta, and the
    ''' change is made on the list object the grid shows.
    ''' </summary>
    Private Sub adiantamentoGridView_RowCellClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles adiantamentoGridView.RowCellClick
        RANDLE = Convert.ToInt32(adiantamentoGridView.FocusedRowHandle)
        Dim adiantamento = adiantamentoGridView.GetFocusedRowCellValue("Adianta")
        Dim liquido = adiantamentoGridView.GetFocusedRowCellValue("Liquido")
        Dim Codigo = adiantamentoGridView.GetFocusedRowCellValue("Codigo")
        Dim Digito = adiantamentoGridView.GetFocusedRowCellValue("Digito")
        Dim Nome = adiantamentoGridView.GetFocusedRowCellValue("Nome")
        Dim ValorAdiantado = adiantamentoGridView.GetFocusedRowCellValue("ValorAdiantado")

        ' A click toggles the row. NÃO becomes SIM with the full net pay as the advance (half the
        ' earnings in half-earnings mode), and SIM
        ' becomes NÃO with the value cleared.
        If adiantamento = "NÃO" Then
            Dim iAdiantamento = adiantamentoList.FindIndex(Function(x) x.Codigo = Codigo And x.Adianta = "NÃO")
            adiantamentoList(iAdiantamento).Adianta = "SIM"
            ' IIf evaluates both branches, so the halved text is computed in either mode. For
            ' example, Liquido 1300.50 gives 650.25 in half-earnings mode and stays 1300.50
            ' otherwise.
            adiantamentoList(iAdiantamento).ValorAdiantado = IIf(metadeVencimento, Format(liquido / 2, "#,###.00"), liquido)

            If liquido Then
            End If

            adiantamentoGridControl.RefreshDataSource()
            adiantamentoGridView.FocusedRowHandle = RANDLE
        ElseIf adiantamento = "SIM" Then
            Dim iAdiantamento = adiantamentoList.FindIndex(Function(x) x.Codigo = Codigo And x.Adianta = "SIM")
            adiantamentoList(iAdiantamento).Adianta = "NÃO"
            adiantamentoList(iAdiantamento).ValorAdiantado = Nothing

            adiantamentoGridControl.RefreshDataSource()
            adiantamentoGridView.FocusedRowHandle = RANDLE
        End If
    End Sub

    Private Sub alfabeticaRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alfabeticaRadioButton.CheckedChanged
        ' Each sort option rebinds the grid to an ordered LINQ query over adiantamentoList. The
        ' list itself keeps its load order, and rows changed in it show through the query on
        ' refresh.
        Dim ordemAlfabetica = From x In adiantamentoList Order By x.Nome
        adiantamentoGridControl.DataSource = ordemAlfabetica
    End Sub

    Private Sub numericaRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numericaRadioButton.CheckedChanged
        ' CInt orders codes as numbers, so 9 comes before 10.
        Dim ordemNumerica = From x In adiantamentoList Order By CInt(x.Codigo)
        adiantamentoGridControl.DataSource = ordemNumerica
    End Sub

    Private Sub simNaoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles simNaoRadioButton.CheckedChanged
        ' Ordering on the Boolean descending puts the SIM rows (True) first.
        Dim ordemSimNao = From x In adiantamentoList Order By x.Adianta = "SIM" Descending

        adiantamentoGridControl.DataSource = ordemSimNao
    End Sub

    Private Sub liquidosRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles liquidosRadioButton.CheckedChanged
        ' The formatted Liquido text is converted to a whole number for ordering. Rows that
        ' convert to the same integer keep list order, because the LINQ sort is stable.
        Dim ordemLiquido = From x In adiantamentoList Order By CInt(x.Liquido)
        adiantamentoGridControl.DataSource = ordemLiquido
    End Sub

    Private Sub liquidoRadioButton_Click(sender As Object, e As EventArgs) Handles liquidoRadioButton.Click
        vencimentoRadioButton.Enabled = False
        ' The grid is cleared before reloading so rows from the previous mode are not shown while
        ' the new ones load.
        adiantamentoGridControl.DataSource = Nothing
        GERA_ADIANTA()
    End Sub

    Private Sub vencimentoRadioButton_Click(sender As Object, e As EventArgs) Handles vencimentoRadioButton.Click
        liquidoRadioButton.Enabled = False
        adiantamentoGridControl.DataSource = Nothing
        GERA_ADIANTAVenc()
    End Sub

    ''' <summary>
    ''' Handles an advance typed into the grid. A blank value returns the row to NÃO with no
    ''' advance; any other value is stored with two decimals through Utils.FormatDecimal and the row
    ''' becomes SIM.
    ''' </summary>
    Private Sub adiantamentoGridView_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles adiantamentoGridView.CellValueChanged
        Dim Codigo
        RANDLE = Convert.ToInt32(adiantamentoGridView.FocusedRowHandle)
        Dim Adianta = adiantamentoGridView.GetFocusedRowCellValue("Adianta")
        Codigo = adiantamentoGridView.GetFocusedRowCellValue("Codigo")
        ' ======== INCLUSÃO DE VALOR ADIANTADO LISTA ========
        Dim ValorAdiantado = adiantamentoGridView.GetFocusedRowCellValue("ValorAdiantado")
        Dim Liquido = adiantamentoGridView.GetFocusedRowCellValue("Liquido")
        Dim Nome = adiantamentoGridView.GetFocusedRowCellValue("Nome")
        ' ======== FIM INCLUSÃO DE VALOR ADIANTADO LISTA ========

        ' ======== INCLUSÃO DE VALOR ADIANTADO LISTA ========
        ' ======== ALTERAÇÃO DE VALOR ADIANTADO LISTA ========
        If Adianta = "NÃO" Then
            If ValorAdiantado = "" Then
                Dim iAdiantamento = adiantamentoList.FindIndex(Function(x) x.Codigo = Codigo And x.Adianta = "NÃO")
                adiantamentoList(iAdiantamento).Adianta = "NÃO"
                adiantamentoList(iAdiantamento).ValorAdiantado = Nothing
                adiantamentoGridControl.RefreshDataSource()
                adiantamentoGridView.FocusedRowHandle = RANDLE
            Else
                Dim iAdiantamento = adiantamentoList.FindIndex(Function(x) x.Codigo = Codigo And x.Adianta = "NÃO")
                adiantamentoList(iAdiantamento).Adianta = "SIM"
                adiantamentoList(iAdiantamento).ValorAdiantado = Utils.FormatDecimal(ValorAdiantado, 2)
                adiantamentoGridControl.RefreshDataSource()
                adiantamentoGridView.FocusedRowHandle = RANDLE
                ' Both sides go through CInt and are compared as whole numbers. An advance above
                ' Liquido only shows an information message and the typed value is kept.
                If CInt(ValorAdiantado) > CInt(Liquido) Then
                    MsgBox("Valor do adiantamento do funcionário: " & Codigo & " - " & Nome & ", é maior que o valor de líquido. " & Liquido & "", vbInformation, "Inconsistência")
                End If
            End If
        ElseIf Adianta = "SIM" Then
            If ValorAdiantado = "" Then
                Dim iAdiantamento = adiantamentoList.FindIndex(Function(x) x.Codigo = Codigo And x.Adianta = "SIM")
                adiantamentoList(iAdiantamento).Adianta = "NÃO"
                adiantamentoList(iAdiantamento).ValorAdiantado = Nothing
                adiantamentoGridControl.RefreshDataSource()
                adiantamentoGridView.FocusedRowHandle = RANDLE
            Else
                Dim iAdiantamento = adiantamentoList.FindIndex(Function(x) x.Codigo = Codigo And x.Adianta = "SIM")
                adiantamentoList(iAdiantamento).ValorAdiantado = Utils.FormatDecimal(ValorAdiantado, 2)
                adiantamentoGridControl.RefreshDataSource()
                adiantamentoGridView.FocusedRowHandle = RANDLE
                If CInt(ValorAdiantado) > CInt(Liquido) Then
                    MsgBox("Valor do adiantamento do funcionário: " & Codigo & " - " & Nome & ", é maior que o valor de líquido. " & Liquido & "", vbInformation, "Inconsistência")
                End If
            End If
        End If

        ' ======== FIM ALTERAÇÃO DE VALOR ADIANTADO LISTA ========

    End Sub

    ''' <summary>
    ''' After a Yes, counts the SIM rows, and with none selected only a message is shown.
    ''' </summary>
    Private Sub confirmaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles confirmaButton.Click
        Dim largeValue As Decimal = 0
        Dim adiantamentoItem As Object
        Dim itemSalario As String = ""
        If MsgBox("Confirma o adiantamento salarial para o(s) funcionário(s) selecionado(s)?", vbYesNo + vbQuestion) = vbYes Then
            Dim Registros = Aggregate x In adiantamentoList Where x.Adianta = "SIM" Into Count()
            If Registros > 0 Then

                ' The Using variable is a new local instance that is disposed after MovimentoCria.
                ' It runs once, with the selected count, before any advance is written; the public
                ' CalculoForm field is not used here.
                Using CalculoForm As New CalculoForm()
                    CalculoForm.MovimentoCria(pagamento, fechamento, tipoCalculo, Registros)
                End Using


                For Each item In adiantamentoList
                    ' Only rows marked SIM with an advance above 0 are written. Each one first
                    ' calls DeleteAdiantamento for its Codigo and Nome, then inserts the advance
                    ' through AdiantamentoBusiness with the item description and through
                    ' LancamentoMensalBusiness without it.
                    If item.Adianta = "SIM" And item.ValorAdiantado > 0 Then
                        adiantamentoItem = itemAdiantamento
                        Dim delete = New AdiantamentoBusiness().DeleteAdiantamento(item.Codigo, item.Nome)
                        Dim adiantamento = item.ValorAdiantado
                        Dim insert = New AdiantamentoBusiness().InsertAdiantamento(item.Nome, item.Codigo, item.Digito, itemAdiantamento, item.ValorAdiantado, itemAdiantamentoDescricao)
                        Dim insertLancamento = New LancamentoMensalBusiness().InsertAdiantamento(item.Nome, item.Codigo, item.Digito, itemAdiantamento, item.ValorAdiantado)
                        ' largeValue is a Decimal, so the running total keeps the cents.
                        largeValue = largeValue + adiantamento
                        adiantamento = 0
                    End If
                Next
                ' The message picks singular or plural from Registros and shows the summed
                ' advances, e.g. 650.25 and 400.00 give R$ 1050.25.
                If Registros = 1 Then
                    MsgBox("Foi feito " & Registros & " adiantamento no total de R$ " & largeValue & ".", vbInformation)
                Else
                    MsgBox("Foram feitos " & Registros & " adiantamentos no total de R$ " & largeValue & ".", vbInformation)
                End If
                Me.Close()

            Else
                MsgBox("Não há funcionários selecionados para fazer adiantamento!", vbInformation)
            End If
        End If

    End Sub

#End Region

End Class

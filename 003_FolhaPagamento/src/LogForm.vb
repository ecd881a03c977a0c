Imports Business
Imports System.IO
Imports System.Linq
Imports System.Drawing

''' <summary>
''' Lets a user filter log entries by year, month, calculation type, employee code and status, shows
''' them in a three-level master-detail grid, and prints them through a report template. Load fills
''' the month and year combos from LogBusiness, preselects Business.Shared.Ano and Mes, and builds
''' the grid's level tree; the year combo's change handler then rebuilds the month list. The query
''' button builds a SQL string, fetches one summary row per employee and then a detail list per
''' employee. It fills listGeral for the grid and the flat listRelatorio for printing, so printing
''' only has rows after a query. Grid formatting runs lazily on view registration and row expansion,
''' guarded by two flags that the removal and collapse handlers reset.
''' </summary>
Public Class LogForm

    ''' <summary>
    ''' Flat rows, one per kept detail item, built by the query and read by the print button;
    ''' cleared on each query and whenever the employee code resolves to no name.
    ''' </summary>
    Public listRelatorio As New List(Of LogRelatorio)
    ''' <summary>
    ''' Master rows bound to the grid; each carries its filtered detail list in DetalheView, which
    ''' the level tree shows as the first detail level.
    ''' </summary>
    Public listGeral As List(Of CalculoValoresGeral)
    ''' <summary>
    ''' Summary rows returned for the last query, one per distinct code selected by the SQL; its
    ''' count also sets the progress bar maximum.
    ''' </summary>
    Public listGrid01 As List(Of CalculoValores01)
    ''' <summary>
    ''' Detail rows of the employee most recently processed; overwritten on each pass of the query
    ''' loop.
    ''' </summary>
    Public listGrid02 As List(Of CalculoValores02)

    ''' <summary>
    ''' Set once the first-level detail view is formatted in ViewRegistered; cleared in ViewRemoved
    ''' so a later registration formats again.
    ''' </summary>
    Private detalheViewFormatted As Boolean = False
    ''' <summary>
    ''' Set once a detail view is formatted on expansion; cleared on collapse and in ViewRemoved.
    ''' </summary>
    Private subDetalheViewFormatted As Boolean = False

    ''' <summary>
    ''' Month count returned by LogBusiness. Below 12 the month combo keeps the full display text as
    ''' its value; from 12 up it uses only the two-digit prefix.
    ''' </summary>
    Dim verifica As Integer

    Private logList As New List(Of Log)


    ''' <summary>
    ''' Returns True when any LogForm instance is in Application.OpenForms, which includes this
    ''' instance once it is shown.
    ''' </summary>
    Public Function VerificaAbertura()

        Dim open_forms = Application.OpenForms.OfType(Of LogForm)().Any()

        If open_forms Then
            Return True
        Else
            Return False
        End If


    End Function


    Private Sub LogForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area, e.g. an 800-wide form on a
        ' 1920-wide area gets X = 560.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        ' Months are loaded before years because binding and selecting the year fires
        ' anoInicialComboBox_SelectedValueChanged, which rebuilds the month list starting from the
        ' currently selected month.
        alimentaCompetencia()
        AlimentaExercicio()

        anoInicialComboBox.SelectedValue = Business.Shared.Ano.ToString
        ' FindString matches the start of the display text, so month 3 formatted as "03" selects
        ' the item "03 - ..."; if no item starts that way it returns -1 and nothing is selected.
        mesComboBox.SelectedIndex = mesComboBox.FindString(Format(CInt(Business.Shared.Mes), "00"))

        ' Pattern view for the first detail level; giving it this Name is what lets ViewRegistered
        ' recognise it.
        Dim view As New DevExpress.XtraGrid.Views.Grid.GridView(logGridControl)
        view.Name = "detalheView"
        AddHandler view.MasterRowExpanded, AddressOf detalheView_MasterRowExpanded
        AddHandler view.MasterRowCollapsed, AddressOf detalheView_MasterRowCollapsed


        Dim view2 As New DevExpress.XtraGrid.Views.Grid.GridView(logGridControl)
        view2.Name = "subDetalheView"
        ' Level tree keys are relation names: "DetalheView" matches the DetalheView list on each
        ' master row, and "SubDetalheView" is nested beneath it as the second level.
        logGridControl.LevelTree.Nodes.Add("DetalheView", view)
        logGridControl.LevelTree.Nodes(0).Nodes.Add("SubDetalheView", view2)

        ' Configuração para mostrar dados da tabela base
        AddHandler logGridControl.ViewRegistered, AddressOf ViewRegistered
        ' ViewRemoved is attached only here; it resets both formatting flags when either named
        ' view goes away.
        AddHandler logGridControl.ViewRemoved, AddressOf ViewRemoved


    End Sub


    Private Sub detalheView_MasterRowCollapsed(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs)
        ' Quando a linha é colapsada, resetamos o flag
        Debug.Print("[MasterRowCollapsed] Subview colapsada — resetando flag")
        ' Clears and then reassigns the first-level node's RelationName to "SubDetalheView" before
        ' the flag is reset.
        Dim node = logGridControl.LevelTree.Nodes(0)
        node.RelationName = Nothing
        node.RelationName = "SubDetalheView"
        Debug.Print("Relação restaurada ao colapsar")
        subDetalheViewFormatted = False ' Permite formatação novamente se necessário
    End Sub

    ''' <summary>
    ''' Formats the detail view created for an expanded row: captions, widths, a two-decimal numeric
    ''' format for the four value columns, and the row highlight handler.
    ''' </summary>
    Private Sub detalheView_MasterRowExpanded(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs)
        Dim masterView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        ' GetDetailView can return Nothing when no detail view exists for that row, so the cast
        ' result is checked before use.
        Dim detailView = TryCast(masterView.GetDetailView(e.RowHandle, e.RelationIndex), DevExpress.XtraGrid.Views.Grid.GridView)
        If detailView IsNot Nothing Then
            Debug.Print("Expandi view: " & detailView.Name)

            ' Aqui selecionamos apenas a sub detalheView para formatar
            If Not subDetalheViewFormatted Then
                ' ColumnByFieldName returns Nothing for an absent field, so every field listed
                ' here must exist in the detail rows; unlike ViewRegistered there is no per-column
                ' check.
                With detailView.Columns
                    .ColumnByFieldName("Codigo").Caption = "Código"
                    .ColumnByFieldName("Codigo").Width = 60
                    .ColumnByFieldName("DataCalculo").Width = 90
                    .ColumnByFieldName("CodVendes").Caption = "Item"
                    .ColumnByFieldName("CodVendes").Width = 60
                    .ColumnByFieldName("ItemDescricao").Caption = "Descrição"
                    .ColumnByFieldName("ItemDescricao").Width = 150
                    .ColumnByFieldName("PrimeiroValor").Width = 100
                    .ColumnByFieldName("SegundoValor").Caption = "Segundo Valor"
                    .ColumnByFieldName("SegundoValor").Width = 100
                    .ColumnByFieldName("TerceiroValor").Caption = "Terceiro Valor"
                    .ColumnByFieldName("TerceiroValor").Width = 100
                    .ColumnByFieldName("QuartoValor").Caption = "Quarto Valor"
                    .ColumnByFieldName("QuartoValor").Width = 100
                    .ColumnByFieldName("Status").Width = 120
                End With

                ' "N2" shows two decimals with group separators in the current culture, e.g.
                ' 1234.5 as 1.234,50 under pt-BR.
                For Each col In {"PrimeiroValor", "SegundoValor", "TerceiroValor", "QuartoValor"}
                    With detailView.Columns(col).DisplayFormat
                        .FormatType = DevExpress.Utils.FormatType.Numeric
                        .FormatString = "N2"
                    End With
                Next

                ' Formatting runs only while the flag is False, so the RowStyle handler is
                ' attached once per formatting pass.
                subDetalheViewFormatted = True
                AddHandler detailView.RowStyle, AddressOf DetailGridView_RowStyle
            End If
        End If
    End Sub


    ''' <summary>
    ''' Formats the first-level detail view when the grid registers it; views with any other name
    ''' pass through untouched.
    ''' </summary>
    Private Sub ViewRegistered(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.ViewOperationEventArgs) Handles logGridControl.ViewRegistered
        ' Verifique a view que foi registrada e aplique as configurações apenas para a detalheView
        Dim view = TryCast(e.View, DevExpress.XtraGrid.Views.Grid.GridView)
        If view IsNot Nothing Then
            Debug.Print("[ViewRegistered] view.Name = " & view.Name)
            Dim node = logGridControl.LevelTree.Nodes(0)

            ' Aplica o estilo apenas se não tiver sido formatado ainda
            If view.Name = "detalheView" AndAlso Not detalheViewFormatted Then
                ' Hides the group panel and the row indicator column for the detail level.
                With view.OptionsView
                    .ShowGroupPanel = False
                    .ShowIndicator = False
                End With

                ' Configura apenas a detalheView
                Dim colCodigo = view.Columns.ColumnByFieldName("Codigo")

                If colCodigo IsNot Nothing Then
                    colCodigo.Caption = "Código"
                    colCodigo.Width = 60
                End If

                Dim colData = view.Columns.ColumnByFieldName("Data")
                If colData IsNot Nothing Then
                    colData.Caption = "Data Cálculo"
                    colData.Width = 90
                End If

                Dim colHora = view.Columns.ColumnByFieldName("Hora")
                If colHora IsNot Nothing Then
                    colHora.Width = 70
                End If

                Dim colItem = view.Columns.ColumnByFieldName("Item")
                If colItem IsNot Nothing Then
                    colItem.Caption = "Item"
                    colItem.Width = 50
                End If

                Dim colItemDesc = view.Columns.ColumnByFieldName("ItemDescricao")
                If colItemDesc IsNot Nothing Then
                    colItemDesc.Caption = "Descrição"
                    colItemDesc.Width = 200
                End If

                ' Valor and ValorLiquido use "N2", so a stored 1500 is shown with two decimals.
                Dim colValor = view.Columns.ColumnByFieldName("Valor")
                If colValor IsNot Nothing Then
                    colValor.Width = 100
                    With colValor.DisplayFormat
                        .FormatType = DevExpress.Utils.FormatType.Numeric
                        .FormatString = "N2" ' ou "0.00"
                    End With
                End If

                Dim colValorLiquido = view.Columns.ColumnByFieldName("ValorLiquido")
                If colValorLiquido IsNot Nothing Then
                    colValorLiquido.Caption = "Valor Líquido"
                    colValorLiquido.Width = 100
                    With colValorLiquido.DisplayFormat
                        .FormatType = DevExpress.Utils.FormatType.Numeric
                        .FormatString = "N2"
                    End With
                End If

                Dim colUsuario = view.Columns.ColumnByFieldName("Usuario")
                If colUsuario IsNot Nothing Then
                    colUsuario.Caption = "Usuário"
                    colUsuario.Width = 100
                End If


                Dim colNomeMaquina = view.Columns.ColumnByFieldName("NomeMaquina")
                If colNomeMaquina IsNot Nothing Then
                    colNomeMaquina.Caption = "Nome Máquina"
                    colNomeMaquina.Width = 130
                End If


                Dim colIStatus = view.Columns.ColumnByFieldName("Status")
                If colIStatus IsNot Nothing Then
                    colIStatus.Caption = "Status"
                    colIStatus.Width = 120
                End If

                ' Marks the view as done and attaches the whole-row highlight for rows whose
                ' Status is VALOR ALTERADO.
                detalheViewFormatted = True
                AddHandler view.RowStyle, AddressOf DetailGridView_RowStyle

                Return ' Não processar mais nada se for a detalheView
            End If
        End If
    End Sub


    ''' <summary>
    ''' Resets both flags when either named view is removed, so the next registration or expansion
    ''' formats afresh.
    ''' </summary>
    Private Sub ViewRemoved(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.ViewOperationEventArgs)
        ' Verificar se a view removida é a detalheView ou subDetalheView
        Dim view = TryCast(e.View, DevExpress.XtraGrid.Views.Grid.GridView)

        ' For a removed view that is not a GridView the If() yields Nothing, printed as an empty
        ' name.
        Debug.Print("[ViewRemoved] View removida: " & If(view IsNot Nothing, view.Name, Nothing))

        If view IsNot Nothing AndAlso (view.Name = "subDetalheView" OrElse view.Name = "detalheView") Then
            subDetalheViewFormatted = False
            detalheViewFormatted = False
        End If
    End Sub

    ''' <summary>
    ''' Paints the whole row light coral with white text when its Status, trimmed and upper-cased,
    ''' equals VALOR ALTERADO; e.g. " valor alterado " matches.
    ''' </summary>
    Private Sub DetailGridView_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs)
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        ' Negative handles belong to group or special rows, which have no Status cell to read.
        If (e.RowHandle >= 0) Then
            ' The ?. operator keeps an empty cell as Nothing, which never equals the status text.
            Dim statusTexto As String = view.GetRowCellValue(e.RowHandle, "Status")?.ToString().Trim().ToUpper()
            If statusTexto = "VALOR ALTERADO" Then
                e.Appearance.BackColor = Color.LightCoral
                e.Appearance.ForeColor = Color.White
            End If
        End If
    End Sub


    ''' <summary>
    ''' Fills the month combo from LogBusiness and always returns Nothing.
    ''' </summary>
    Public Function alimentaCompetencia()
        ' A count of 0 leaves the month combo unbound.
        verifica = New LogBusiness().VerificaMes

        If verifica > 0 Then

            Dim mesesList As New List(Of String)
            mesesList = New LogBusiness().VerificaMesquantidade

            Dim lista As New List(Of String)
            lista.Clear()
            ' Below 12, each stored month number is padded to two digits, e.g. "3" becomes "03 - "
            ' plus the proper-cased month name; the string is compared numerically with 10.
            If verifica < 12 Then


                For Each mes As String In mesesList

                    If mes < 10 Then
                        lista.Add("0" & Convert.ToString(mes) & " - " & StrConv(MonthName(mes), VbStrConv.ProperCase))
                    Else
                        lista.Add(Convert.ToString(mes) & " - " & StrConv(MonthName(mes), VbStrConv.ProperCase))
                    End If

                Next

            Else


                ' From 12 up, the prefix comes from the position I+1 while the name comes from the
                ' stored value; e.g. index 0 holding "1" gives "01 - " plus the name of month 1.
                For I As Integer = 0 To mesesList.Count - 1
                    If I < 9 Then
                        lista.Add("0" & Convert.ToString(I + 1) & " - " & StrConv(MonthName(mesesList(I)), VbStrConv.ProperCase))
                    Else
                        lista.Add(Convert.ToString(I + 1) & " - " & StrConv(MonthName(mesesList(I)), VbStrConv.ProperCase))
                    End If

                Next

            End If

            Dim dt As New DataTable()
            dt.Columns.Add("id", Type.GetType("System.String"))
            dt.Columns.Add("descricao", Type.GetType("System.String"))

            ' Below 12 the id is the whole display text; from 12 up the id is just the two-digit
            ' prefix, e.g. "05".
            If verifica < 12 Then
                For Each mes As String In lista
                    dt.Rows.Add(mes, mes)

                Next
            Else
                For Each dt2 As String In lista
                    dt.Rows.Add(Mid(dt2, 1, 2), dt2)
                Next
            End If

            Dim ds As New DataSet()
            ds.Tables.Add(dt)

            If lista IsNot Nothing Then
                ' Binding replaces any earlier month list, dropping the previous selection.
                mesComboBox.DataSource = ds.Tables(0).DefaultView
                mesComboBox.DisplayMember = "descricao"
                mesComboBox.ValueMember = "id"
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills the year combo with each string from ExercicoList, used as both id and text;
    ''' exceptions are caught and discarded, leaving the combo unbound.
    ''' </summary>
    Private Sub AlimentaExercicio()
        Try
            Dim dt As New DataTable()
            dt.Columns.Add("id", Type.GetType("System.String"))
            dt.Columns.Add("descricao", Type.GetType("System.String"))

            Dim dt1 As New DataTable()
            dt1.Columns.Add("id", Type.GetType("System.String"))
            dt1.Columns.Add("descricao", Type.GetType("System.String"))

            Dim Lista As List(Of String) = New LogBusiness().ExercicoList()

            For Each dt2 As String In Lista
                dt.Rows.Add(dt2, dt2)
                dt1.Rows.Add(dt2, dt2)
            Next

            Dim ds As New DataSet
            ds.Tables.Add(dt)

            If Lista IsNot Nothing Then
                anoInicialComboBox.DataSource = ds.Tables(0).DefaultView
                anoInicialComboBox.DisplayMember = "descricao"
                anoInicialComboBox.ValueMember = "id"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds "code - description" entries for itemComboBox, with the first two characters as id,
    ''' e.g. "12 - X" gives "12"; here the display and value members are set before the DataSource.
    ''' </summary>
    Private Sub AlimentaVerba()
        Try

            Dim lista = New LogBusiness().VerificaVerba

            Dim listaVerba As New List(Of String)
            listaVerba.Clear()
            For Each l In lista
                listaVerba.Add(l.CodVendes & " - " & l.ItemDescricao)
            Next

            Dim dt1 As New DataTable()
            dt1.Columns.Add("id", Type.GetType("System.String"))
            dt1.Columns.Add("descricao", Type.GetType("System.String"))

            For Each dt3 As String In listaVerba
                dt1.Rows.Add(Mid(dt3, 1, 2), dt3)
            Next

            Dim ds1 As New DataSet
            ds1.Tables.Add(dt1)

            If listaVerba IsNot Nothing Then
                itemComboBox.DisplayMember = "descricao"
                itemComboBox.ValueMember = "id"
                itemComboBox.DataSource = ds1.Tables(0).DefaultView
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the month combo for the given year and tries to reselect the month chosen before;
    ''' does nothing while the month text is empty, and returns Nothing.
    ''' </summary>
    Public Function alimentacompetenciaAtualizada(ano) As Object
        If Me.mesComboBox.Text = "" Then
        Else
            Dim mes As String
            ' Saved before rebinding, because binding a new list changes SelectedValue; in both id
            ' forms the first two characters are the month, e.g. "05".
            mes = Mid(Me.mesComboBox.SelectedValue, 1, 2)
            verifica = New LogBusiness().VerificaMesAtualiza(ano)

            If verifica > 0 Then

                Dim mesesList As New List(Of String)
                mesesList = New LogBusiness().VerificaMesquantidadeAtualiza(ano)

                Dim lista As New List(Of String)
                lista.Clear()
                If verifica < 12 Then


                    For Each mes1 As String In mesesList
                        If mes1 < 10 Then
                            lista.Add("0" & Convert.ToString(mes1) & " - " & StrConv(MonthName(mes1), VbStrConv.ProperCase))
                        Else
                            lista.Add(Convert.ToString(mes1) & " - " & StrConv(MonthName(mes1), VbStrConv.ProperCase))
                        End If
                    Next

                Else


                    For I As Integer = 0 To mesesList.Count - 1
                        If I < 9 Then
                            lista.Add("0" & Convert.ToString(I + 1) & " - " & StrConv(MonthName(mesesList(I)), VbStrConv.ProperCase))
                        Else
                            lista.Add(Convert.ToString(I + 1) & " - " & StrConv(MonthName(mesesList(I)), VbStrConv.ProperCase))
                        End If
                    Next

                End If

                Dim dt As New DataTable()
                dt.Columns.Add("id", Type.GetType("System.String"))
                dt.Columns.Add("descricao", Type.GetType("System.String"))

                If verifica < 12 Then
                    For Each mes1 As String In lista
                        dt.Rows.Add(mes1, mes1)
                    Next
                Else
                    For Each dt2 As String In lista
                        dt.Rows.Add(Mid(dt2, 1, 2), dt2)
                    Next
                End If

                Dim ds As New DataSet()
                ds.Tables.Add(dt)

                If lista IsNot Nothing Then
                    mesComboBox.DataSource = ds.Tables(0).DefaultView
                    mesComboBox.DisplayMember = "descricao"
                    mesComboBox.ValueMember = "id"
                End If

                If verifica < 12 Then

                    ' Below 12 the ids are full texts, so selection walks the items until the
                    ' display text starts with the saved two digits; if none match, the last item
                    ' stays selected. Each assignment fires the combo's change events.
                    For I As Integer = 0 To mesComboBox.Items.Count - 1
                        mesComboBox.SelectedIndex = I

                        If mes = Mid(mesComboBox.Text, 1, 2) Then Exit For

                    Next
                Else
                    ' From 12 up the ids are prefixes, and the saved month is reselected only when
                    ' the row count reaches its number, e.g. "05" needs at least 5 rows.
                    If ds.Tables(0).Rows.Count > 0 Then
                        Dim qtde = ds.Tables(0).Rows.Count
                        If qtde >= CInt(mes) Then
                            mesComboBox.SelectedValue = mes
                        End If
                    End If
                End If


            End If

        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Rebuilds the months for the selected year; any exception from the rebuild is discarded.
    ''' </summary>
    Private Sub anoInicialComboBox_SelectedValueChanged(sender As Object, e As EventArgs) Handles anoInicialComboBox.SelectedValueChanged
        Try
            alimentacompetenciaAtualizada(Me.anoInicialComboBox.Text)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Masks a slash-separated date: a zero from SoNumeros rejects the key, and a slash is appended
    ''' when the text is 2 or 5 characters long and another accepted key arrives, e.g. "12" followed
    ''' by "0" becomes "12/0".
    ''' </summary>
    Private Sub dataInicialTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dataInicialTextBox.KeyPress


        Dim n As Short = Asc(e.KeyChar)

        n = SoNumeros(n, "")
        If n = 0 Then e.Handled = True

        If (Len(dataInicialTextBox.Text) = 2) Or (Len(dataInicialTextBox.Text) = 5) Then
            ' Code 8 is backspace, so deleting does not add a new slash.
            If n <> 8 And n <> 0 Then
                dataInicialTextBox.Text = dataInicialTextBox.Text & "/"
                ' Moves the caret to the end so the pending character lands after the slash.
                dataInicialTextBox.SelectionStart = Len(dataInicialTextBox.Text) + 1
            End If
        End If

    End Sub


    ''' <summary>
    ''' Enter moves focus to the final date field.
    ''' </summary>
    Private Sub dataInicialTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataInicialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            Me.dataFinalTextBox.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Same date mask as the initial date field.
    ''' </summary>
    Private Sub dataFinalTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dataFinalTextBox.KeyPress


        Dim n As Short = Asc(e.KeyChar)

        n = SoNumeros(n, "")
        If n = 0 Then e.Handled = True

        If (Len(dataFinalTextBox.Text) = 2) Or (Len(dataFinalTextBox.Text) = 5) Then
            If n <> 8 And n <> 0 Then
                dataFinalTextBox.Text = dataFinalTextBox.Text & "/"
                dataFinalTextBox.SelectionStart = Len(dataFinalTextBox.Text) + 1
            End If
        End If

    End Sub
    ''' <summary>
    ''' Enter moves focus to the toolbar and selects the print button.
    ''' </summary>
    Private Sub dataFinalTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles dataFinalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then

            Me.botoesToolStrip.Focus()
            Me.imprimirButton.Select()

        End If
    End Sub

    ''' <summary>
    ''' Runs the query and fills the grid and the report rows.
    ''' </summary>
    Private Sub consultarButton_Click(sender As Object, e As EventArgs) Handles consultarButton.Click
        logGridView.RefreshData()
        logGridControl.DataSource = Nothing

        listRelatorio.Clear()

        Dim selectSQL As String = ""
        Dim condicaoSQL As String = ""

        ' Any non-empty filter builds the SQL; with all four empty, selectSQL stays empty and the
        ' no-records branch at the end runs.
        If anoInicialComboBox.Text <> "" Or mesComboBox.Text <> "" Or tipoCalculoComboBox.Text <> "" Or funcionarioTextBox.Text <> "" Then
            ' One distinct row per Chapa, aliased Codigo, with an empty Status filled later,
            ' limited to the shared company, firm and movement values and to positive Chapa.
            selectSQL = String.Format(
            "SELECT DISTINCT CHAPA AS Codigo, Nome, TipoCalculo, '' AS Status " &
            "FROM TbLog WHERE CodEmp = {0} AND CodFirma = {1} AND Movimento = {2} AND Chapa > 0 ",
            Business.Shared.Empresa,
            Business.Shared.Firma,
            Business.Shared.Movimento)

            ' Year and month are always added, falling back to Business.Shared when a combo is
            ' blank; the month uses the two-digit prefix, e.g. "03 - ..." gives " AND Mes = 03".
            If anoInicialComboBox.Text <> "" Then
                condicaoSQL = " AND Ano = " & anoInicialComboBox.Text & ""
            Else
                condicaoSQL = " AND Ano = " & Business.Shared.Ano & ""
            End If

            If mesComboBox.Text <> "" Then

                If condicaoSQL = "" Then
                    condicaoSQL = " AND Mes = " & Mid(mesComboBox.Text, 1, 2) & ""
                Else
                    condicaoSQL = condicaoSQL & " AND Mes = " & Mid(mesComboBox.Text, 1, 2) & ""
                End If

            Else
                condicaoSQL = condicaoSQL & " AND Mes = " & Business.Shared.Mes & ""
            End If


            If tipoCalculoComboBox.Text <> "" Then

                If condicaoSQL = "" Then
                    condicaoSQL = " AND TipoCalculo = '" & tipoCalculoComboBox.Text & "'"
                Else
                    condicaoSQL = condicaoSQL + " AND TipoCalculo = '" & tipoCalculoComboBox.Text & "'"
                End If

            End If

            ' Val reads the leading number, so "0123" gives 123 and text with no leading digits
            ' gives 0.
            If funcionarioTextBox.Text <> "" Then

                If condicaoSQL = "" Then
                    condicaoSQL = " Chapa = " & CLng(Val(funcionarioTextBox.Text)) & ""
                Else
                    condicaoSQL = condicaoSQL + " AND Chapa = " & CLng(Val(funcionarioTextBox.Text)) & " "
                End If
            End If

            If condicaoSQL <> "" Then
                selectSQL = selectSQL & " " & condicaoSQL

            End If

        End If

        If selectSQL <> "" Then
            listGeral = New List(Of CalculoValoresGeral)
            Dim cont As Integer = 0

            ' Summary rows for the query; their count becomes the progress bar maximum.
            listGrid01 = New LogBusiness().LogList(selectSQL)

            arquivoProgressBar.Properties.Maximum = listGrid01.Count
            arquivoProgressBar.EditValue = 0


            ' Shows the wait cursor and disables the button during the loop; DoEvents repaints
            ' before the long work starts.
            Try
                Me.Cursor = Cursors.WaitCursor
                consultarButton.Enabled = False
                Application.DoEvents()

            Catch ex As Exception

            End Try


            For Each c As CalculoValores01 In listGrid01
                If c.Codigo = 6310 Then
                    Debug.WriteLine("Processando funcionário 6310")
                End If

                Dim listgeral1 As New CalculoValoresGeral() With {
                    .Codigo = c.Codigo,
                    .Nome = c.Nome,
                    .TipoCalculo = c.TipoCalculo,
                    .Status = c.Status
                }

                ' One LogValoresList call per employee, using the same year and month fallbacks as
                ' the SQL.
                listGrid02 = New LogBusiness().LogValoresList(c.TipoCalculo, If(anoInicialComboBox.Text <> "", anoInicialComboBox.Text, CStr(Business.Shared.Ano)), If(mesComboBox.Text <> "", Mid(mesComboBox.Text, 1, 2), CStr(Business.Shared.Mes)), c.Codigo.ToString)

                ' Verifica se existe ao menos um item com STATUS = "VALOR ALTERADO"
                Dim temValorAlterado = listGrid02.Where(Function(x) x.Status?.ToUpper() = "VALOR ALTERADO").ToList()

                ' Marca o status principal
                listgeral1.Status = If(temValorAlterado.Any(Function(x) x.Codigo = c.Codigo), "VALOR ALTERADO", String.Empty)

                ' Filtra apenas os itens do funcionário para popular DetalheView
                Dim listagemFiltrada = listGrid02.Where(Function(x) x.Codigo = c.Codigo).ToList()

                ' The status filter narrows only the detail rows; the master Status was already
                ' decided from the unfiltered list. The combo text must be exactly "VALOR
                ' ALTERADO", while item statuses are compared after ToUpper.
                If statusComboBox.Text = "VALOR ALTERADO" Then
                    listagemFiltrada = listagemFiltrada.Where(Function(x) x.Status?.ToUpper() = "VALOR ALTERADO").ToList()
                End If

                ' Preenche relatórios com os dados filtrados
                For Each rel In listagemFiltrada
                    ' Each kept detail row becomes a flat report row carrying the master Nome and
                    ' TipoCalculo, so the printout holds the same rows as the grid details.
                    Dim listRela1 As New LogRelatorio() With {
                        .Codigo = rel.Codigo,
                        .Nome = c.Nome,
                        .TipoCalculo = c.TipoCalculo,
                        .Status = rel.Status,
                        .Data = rel.Data,
                        .Hora = rel.Hora,
                        .Item = rel.Item,
                        .ItemDescricao = rel.ItemDescricao,
                        .Valor = rel.Valor,
                        .ValorLiquido = rel.ValorLiquido,
                        .Usuario = rel.Usuario,
                        .NomeMaquina = rel.NomeMaquina
                    }
                    listRelatorio.Add(listRela1)
                Next

                ' Atribui DetalheView e adiciona à lista geral
                listgeral1.DetalheView = listagemFiltrada
                listGeral.Add(listgeral1)

                cont += 1
                arquivoProgressBar.EditValue = cont

                ' DoEvents keeps the progress bar painting and also lets user input be processed
                ' during the loop.
                Application.DoEvents()

                ' Libera memória periodicamente
                If cont Mod 20 = 0 Then
                    ' Runs after every 20th employee, e.g. after 20, 40 and 60.
                    GC.Collect()
                End If
            Next

            ' With the status filter, only employees flagged VALOR ALTERADO are bound, in query
            ' order; otherwise every employee is bound, sorted by Codigo.
            If statusComboBox.Text = "VALOR ALTERADO" Then

                Me.logGridControl.DataSource = listGeral.Where(Function(x) x.Status = "VALOR ALTERADO").ToList
            Else
                Me.logGridControl.DataSource = listGeral.OrderBy(Function(x) x.Codigo).ToList

            End If

            ' DataSource is typed Object, so Count is resolved late-bound on the bound list.
            If logGridControl.DataSource.Count > 0 Then

                Me.imprimirButton.Enabled = True

                Me.Cursor = Cursors.Arrow
                consultarButton.Enabled = True
                Application.DoEvents()

            Else
                ' Cursor and button are restored in both branches, since the loop disabled them.
                MsgBox("Nenhum registro foi encontrado para essa Consulta!", MsgBoxStyle.Information)

                logGridView.RefreshData()

                Me.logGridControl.DataSource = Nothing
                Me.imprimirButton.Enabled = False
                Me.Cursor = Cursors.Arrow
                consultarButton.Enabled = True
                Application.DoEvents()

            End If
        Else
            ' Reached only when no filter was filled in.
            MsgBox("Nenhum registro foi encontrado para essa Consulta!", MsgBoxStyle.Information)

            logGridView.RefreshData()

            Me.logGridControl.DataSource = Nothing
            Me.imprimirButton.Enabled = False
            Me.Cursor = Cursors.Arrow
            consultarButton.Enabled = True
            Application.DoEvents()

        End If
    End Sub

    ''' <summary>
    ''' Prints listRelatorio through the Stimulsoft template; without a prior query the list is
    ''' empty.
    ''' </summary>
    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click

        Dim Report As New Stimulsoft.Report.StiReport
        Dim empresa As Firma = New FirmaBusiness().GetFirma()

        ' When the template is missing, restores the form and cursor, closes any open splash
        ' screen and leaves before touching the report.
        If Not File.Exists("C:\SyveLio\Folha_Net\relatorios\relatorio_Log.mrt") Then
            Me.Enabled = True
            Me.Cursor = Cursors.Arrow
            Application.DoEvents()
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
            Me.Enabled = True
            MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", vbCritical)
            Exit Sub

        End If

        ' Dicionário temporário para armazenar o status de cada funcionário
        Dim statusPorFuncionario As New Dictionary(Of String, String)

        ' Per-employee status is "OK" by default and is promoted by any row marked VALOR ALTERADO;
        ' e.g. rows OK, VALOR ALTERADO, OK for one code give VALOR ALTERADO to all three. The
        ' comparison here is exact, unlike the grid's ToUpper check.
        For Each relatorio In listRelatorio
            Dim codigo = relatorio.Codigo

            If Not statusPorFuncionario.ContainsKey(codigo) Then
                statusPorFuncionario(codigo) = "OK" ' Valor padrão, assumindo que não há alteração até encontrar um "VALOR ALTERADO"
            End If

            If relatorio.Status = "VALOR ALTERADO" Then
                statusPorFuncionario(codigo) = "VALOR ALTERADO" ' Atualiza para VALOR ALTERADO, sem necessidade de verificar todos os demais itens
            End If
        Next

        ' Atribui o status correto de cada funcionário no relatório
        For Each relatorio In listRelatorio
            ' Every code was added in the first pass, so this lookup always finds its key.
            relatorio.StatusFuncionario = statusPorFuncionario(relatorio.Codigo)
        Next

        ' Data is registered after Load; clearing Databases afterwards drops the template's own
        ' database definitions, so the report reads the objects registered here.
        Report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Log.mrt")

        Report.RegData("funcionario", listRelatorio)

        Application.DoEvents()

        Report.Dictionary.Databases.Clear()
        ' The template must define a variable named usuario.
        Report.Dictionary.Variables("usuario").Value = Business.Shared.Usuario

        Report.RegData("Firma", empresa)

        ' Compile has to come after the data and variable setup; Show then opens the preview.
        Report.Compile()
        Report.Show()


    End Sub

    ''' <summary>
    ''' Delete clears the combo selection; every other key passes through unchanged.
    ''' </summary>
    Private Sub tipoLogComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles tipoLogComboBox.KeyDown
        Select Case e.KeyCode

            Case Keys.Delete
                Me.tipoLogComboBox.SelectedIndex = -1

            Case Else
                Return

        End Select
    End Sub

    ''' <summary>
    ''' Delete clears the calculation type, which removes that condition from the next query.
    ''' </summary>
    Private Sub tipoCalculoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles tipoCalculoComboBox.KeyDown
        Select Case e.KeyCode

            Case Keys.Delete
                Me.tipoCalculoComboBox.SelectedIndex = -1

            Case Else
                Return

        End Select
    End Sub

    ''' <summary>
    ''' Delete clears the status filter, so the next query binds every employee.
    ''' </summary>
    Private Sub statusComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles statusComboBox.KeyDown
        Select Case e.KeyCode

            Case Keys.Delete
                Me.statusComboBox.SelectedIndex = -1

            Case Else
                Return

        End Select
    End Sub

    ''' <summary>
    ''' Delete clears the month, so queries and lookups fall back to Business.Shared.Mes.
    ''' </summary>
    Private Sub mesComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles mesComboBox.KeyDown
        Select Case e.KeyCode

            Case Keys.Delete
                Me.mesComboBox.SelectedIndex = -1

            Case Else
                Return

        End Select
    End Sub

    ''' <summary>
    ''' Delete clears the year, so queries and lookups fall back to Business.Shared.Ano.
    ''' </summary>
    Private Sub anoInicialComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles anoInicialComboBox.KeyDown
        Select Case e.KeyCode

            Case Keys.Delete
                Me.anoInicialComboBox.SelectedIndex = -1

            Case Else
                Return

        End Select
    End Sub

    ''' <summary>
    ''' Delete clears the item selection.
    ''' </summary>
    Private Sub itemComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles itemComboBox.KeyDown
        Select Case e.KeyCode

            Case Keys.Delete
                Me.itemComboBox.SelectedIndex = -1

            Case Else
                Return

        End Select
    End Sub

    ''' <summary>
    ''' Every text change looks up the employee name for the typed code, using the same year and
    ''' month fallbacks as the query.
    ''' </summary>
    Private Sub funcionarioTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioTextBox.TextChanged
        Dim ano As String
        Dim mes As String

        If (anoInicialComboBox.Text) = "" Then
            ano = Business.Shared.Ano
        Else
            ano = anoInicialComboBox.Text
        End If

        If (mesComboBox.Text) = "" Then
            mes = Business.Shared.Mes
        Else
            mes = Mid(mesComboBox.Text, 1, 2)
        End If

        descricaoTextBox.Text = New LogBusiness().GetNome(funcionarioTextBox.Text, ano, mes)

        ' An empty name clears the grid and the report rows and disables printing.
        If descricaoTextBox.Text = "" Then

            logGridView.RefreshData()

            logGridControl.DataSource = Nothing
            listRelatorio.Clear()

            imprimirButton.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Enter on an empty code opens the search dialog before checking the name.
    ''' </summary>
    Private Sub funcionarioTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcionarioTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then

            If Me.funcionarioTextBox.Text = "" Then

                ' The dialog is seeded with the effective year and month; its codigo is copied
                ' back whatever the dialog result, which fires TextChanged and the name lookup.
                Dim pesquisalogForm As New PesquisaLogForm

                If (anoInicialComboBox.Text) = "" Then
                    pesquisalogForm.Ano = Business.Shared.Ano
                Else
                    pesquisalogForm.Ano = anoInicialComboBox.Text
                End If

                If (mesComboBox.Text) = "" Then
                    pesquisalogForm.Mes = Business.Shared.Mes
                Else
                    pesquisalogForm.Mes = Mid(mesComboBox.Text, 1, 2)
                End If


                Dim libera As DialogResult = pesquisalogForm.ShowDialog
                funcionarioTextBox.Text = pesquisalogForm.codigo
                pesquisalogForm.Dispose()

            End If

            ' Once a name has resolved and nothing is loaded yet, focus jumps to the query button.
            If descricaoTextBox.Text <> "" Then

                If logGridControl.DataSource Is Nothing Then
                    Me.botoesToolStrip.Focus()
                    Me.consultarButton.Select()
                End If

            End If


        ElseIf e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            imprimirButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Only keys that SoNumeros accepts reach the employee code box.
    ''' </summary>
    Private Sub funcionarioTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioTextBox.KeyPress


        Dim n As Short = Asc(e.KeyChar)

        n = SoNumeros(n, "")
        If n = 0 Then e.Handled = True

    End Sub

    ''' <summary>
    ''' Colours only the Status cell, whereas DetailGridView_RowStyle colours the whole row.
    ''' </summary>
    Private Sub subDetalheView_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs)
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If e.Column.FieldName = "Status" AndAlso e.RowHandle >= 0 Then
            Dim statusTexto As String = view.GetRowCellValue(e.RowHandle, "Status")?.ToString().Trim().ToUpper()
            If statusTexto = "VALOR ALTERADO" Then
                e.Appearance.BackColor = Color.LightCoral
                e.Appearance.ForeColor = Color.White
            End If
        End If
    End Sub

    ''' <summary>
    ''' For master rows flagged VALOR ALTERADO, every cell gets a light goldenrod background;
    ''' RowCellStyle fires once per cell, so the status lookup repeats for each column.
    ''' </summary>
    Private Sub logGridView_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles logGridView.RowCellStyle
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If e.RowHandle >= 0 Then
            Dim statusTexto As String = view.GetRowCellValue(e.RowHandle, "Status")?.ToString().Trim().ToUpper()
            If statusTexto = "VALOR ALTERADO" Then
                e.Appearance.BackColor = Color.LightGoldenrodYellow
            End If
        End If
    End Sub

End Class

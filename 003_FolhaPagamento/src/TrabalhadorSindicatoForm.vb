' A form for one record key held in Codigo that lists, adds, overwrites and deletes union
' membership rows, each with a union number, a join date and an optional leave date. The grid is
' filled from TrabalhadorSindicatoBusiness.List(Codigo) on load and after every successful save or
' delete. Clicking a grid row copies its values into the text boxes, replaces Codigo and enables
' deletion; limpar undoes the field part. Saving validates the fields, asks the business layer
' whether the same union and join date already exist, then calls Update or Insert.
Imports DevExpress.XtraGrid.Views.Grid

Public Class TrabalhadorSindicatoForm

    ''' <summary>
    ''' Must hold the key before the form loads, because Load lists records by it; grid clicks can
    ''' later replace it.
    ''' </summary>
    Public Codigo As String

    Private trabalhador As New Business.TrabalhadorSindicato

    ''' <summary>
    ''' Returns True whenever any form of this type is open, including the instance it is called on
    ''' once that one is shown.
    ''' </summary>
    Function VerificaAbertura()

        If (From Forms In Application.OpenForms.OfType(Of TrabalhadorSindicatoForm)).Any = True Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub TrabalhadorSindicatoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary working area, e.g. a 1920x1040 area and an 800x600 form
        ' give (560, 220).
        Me.Location = New Point(((Screen.PrimaryScreen.WorkingArea.Width) - Me.Width) / 2, ((Screen.PrimaryScreen.WorkingArea.Height) - Me.Height) / 2)
        Me.Activate()
        Application.EnableVisualStyles()

        Call CarregaGrid()

    End Sub

    Private Sub pesquisaSindicatoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisaSindicatoButton.Click

        Dim form As New PesquisaSindicatoForm
        ' form.Codigo is copied only when the search is confirmed.
        Dim result As DialogResult = form.ShowDialog()

        If result = DialogResult.OK Then
            Me.sindicatoTextBox.Text = form.Codigo
        End If
        ' Forms shown with ShowDialog are not disposed when closed, so the dialog is disposed here
        ' after its Codigo is read.
        form.Dispose()

    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click

        ' An empty join date is taken to mean no record is loaded, since the join date forms part
        ' of the delete key with Codigo and the union number.
        If dataFiliacaoTextBox.Text = "" Then
            MsgBox("Selecione um registro para excluir", vbInformation)
            Exit Sub
        End If

        If MsgBox("Tem certeza que deseja excluir o sindicato: " & sindicatoTextBox.Text & " - " & descricaoSindicatoTextBox.Text & " - Data de filiação: " & dataFiliacaoTextBox.Text & "?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        End If

        Dim enviouExcluir As Boolean = False
        Dim negocio As New Business.TrabalhadorSindicatoBusiness

        enviouExcluir = negocio.Delete(Codigo, sindicatoTextBox.Text, dataFiliacaoTextBox.Text)

        If enviouExcluir = False Then
            MsgBox("Erro ao excluir registro!", vbCritical)
            Exit Sub
        Else
            limpar()
            Call CarregaGrid()
        End If

    End Sub

    ''' <summary>
    ''' Clearing sindicatoTextBox fires its TextChanged handler, which refreshes the description
    ''' through GetNome, so the description box is not cleared directly.
    ''' </summary>
    Public Sub limpar()

        sindicatoTextBox.Text = ""
        dataFiliacaoTextBox.Text = ""
        dataDesfiliacaoTextBox.Text = ""

        excluirButton.Enabled = False

    End Sub

    Private Sub incluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles incluirButton.Click

        If sindicatoTextBox.Text = "" Then
            MsgBox("Campo sindicato é obrigatório!", vbInformation)
            sindicatoTextBox.Focus()
            Exit Sub
        End If

        ' The description is filled only by the GetNome lookup, so an empty one means the typed
        ' union number found no name.
        If descricaoSindicatoTextBox.Text = "" Then
            MsgBox("Campo sindicato inválido!", vbInformation)
            descricaoSindicatoTextBox.Focus()
            Exit Sub
        End If

        If dataFiliacaoTextBox.Text = "" Then
            MsgBox("Data de filiação é obrigatório!", vbInformation)
            dataFiliacaoTextBox.Focus()
            Exit Sub
        End If

        ' The order check runs only when both boxes parse as dates, so an empty leave date skips
        ' it; join 10/05/2020 with leave 01/05/2020 is rejected.
        If (IsDate(dataFiliacaoTextBox.Text) And IsDate(dataDesfiliacaoTextBox.Text)) Then
            If CDate(dataDesfiliacaoTextBox.Text) < CDate(dataFiliacaoTextBox.Text) Then
                MsgBox("Data de desfiliação não pode ser menor que a data de filiação!", vbInformation)
                dataDesfiliacaoTextBox.Focus()
                Exit Sub
            End If
        End If

        ' The object is built before the duplicate check, so it already holds the new values if
        ' the user then declines the overwrite.
        trabalhador = AlimentaObjeto()

        Dim verificaTrabalhador As Integer
        Dim enviouHoraExtra As Boolean = False

        Dim negocio As New Business.TrabalhadorSindicatoBusiness

        verificaTrabalhador = negocio.VerificaTrabalhador(Codigo, sindicatoTextBox.Text, dataFiliacaoTextBox.Text)

        ' A count above zero means a row with this Codigo, union and join date exists, and
        ' confirming overwrites it with Update; otherwise a new row is inserted.
        If verificaTrabalhador > 0 Then
            If MsgBox("Já existe lançamento deste sindicato com mesma data de filiação para o funcionário. Se continuar os dados serão alterados. Deseja continuar?", vbQuestion + vbYesNo) = vbNo Then
                Exit Sub
            Else
                enviouHoraExtra = negocio.Update(trabalhador)
            End If
        Else
            enviouHoraExtra = negocio.Insert(trabalhador)
        End If

        If enviouHoraExtra = False Then
            MsgBox("Erro ao salvar!", vbCritical)
            Exit Sub
        Else
            Call limpar()
            Call CarregaGrid()
        End If


    End Sub

    Private Function AlimentaObjeto()

        Dim novoTrabalhador As New Business.TrabalhadorSindicato

        novoTrabalhador.Codigo = Codigo
        ' CInt and CDate depend on the keystroke filter and the LostFocus checks having kept these
        ' boxes to values that convert.
        novoTrabalhador.IDCADSINDICATO = CInt(sindicatoTextBox.Text)
        novoTrabalhador.DATAFILIACAO = CDate(dataFiliacaoTextBox.Text)
        If dataDesfiliacaoTextBox.Text <> "" Then
            novoTrabalhador.DATADESFILIACAO = CDate(dataDesfiliacaoTextBox.Text)
        Else
            novoTrabalhador.DATADESFILIACAO = Nothing
        End If

        Return novoTrabalhador

    End Function

    Private Sub voltarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles voltarButton.Click
        Me.Close()
    End Sub

    Public Sub CarregaGrid()

        ' Each reload binds the grid to a fresh List(Codigo) result from a new business object.
        Me.sindicalGridControl.DataSource = New Business.TrabalhadorSindicatoBusiness().List(Codigo)
        Me.sindicalGridControl.Refresh()

    End Sub

    Private Sub dataFiliacaoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataFiliacaoTextBox.TextChanged
        ' Both date boxes pass every text change to the shared TextBoxData helper.
        Call TextBoxData(sender)
    End Sub

    Private Sub dataFiliacaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataFiliacaoTextBox.KeyPress

        ' The key is passed to SoNumeros as a character code, and a zero result cancels the
        ' keystroke by setting Handled.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = CShort(SoNumeros(KeyAscii, ""))
        If KeyAscii = 0 Then

            e.Handled = True
        End If

    End Sub

    Private Sub dataFiliacaoTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataFiliacaoTextBox.LostFocus

        ' Non-empty text must both parse as a date and be exactly 10 characters, so 01/05/2020
        ' passes but 1/5/2020 is rejected, cleared and refocused.
        If Me.dataFiliacaoTextBox.Text <> "" And (Not (IsDate(dataFiliacaoTextBox.Text)) Or Not (dataFiliacaoTextBox.TextLength = 10)) Then

            MsgBox("Data Filiação Inválida!", vbCritical)
            dataFiliacaoTextBox.Text = ""
            dataFiliacaoTextBox.Focus()

        End If

    End Sub

    Private Sub dataDesfiliacaoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataDesfiliacaoTextBox.TextChanged
        Call TextBoxData(sender)
    End Sub

    Private Sub dataDesfiliacaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataDesfiliacaoTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = CShort(SoNumeros(KeyAscii, ""))
        If KeyAscii = 0 Then

            e.Handled = True
        End If

    End Sub

    Private Sub dataDesfiliacaoTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataDesfiliacaoTextBox.LostFocus

        ' Same rule as the join date: a parseable date of exactly 10 characters, or an empty box.
        If Me.dataDesfiliacaoTextBox.Text <> "" And (Not (IsDate(dataDesfiliacaoTextBox.Text)) Or Not (dataDesfiliacaoTextBox.TextLength = 10)) Then

            MsgBox("Data Desfiliação Inválida!", vbCritical)
            dataDesfiliacaoTextBox.Text = ""
            dataDesfiliacaoTextBox.Focus()


        End If

    End Sub

    Private Sub sindicatoTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sindicatoTextBox.TextChanged

        ' The lookup runs on every change, including ones made by the search dialogs, grid clicks
        ' and limpar.
        Me.descricaoSindicatoTextBox.Text = New Business.SindicatoBusiness().GetNome(Me.sindicatoTextBox.Text)

    End Sub

    Private Sub sindicatoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sindicatoTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then

            ' Enter opens the search only on an empty box; unlike the search button, the dialog's
            ' Codigo is copied whatever result it returns.
            If sindicatoTextBox.Text = "" Then

                Dim form As New PesquisaSindicatoForm
                Dim result As DialogResult = form.ShowDialog()

                Me.sindicatoTextBox.Text = form.Codigo
                form.Dispose()

            End If
        End If

    End Sub

    Private Sub sindicatoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles sindicatoTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = CShort(SoNumeros(KeyAscii, ""))
        If KeyAscii = 0 Then

            e.Handled = True

        End If

    End Sub

    Private Sub sindicalGridView_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles sindicalGridView.RowCellClick

        ' Codigo is replaced with the clicked row's value when it is numeric, and later saves,
        ' deletes and grid reloads all use whatever Codigo holds.
        Dim codigoLinha As Object = Me.sindicalGridView.GetFocusedRowCellValue("Codigo")

        ' A non-numeric or missing Codigo cell, such as on a row without data, clears the fields
        ' instead of loading them.
        If IsNumeric(codigoLinha) = True Then
            Codigo = codigoLinha
            Me.sindicatoTextBox.Text = Me.sindicalGridView.GetFocusedRowCellValue("IDCADSINDICATO")
            Me.dataFiliacaoTextBox.Text = Me.sindicalGridView.GetFocusedRowCellValue("DATAFILIACAO")
            Me.dataDesfiliacaoTextBox.Text = Me.sindicalGridView.GetFocusedRowCellValue("DATADESFILIACAO")

            ' Deletion is enabled only here, after a row has loaded the fields that form its key.
            Me.excluirButton.Enabled = True
        Else
            Me.limpar()
        End If

    End Sub

End Class

Imports Business

''' <summary>
''' General maintenance of the company's data: brings the item tables of one period in line with
''' another, fixes single items of the current period, and lists what is missing for the eSocial.
''' </summary>
Public Class ManutencaoGeralForm

    ''' <summary>
    ''' One item of the source period that is missing, or different, in a table of the destination.
    ''' </summary>
    Public Class Diferenca
        ''' <summary>
        ''' Tabela holds the key of the query that found the item: "Faltando" for an item absent
        ''' from the destination period, otherwise the name of the table where the destination row
        ''' differs. CorrigeDiferencas chooses its correction by this key.
        ''' </summary>
        Public Property Tabela As String
        ''' <summary>
        ''' Item is the item code as the business query returns it. The same code can show up under
        ''' several keys, with one Diferenca for each table.
        ''' </summary>
        Public Property Item As Integer
    End Class

    Private Sub ManutencaoGeralForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centers the form in the primary screen's working area. The division by two gives a
        ' Double, which VB converts to the Integer that Point takes.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()
        ' From the previous period to the current one.
        Dim anterior As Date = New Date(Ano, Mes, 1).AddMonths(-1)
        ' AddMonths crosses the year boundary. Month 1 of year N opens the form comparing month 12
        ' of year N-1 with month 1 of year N.
        anoDeTextBox.Text = anterior.Year
        mesDeTextBox.Text = anterior.Month
        anoParaTextBox.Text = Ano
        mesParaTextBox.Text = Mes
        consultaComboBox.SelectedIndex = 0
    End Sub

    Private Function PeriodoValido() As Boolean
        ' The four period boxes are checked in order. The first non-numeric box gets the focus and
        ' ends the validation, so only one message appears.
        For Each caixa In {anoDeTextBox, mesDeTextBox, anoParaTextBox, mesParaTextBox}
            If Not IsNumeric(caixa.Text) Then
                MsgBox("Campo competência obrigatorio em branco!", MsgBoxStyle.Information)
                caixa.Focus()
                Return False
            End If
        Next
        ' Only the months are range-checked; the years just have to be numeric. Or evaluates all
        ' four conversions, which is harmless because the loop above has already proved each box
        ' numeric.
        If CInt(mesDeTextBox.Text) < 1 Or CInt(mesDeTextBox.Text) > 12 Or CInt(mesParaTextBox.Text) < 1 Or CInt(mesParaTextBox.Text) > 12 Then
            MsgBox("Mês inválido!", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    Public Function ListaDiferencas() As List(Of Diferenca)
        Dim n As New ManutencaoGeralBusiness
        ' The boxes' text is converted implicitly to Integer, so a blank box raises a conversion
        ' error here. Both callers in this form run PeriodoValido first.
        Dim ad As Integer = anoDeTextBox.Text, md As Integer = mesDeTextBox.Text, ap As Integer = anoParaTextBox.Text, mp As Integer = mesParaTextBox.Text
        Dim lista As New List(Of Diferenca)
        ' Every query runs while the dictionary is built, before any row is added. Each query
        ' compares the source period (ad, md) with the destination period (ap, mp).
        Dim consultas As New Dictionary(Of String, List(Of Integer)) From {
            {"Faltando", n.FaltaItem(ad, md, ap, mp)}, {"AFPAI03", n.Diferente03(ad, md, ap, mp)}, {"AFPAI50", n.Diferente50(ad, md, ap, mp)},
            {"AFWAI08", n.DiferenteW08(ad, md, ap, mp)}, {"AFWAI09", n.DiferenteW09(ad, md, ap, mp)}, {"AFPAI36", n.Diferente36(ad, md, ap, mp)},
            {"ItemSubElemento", n.DiferenteItemSubElemento(ad, md, ap, mp)}}
        For Each consulta In consultas
            ' A query that returns Nothing adds no rows. Each code it returns becomes one
            ' Diferenca tagged with that query's key.
            If consulta.Value IsNot Nothing Then lista.AddRange(consulta.Value.Select(Function(i) New Diferenca With {.Tabela = consulta.Key, .Item = i}))
        Next
        Return lista
    End Function

    ''' <summary>
    ''' A missing item is copied with its linked rows; a different one is overwritten table by
    ''' table from the source period. Returns how many corrections failed.
    ''' </summary>
    Public Function CorrigeDiferencas(ByVal lista As List(Of Diferenca)) As Integer
        Dim n As New ManutencaoGeralBusiness
        ' Same period conversion as ListaDiferencas, so the same source and destination that
        ' produced the list are used to correct it.
        Dim ad As Integer = anoDeTextBox.Text, md As Integer = mesDeTextBox.Text, ap As Integer = anoParaTextBox.Text, mp As Integer = mesParaTextBox.Text
        Dim erros As Integer = 0
        ' Corrections run one at a time in list order. A failure does not stop the loop; only the
        ' number of failures reaches the caller.
        For Each d In lista
            Dim ok As Boolean
            ' The keys must match the ones ListaDiferencas builds. Any key not named here,
            ' "ItemSubElemento" included, falls through to the sub-element update.
            Select Case d.Tabela
                Case "Faltando" : ok = n.InsereItem(ad, md, ap, mp, d.Item)
                Case "AFPAI03" : ok = n.Update03(ad, md, ap, mp, d.Item)
                Case "AFPAI50" : ok = n.Update50(ad, md, ap, mp, d.Item)
                Case "AFWAI08" : ok = n.UpdateW08(ad, md, ap, mp, d.Item)
                Case "AFWAI09" : ok = n.UpdateW09(ad, md, ap, mp, d.Item)
                Case "AFPAI36" : ok = n.Update36(ad, md, ap, mp, d.Item)
                Case Else : ok = n.UpdateItemSubElemento(ad, md, ap, mp, d.Item)
            End Select
            If Not ok Then erros += 1
        Next
        Return erros
    End Function

    Private Sub consultarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles consultarButton.Click
        ' dados stays Nothing when the selected index is outside 0 to 3. The grid is then unbound
        ' and the label reads 0 records.
        Dim dados As IList = Nothing
        Select Case consultaComboBox.SelectedIndex
            Case 0
                ' Only option 0 compares two periods, so only it needs the period boxes validated.
                ' Options 1 to 3 never read them.
                If Not PeriodoValido() Then Exit Sub
                dados = ListaDiferencas()
            Case 1 : dados = (New ManutencaoGeralBusiness).ItensList
            Case 2 : dados = (New ManutencaoGeralBusiness).DadosFaltandoeSocial
            Case 3 : dados = (New ManutencaoGeralBusiness).BuscaFuncionariosSaude
        End Select
        consultaDataGridView.DataSource = dados
        situacaoLabel.Text = If(dados Is Nothing, 0, dados.Count) & " registro(s)"
    End Sub

    Private Sub corrigirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles corrigirButton.Click
        If Not PeriodoValido() Then Exit Sub
        ' The differences are recomputed at the moment of the click rather than taken from the
        ' grid. What gets corrected therefore matches the database now, not an earlier query.
        Dim lista = ListaDiferencas()
        If lista.Count = 0 Then
            MsgBox("Nenhuma diferença entre as competências!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The confirmation names the destination period, the only one the updates change.
        If MsgBox("Corrigir " & lista.Count & " diferença(s) em " & mesParaTextBox.Text & "/" & anoParaTextBox.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim erros = CorrigeDiferencas(lista)
        If erros = 0 Then
            MsgBox("Diferenças corrigidas!", MsgBoxStyle.Information)
        Else
            MsgBox("Erro ao corrigir " & erros & " diferença(s)!", MsgBoxStyle.Critical)
        End If
        ' Selecting option 0 and clicking Consultar reruns the comparison, so the grid shows
        ' whatever differences remain after the correction.
        consultaComboBox.SelectedIndex = 0
        consultarButton.PerformClick()
    End Sub

    ''' <summary>
    ''' The item chosen in the grid (Itens da competência) or typed in the Item box.
    ''' </summary>
    Private Function ItemSelecionado() As Integer
        ' A number typed in the Item box takes precedence over the grid. The grid is read only
        ' when its current row is bound to an Item, which depends on the query currently shown.
        If IsNumeric(itemTextBox.Text) Then Return CInt(itemTextBox.Text)
        If consultaDataGridView.CurrentRow IsNot Nothing AndAlso TypeOf consultaDataGridView.CurrentRow.DataBoundItem Is Item Then
            Return CType(consultaDataGridView.CurrentRow.DataBoundItem, Item).Codigo
        End If
        MsgBox("Campo Item obrigatorio em branco!", MsgBoxStyle.Information)
        itemTextBox.Focus()
        ' Zero signals that no item was chosen, and every caller exits on it. Item code 0 itself
        ' therefore cannot be chosen.
        Return 0
    End Function

    Private Sub item99Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles item99Button.Click
        Dim codigo = ItemSelecionado()
        If codigo = 0 Then Exit Sub
        ' A False result from the update is reported to the user as the item not being found.
        MsgBox(If((New ManutencaoGeralBusiness).ItemUpdate99(codigo), "Item " & codigo & " alterado para lançamento fixo e geral!", "Item " & codigo & " não encontrado!"), MsgBoxStyle.Information)
    End Sub

    Private Sub itemINSSButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemINSSButton.Click
        Dim codigo = ItemSelecionado()
        If codigo = 0 Then Exit Sub
        MsgBox(If((New ManutencaoGeralBusiness).ItemUpdateINSS(codigo), "Item " & codigo & " passa a incidir INSS!", "Item " & codigo & " não encontrado!"), MsgBoxStyle.Information)
    End Sub

    Private Sub lancamentoFixoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lancamentoFixoButton.Click
        ' Both an employee code and an item are required. When UpdateLancamentoFixo returns False,
        ' nothing is shown.
        If chapaTextBox.Text = "" Then
            MsgBox("Campo Funcionário obrigatorio em branco!", MsgBoxStyle.Information)
            chapaTextBox.Focus()
            Exit Sub
        End If
        Dim codigo = ItemSelecionado()
        If codigo = 0 Then Exit Sub
        If (New ManutencaoGeralBusiness).UpdateLancamentoFixo(chapaTextBox.Text, codigo) Then
            MsgBox("Lançamento do item " & codigo & " passa a ser fixo!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub Numero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles anoDeTextBox.KeyPress, mesDeTextBox.KeyPress, anoParaTextBox.KeyPress, mesParaTextBox.KeyPress, chapaTextBox.KeyPress, itemTextBox.KeyPress
        ' Keys that SoNumeros turns into 0 are swallowed, so these boxes accept only what it lets
        ' through.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Campo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles anoDeTextBox.KeyDown, mesDeTextBox.KeyDown, anoParaTextBox.KeyDown, mesParaTextBox.KeyDown, consultaComboBox.KeyDown, chapaTextBox.KeyDown, itemTextBox.KeyDown
        ' Enter moves the focus to the next tab stop after the sender, wrapping around after the
        ' last one.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Public Function VerificaAbertura()
        ' Returns True when any instance of this form is open, including the one it is called on.
        If Application.OpenForms.OfType(Of ManutencaoGeralForm).Any Then
            Return True
        End If
        Return False
    End Function
End Class

Imports Business

''' <summary>
''' The two maintenance runs over the year chosen: the items' eSocial incidences month by month,
''' and the link of each income-tax dependant to the tax bases of the calculation type chosen.
''' </summary>
Partial Public Class ManutencaoEsocialForm

    ''' <summary>Months of the chosen year up to the logged one (the whole year for a past year, none for a later one).</summary>
    Private Function UltimoMes(ano As Integer) As Integer
        Return If(ano < Business.[Shared].Ano, 12, If(ano = Business.[Shared].Ano, Business.[Shared].Mes, 0))
    End Function

    Private Sub manutencaoButton_Click(sender As Object, e As EventArgs) Handles manutencaoButton.Click
        If anoComboBox.SelectedIndex = -1 Then
            MsgBox("Favor selecionar o ano para manutenção!", MsgBoxStyle.Information)
            anoComboBox.Focus()
            Exit Sub
        End If
        Dim ano As Integer = CInt(anoComboBox.Text)
        Cursor = Cursors.WaitCursor
        manutencaoButton.Enabled = False
        ' A month that fails (no calculation, an item without nature) stops the run; its report
        ' has already been shown.
        For mes As Integer = 1 To UltimoMes(ano)
            TextoLabel.Text = "Manutenção dos itens do e-Social: " & mes & "/" & ano
            Application.DoEvents()
            If Not ItemESocial_Alimenta(0, ano, mes) Then
                Cursor = Cursors.Default
                manutencaoButton.Enabled = True
                TextoLabel.Text = "Manutenção interrompida em " & mes & "/" & ano
                Exit Sub
            End If
        Next
        Cursor = Cursors.Default
        manutencaoButton.Enabled = True
        TextoLabel.Text = "Manutenção concluída!"
        MsgBox("Manutenção concluída!", MsgBoxStyle.Information)
    End Sub

    Private Sub manutencaoDependenteButton_Click(sender As Object, e As EventArgs) Handles manutencaoDependenteButton.Click
        If anoComboBox.SelectedIndex = -1 Or tipoCalculoComboBox.SelectedIndex = -1 Then
            MsgBox("Favor selecionar o ano e o tipo de cálculo para manutenção!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim ano As Integer = CInt(anoComboBox.Text)
        ' Folha Mensal, 13º Salário and Rescisão take their calculation types.
        Dim tipos As Integer() = {({10, 11, 12}), ({20, 21, 22}), ({30, 31})}(tipoCalculoComboBox.SelectedIndex)
        Dim incluidos As Integer = 0
        Cursor = Cursors.WaitCursor
        manutencaoDependenteButton.Enabled = False
        For mes As Integer = 1 To UltimoMes(ano)
            TextoLabel.Text = "Manutenção dos dependentes: " & mes & "/" & ano
            Application.DoEvents()
            For Each IDTipoCalculo In tipos
                IdMovimento = New MovimentoBusiness().GetIdMovimentoManutencao(IDTipoCalculo, ano, mes)
                If IdMovimento = 0 Then Continue For
                Dim bases = New BasesItemBusiness().VerificaIdBasesItemIRManutencao(IdMovimento, ano, mes)
                If bases Is Nothing Then Continue For
                For Each base In bases
                    ' The row's dependant deduction is shared by the employee's IR dependants ("S" or "P").
                    Dim calculo = New BasesItemBusiness().VerificaBasesItemCalculoIRRF(base.Codigo, IdMovimento, base.Item, ano, mes)
                    Dim dependentes = New DependenteBusiness().VerificaDependenteListManutencao(base.Codigo, ano, mes)
                    If calculo Is Nothing OrElse calculo.Count = 0 OrElse dependentes Is Nothing Then Continue For
                    dependentes = dependentes.Where(Function(d) d.IMPOSTORENDA IsNot Nothing AndAlso (d.IMPOSTORENDA.Trim.ToUpper = "S" Or d.IMPOSTORENDA.Trim.ToUpper = "P")).ToList
                    If dependentes.Count = 0 Then Continue For
                    Dim valor As Decimal = calculo(0).DeducaoDependente / dependentes.Count
                    For Each dependente In dependentes
                        If New BasesItemBusiness().VerificaBasesItemIRDependente(base.Id, dependente.Id) = 0 Then
                            If New BasesItemBusiness().InserirBasesItemIRDependente(base.Id, dependente.Id, valor) Then incluidos += 1
                        End If
                    Next
                Next
            Next
        Next
        Cursor = Cursors.Default
        manutencaoDependenteButton.Enabled = True
        TextoLabel.Text = "Manutenção dos dependentes concluída!"
        MsgBox("Manutenção dos dependentes concluída! Vínculos incluídos: " & incluidos, MsgBoxStyle.Information)
    End Sub

End Class

Imports Business

''' <summary>
''' Printing of the INSS/RPPS screen: the contributions of the period's calculation types chosen,
''' for the regime, employees, sections, bonds and activity asked, in the order asked, as the
''' contributions report or the collection guide.
''' </summary>
Partial Class FPPE96

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim mensal, decimo, decimoMensal As Boolean
        ' Only ticked items count, and several types can be ticked at once, each setting its own
        ' flag.
        For Each item In tipoCalculoCheckedListBoxControl.CheckedItems
            ' "ID - Descricao": 10 to 13 and 40 are monthly, 30 and 31 termination (both on VALORES),
            ' 20 to 22 the 13th salary and 99 the 13th paid with the month.
            Select Case Val(Split(item.ToString(), "-")(0))
                Case 10, 11, 12, 13, 40, 30, 31 : mensal = True
                Case 20, 21, 22 : decimo = True
                Case 99 : decimoMensal = True
            End Select
        Next
        ' IDs that match no Case set no flag, so ticking only such items counts as no selection.
        If Not (mensal Or decimo Or decimoMensal) Then
            MsgBox("É necessário selecionar um tipo de calculo.", MsgBoxStyle.Information)
            tipoCalculoCheckedListBoxControl.Focus()
            Exit Sub
        End If
        If FederalCheckBox.CheckState = CheckState.Unchecked And PropriaCheckBox.CheckState = CheckState.Unchecked Then
            MsgBox("Selecione a Previdência (INSS ou RPPS).", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A blank final code means no upper bound. Val compares the codes as numbers, so 9 is
        ' below 10.
        If Val(funcionarioFinalTextBox.Text) < Val(funcionarioInicialTextBox.Text) And funcionarioFinalTextBox.Text <> "" Then
            MsgBox("Funcionário final deve ser maior que o funcionário inicial", MsgBoxStyle.Information)
            funcionarioFinalTextBox.Focus()
            Exit Sub
        End If

        Dim Sql As String = "V.CODEMP = " & [Shared].Empresa & " AND V.CODFIRMA = " & [Shared].Firma & " AND V.ANO = " & [Shared].Ano & " AND V.MES = " & [Shared].Mes
        ' When both boxes are ticked the states are equal and no TIPOPREV filter is added, so both
        ' regimes print. Both unticked was already rejected above.
        If FederalCheckBox.CheckState <> PropriaCheckBox.CheckState Then
            Sql &= " AND V.TIPOPREV = " & If(FederalCheckBox.Checked, CInt(TipoPrevidencia.Federal), CInt(TipoPrevidencia.Propria))
        End If
        ' Each blank bound is left out of the condition, leaving that end of the range open.
        If funcionarioInicialTextBox.Text <> "" Then Sql &= " AND V.CHAPA >= " & Val(funcionarioInicialTextBox.Text)
        If funcionarioFinalTextBox.Text <> "" Then Sql &= " AND V.CHAPA <= " & Val(funcionarioFinalTextBox.Text)
        If SecaoCheckBox.Checked And SecaoSelecionarRadioButton.Checked Then
            If secaoInicialTextBox.Text <> "" Then Sql &= " AND V.SECAO >= " & Val(secaoInicialTextBox.Text)
            If secaoFinalTextBox.Text <> "" Then Sql &= " AND V.SECAO <= " & Val(secaoFinalTextBox.Text)
        End If
        ' Blank boxes are dropped and the rest are normalised with Val, e.g. " 010" becomes "10".
        Dim vinculos = {Vinculo1TextBox, Vinculo2TextBox, Vinculo3TextBox, Vinculo4TextBox, Vinculo5TextBox, Vinculo6TextBox}.Where(Function(t) t.Text.Trim <> "").Select(Function(t) CStr(Val(t.Text))).ToList
        ' With Selecionar chosen but every box blank, no bond filter is added.
        If VinculoSelecionarRadioButton.Checked And vinculos.Count > 0 Then Sql &= " AND A7.VINCRAIS IN (" & String.Join(", ", vinculos) & ")"
        ' Activity: 0 active, 1 dismissed, 2 on leave; none ticked means all.
        Dim atividades As New List(Of String)
        If AtivoCheckBox.Checked Then atividades.Add("0")
        If DemitidoCheckBox.Checked Then atividades.Add("1")
        If AfastadoCheckBox.Checked Then atividades.Add("2")
        If atividades.Count > 0 Then Sql &= " AND A7.ATIVID IN (" & String.Join(", ", atividades) & ")"

        Cursor = Cursors.WaitCursor
        ' Starting a fresh list on each click stops rows from an earlier print from adding up.
        ContarTodos = New List(Of Valores)
        If mensal Then Juntar(New ValoresBusiness().VerificaTodosFuncionario(Sql), "Folha Mensal")
        If decimo Then Juntar(New ValoresBusiness().VerificaTodosFuncionario13(Sql), "13º Salário")
        ' Only rows with BasePrev13 above zero are taken, the same condition AlimentaTipocalculo
        ' counts before it offers entry 99.
        If decimoMensal Then Juntar(New ValoresBusiness().VerificaTodosFuncionario13Mensal(Sql & " AND V.BASEPREV13 > 0"), "13º Folha Mensal")
        ' The four selection steps run only after every chosen type has been added to ContarTodos.
        SelecaoSecoes()
        SelecaoFuncoes()
        SelecaoLocalTrabalho()
        SelecaoEspecialidade()
        Cursor = Cursors.Default

        ' The cursor is already restored, so an empty result only shows the message.
        If ContarTodos.Count = 0 Then
            MsgBox("Não foram encontrados registros para impressão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' When neither alphabetical nor value order is chosen, rows sort by employee code. Value
        ' order puts the largest first.
        If alfabeticaRadioButton.Checked Then
            ContarTodos = ContarTodos.OrderBy(Function(x) x.Nome).ToList
        ElseIf valorRadioButton.Checked Then
            ContarTodos = ContarTodos.OrderByDescending(Function(x) x.ValorFuncional).ToList
        Else
            ContarTodos = ContarTodos.OrderBy(Function(x) x.Codigo).ToList
        End If

        Dim report As New Stimulsoft.Report.StiReport
        ' Both templates get the same data; the Guias choice only picks which one is loaded.
        report.Load(If(GuiasRadioButton.Checked, "C:\SyveLio\Folha_Net\relatorios\GuiaPrevidencia.mrt", "C:\SyveLio\Folha_Net\relatorios\RelatorioPrevidencia.mrt"))
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.Dictionary.Variables("competencia").Value = Utils.BuscaMes([Shared].Mes) & "/" & [Shared].Ano
        report.Dictionary.Variables("deducaoSalarioFamilia").Value = Deducao_SalarioFamilia()
        report.RegData("firma", New FirmaBusiness().GetFirma())
        report.RegData("valores", ContarTodos)
        report.Compile()
        report.Show()
    End Sub

    ''' <summary>Adds one calculation type's rows to ContarTodos, named for the report.</summary>
    Private Sub Juntar(lista As List(Of Valores), descricao As String)
        ' A Nothing result from one query is skipped, so the other chosen types still print.
        If lista Is Nothing Then Exit Sub
        For Each item In lista
            ' Each row is labelled with its type, so one employee's rows from different types stay
            ' distinct in the report.
            item.DescTipoCalc = descricao
        Next
        ContarTodos.AddRange(lista)
    End Sub

End Class

' Fills the month and calculation-type combos of this form and loads one employee's data once a
' code is chosen or typed. The month combo is rebuilt from MovimentoBusiness, either for the
' default period or for a given year with the previously chosen month reselected. The type combo
' is then filled for the chosen year and month. Every reader takes only the first two characters
' of a combo value or text, so both lists start each entry with a two-digit code. The type code
' sets TipoCalc ("M", "D" or "REC"), which picks the update routine in BuscaNome and is passed to
' the employee search form along with year and month.
Imports Business

Partial Public Class ConsultaCalculoForm
    Inherits System.Windows.Forms.Form

#Region "Atributos"

#End Region

#Region "Properties"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Builds the month combo when VerificaMes reports more than zero. Below 12, each returned
    ''' value is the month number itself and is zero-padded, e.g. "3" becomes "03 - " plus
    ''' MonthName(3) in proper case. From 12 up, the number shown is the list position plus one,
    ''' while the name still comes from the value at that position.
    ''' </summary>
    Function alimentacompetencia()

        verifica = New MovimentoBusiness().VerificaMes
        If verifica > 0 Then
            Dim get_Mes As New List(Of String)
            get_Mes = New MovimentoBusiness().VerificaMesquantidade

            Dim mes_Corrigido As New List(Of String)
            mes_Corrigido.Clear()
            Dim dataTableMes As DataTable
            Dim dataSetMes As DataSet
            'B. Set tables own variables

            If verifica < 12 Then
                For Each Texto As String In get_Mes
                    ' Texto < 10 compares the string as a number through VB's implicit conversion,
                    ' so "9" gets a leading zero and "10" does not.
                    If Texto < 10 Then
                        mes_Corrigido.Add("0" & Convert.ToString(Texto) & " - " & StrConv(MonthName(Texto), VbStrConv.ProperCase))
                    Else
                        mes_Corrigido.Add(Convert.ToString(Texto) & " - " & StrConv(MonthName(Texto), VbStrConv.ProperCase))
                    End If
                Next
            Else
                ' Index 0 to 8 gives "01" to "09", index 9 and up gives "10" and on; the prefix
                ' follows position, so it equals the month only when get_Mes(item) is item + 1.
                For item As Integer = 0 To get_Mes.Count - 1
                    If item < 9 Then
                        mes_Corrigido.Add("0" & Convert.ToString(item + 1) & " - " & StrConv(MonthName(get_Mes(item)), VbStrConv.ProperCase))
                    Else
                        mes_Corrigido.Add(Convert.ToString(item + 1) & " - " & StrConv(MonthName(get_Mes(item)), VbStrConv.ProperCase))
                    End If
                Next

            End If

            'dataTable

            dataTableMes = New DataTable

            dataTableMes.Columns.Add("id", GetType(String))
            dataTableMes.Columns.Add("descricao", GetType(String))

            ' Below 12 the id is the whole entry text; from 12 up it is just the two-digit prefix.
            ' Readers use Mid(SelectedValue, 1, 2), which yields the same two digits in both
            ' cases.
            If verifica < 12 Then
                For Each value As String In mes_Corrigido
                    dataTableMes.Rows.Add(value, value)
                Next
            Else
                Dim id As String
                For Each value As String In mes_Corrigido
                    id = Mid(value, 1, 2)
                    dataTableMes.Rows.Add(id, value)
                Next
            End If

            'dataSet

            dataSetMes = New DataSet
            dataSetMes.Tables.Add(dataTableMes)

            'comboBox

            If mes_Corrigido IsNot Nothing Then
                mesComboBox.DataSource = dataSetMes.Tables(0).DefaultView
                mesComboBox.DisplayMember = "descricao"
                mesComboBox.ValueMember = "id"
            End If
        End If



    End Function

    ''' <summary>
    ''' Rebuilds the month combo for the year ano and tries to keep the month chosen before. Nothing
    ''' happens while the combo text is empty. The list is built exactly as in alimentacompetencia,
    ''' but from the Atualiza lookups that take the year.
    ''' </summary>
    Function alimentacompetenciaAtualizada(ano)
        If mesComboBox.Text <> "" Then

            ' Captured before the rebind, because assigning a new DataSource replaces the current
            ' selection.
            Dim keyPeriodoMesValue = Mid(mesComboBox.SelectedValue, 1, 2)

            verifica = New MovimentoBusiness().VerificaMesAtualiza(ano)

            If verifica > 0 Then
                Dim get_Mes As New List(Of String)
                get_Mes = New MovimentoBusiness().VerificaMesquantidadeAtualiza(ano)

                Dim mes_Corrigido As New List(Of String)
                mes_Corrigido.Clear()
                Dim dataTableMes As DataTable
                Dim dataSetMes As DataSet
                'B. Set tables own variables

                If verifica < 12 Then
                    For Each Texto As String In get_Mes
                        If Texto < 10 Then
                            mes_Corrigido.Add("0" & Convert.ToString(Texto) & " - " & StrConv(MonthName(Texto), VbStrConv.ProperCase))
                        Else
                            mes_Corrigido.Add(Convert.ToString(Texto) & " - " & StrConv(MonthName(Texto), VbStrConv.ProperCase))
                        End If
                    Next
                Else
                    For item As Integer = 0 To get_Mes.Count - 1
                        If item < 9 Then
                            mes_Corrigido.Add("0" & Convert.ToString(item + 1) & " - " & StrConv(MonthName(get_Mes(item)), VbStrConv.ProperCase))
                        Else
                            mes_Corrigido.Add(Convert.ToString(item + 1) & " - " & StrConv(MonthName(get_Mes(item)), VbStrConv.ProperCase))
                        End If
                    Next

                End If

                'dataTable

                dataTableMes = New DataTable

                dataTableMes.Columns.Add("id", GetType(String))
                dataTableMes.Columns.Add("descricao", GetType(String))

                If verifica < 12 Then
                    For Each value As String In mes_Corrigido
                        dataTableMes.Rows.Add(value, value)
                    Next
                Else
                    Dim id As String
                    For Each value As String In mes_Corrigido
                        id = Mid(value, 1, 2)
                        dataTableMes.Rows.Add(id, value)
                    Next
                End If

                'dataSet

                dataSetMes = New DataSet
                dataSetMes.Tables.Add(dataTableMes)

                'comboBox

                If mes_Corrigido IsNot Nothing Then
                    mesComboBox.DataSource = dataSetMes.Tables(0).DefaultView
                    mesComboBox.DisplayMember = "descricao"
                    mesComboBox.ValueMember = "id"
                End If

                ' Below 12 the ids are full entry texts, so the old month is found by stepping
                ' SelectedIndex through each item and comparing two-character prefixes; each step
                ' raises the combo's selection events. If nothing matches, the loop ends with the
                ' last item selected.
                If verifica < 12 Then
                    Dim tr As Integer = mesComboBox.Items.Count
                    For i As Integer = 0 To tr - 1
                        mesComboBox.SelectedIndex = i
                        If keyPeriodoMesValue = Mid(mesComboBox.Text, 1, 2) Then
                            Exit For
                        End If
                    Next
                Else
                    'Verificando se realmente tem rows
                    If dataSetMes.Tables(0).Rows.Count > 0 Then

                        Dim tr As Integer = dataSetMes.Tables(0).Rows.Count

                        ' From 12 up the ids are the prefixes, so the value is set directly. With
                        ' 12 rows and key "05", CInt gives 5, 12 >= 5, and the row with id "05" is
                        ' selected; a key above the row count keeps whatever the rebind selected.
                        If tr >= CInt(keyPeriodoMesValue) Then
                            mesComboBox.SelectedValue = keyPeriodoMesValue
                        End If

                    End If
                End If

            End If

        End If
    End Function

    ''' <summary>
    ''' Fills the calculation type combo for the chosen year and month. A nonzero IDTipoCal limits
    ''' the lookup to that type. Any exception is reported to the user and leaves the combo as it was.
    ''' </summary>
    Private Sub AlimentaTipocalculo()
        Try
            codigoTextBox.Clear()
            Ano = exercicioComboBox.Text
            ' Only the two-digit month prefix is passed on, whichever id form the month combo
            ' holds.
            Mes = Mid(mesComboBox.SelectedValue, 1, 2)

            If IDTipoCal <> 0 Then
                ExisteIDTipoCal = New MovimentoBusiness().VerificaMovimento(IDTipoCal)
            Else
                ExisteIDTipoCal = New MovimentoBusiness().VerificaMovimentoID
            End If
            If ExisteIDTipoCal > 0 Then
                Dim get_Tipo_Calculo

                If IDTipoCal <> 0 Then
                    get_Tipo_Calculo = New MovimentoBusiness().VerificaTipoCalculoID(Ano, Mes, IDTipoCal)
                Else
                    get_Tipo_Calculo = New MovimentoBusiness().VerificaTipoCalculo(Ano, Mes)
                End If

                Dim mes_Corrigido As New List(Of String)
                mes_Corrigido.Clear()

                ' Each entry reads "IdTipoCalculo - Descricao (Id)", e.g. type 10, description X,
                ' Id 7 gives "10 - X (7)".
                For Each objeto In get_Tipo_Calculo
                    mes_Corrigido.Add(objeto.IdTipoCalculo & " - " & objeto.Descricao & " (" & objeto.Id & ")")
                Next

                Dim dataTableMes As DataTable
                Dim dataSetMes As DataSet

                dataTableMes = New DataTable

                dataTableMes.Columns.Add("id", GetType(String))
                dataTableMes.Columns.Add("descricao", GetType(String))

                For Each value As String In mes_Corrigido
                    ' The id is the first two characters, matching the Mid(text, 1, 2) lookups the
                    ' handlers below use to derive TipoCalc.
                    Dim id = Mid(value, 1, 2)
                    dataTableMes.Rows.Add(id, value)
                Next


                dataSetMes = New DataSet
                dataSetMes.Tables.Add(dataTableMes)
                If get_Tipo_Calculo IsNot Nothing Then
                    tipoCalculoComboBox.DataSource = dataSetMes.Tables(0).DefaultView
                    tipoCalculoComboBox.DisplayMember = "descricao"
                    tipoCalculoComboBox.ValueMember = "id"

                End If

            End If

        Catch ex As Exception
            MsgBox("Erro ao carregar Tipo de Calculo: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the employee search for the selected year, month and movement, then loads the chosen
    ''' employee. The movement value is split on "-" and only its first part goes to Movto, so a
    ''' value such as "7-x" passes "7".
    ''' </summary>
    Private Sub consularButton_Click(
        sender As Object,
        e As EventArgs
    ) Handles consularButton.Click

        Dim Campo1 = exercicioComboBox.Text
        Dim Campo2 = Mid(mesComboBox.SelectedValue, 1, 2)

        Dim Campo3 = movimentoComboBox.SelectedValue
        Dim Array() As String

        Array = Split(Campo3, "-")


        Dim j As New PesquisaFuncionarioForm

        j.TipoCalc = TipoCalc
        j.Ano = Campo1
        j.Mes = Campo2


        j.Movto = Array(0)

        Dim dr As DialogResult = j.ShowDialog()


        ' A Nothing codigo leaves the current employee in place. Assigning the code raises
        ' TextChanged, which already refreshes the name and clears the grid; an empty code then
        ' clears the form, any other loads it through BuscaNome.
        If j.codigo IsNot Nothing Then

            codigoTextBox.Text = j.codigo
            descricaoTextBox.Text = New FuncionarioBusiness().GetNome(codigoTextBox.Text)
            If codigoTextBox.Text = "" Then
                Limpar()
            Else
                BuscaNome()
            End If

        End If
        ' The search form is shown modally and disposed only after its codigo has been read.
        j.Dispose()
    End Sub

    Private Sub tipoCalculoComboBox_SelectedIndexChanged(
        sender As Object,
        e As EventArgs
    ) Handles tipoCalculoComboBox.SelectedIndexChanged
        ' Clearing the code raises TextChanged, which runs Limpar, so a type change drops the
        ' loaded employee.
        codigoTextBox.Clear()
        codigoTextBox.Focus()

        ' Only when auxi is 4 is the code read from the combo text; otherwise the IDTipoCalculo
        ' already held is mapped and auxi goes up by one, so from a lower start the combo text
        ' takes over after enough changes.
        If auxi = 4 Then
            IDTipoCalculo = Mid(tipoCalculoComboBox.Text, 1, 2)

            ' Mapping shared with the handlers below: 10 to 13 and 40 give "M", 20 to 22 give "D",
            ' 30 and 31 give "REC"; any other code leaves TipoCalc at its previous value.
            If (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 10) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 11) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 12) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 13) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 40) Then
                TipoCalc = "M"
            ElseIf (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 20) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 21) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 22) Then
                TipoCalc = "D"
            ElseIf (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 30) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 31) Then
                TipoCalc = "REC"
            Else

            End If
        Else

            If (IDTipoCalculo = 10) Or (IDTipoCalculo = 11) Or (IDTipoCalculo = 12) Or (IDTipoCalculo = 13) Or (IDTipoCalculo = 40) Then
                TipoCalc = "M"
            ElseIf (IDTipoCalculo = 20) Or (IDTipoCalculo = 21) Or (IDTipoCalculo = 22) Then
                TipoCalc = "D"
            ElseIf (IDTipoCalculo = 30) Or (IDTipoCalculo = 31) Then
                TipoCalc = "REC"
            Else

            End If
            auxi += 1
        End If

    End Sub

    Private Sub codigoTextBox_KeyDown(
        sender As Object,
        e As KeyEventArgs
    ) Handles codigoTextBox.KeyDown

        ' Enter with an empty code opens the employee search for the chosen year, month and type;
        ' Enter with a code loads that employee directly.
        If e.KeyCode = Keys.Enter Then
            If codigoTextBox.Text = "" Then

                Ano = exercicioComboBox.Text
                Mes = Mid(mesComboBox.SelectedValue, 1, 2)

                ' A type must be chosen first because TipoCalc comes from its text; without one
                ' the search is not opened.
                If tipoCalculoComboBox.SelectedIndex = -1 Then
                    MsgBox("Selecione Tipo de Calculo!", MsgBoxStyle.Information)
                    Exit Sub
                Else
                    IDTipoCalculo = Mid(tipoCalculoComboBox.Text, 1, 2)

                    If (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 10) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 11) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 12) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 13) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 40) Then
                        TipoCalc = "M"
                    ElseIf (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 20) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 21) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 22) Then
                        TipoCalc = "D"
                    ElseIf (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 30) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 31) Then
                        TipoCalc = "REC"
                    Else

                    End If
                End If

                ' Unlike the search button, no Movto is passed here.
                Dim j As New PesquisaFuncionarioForm

                j.TipoCalc = TipoCalc
                j.Ano = Ano
                j.Mes = Mes

                Dim dr As DialogResult = j.ShowDialog()

                ' codigo is written back as returned; a Nothing result leaves the box empty, which
                ' TextChanged turns into Limpar, and BuscaNome runs only for a non-empty code.
                codigoTextBox.Text = j.codigo
                j.Dispose()

                If codigoTextBox.Text <> "" Then
                    BuscaNome()
                End If
            Else
                BuscaNome()
            End If
        End If

        If e.KeyCode = Keys.Enter Then

        End If

    End Sub

    Private Sub codigoTextBox_KeyPress(
        sender As Object,
        e As KeyPressEventArgs
    ) Handles codigoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' A result of 0 from SoNumeros means the key is rejected; marking the event handled keeps
        ' that character out of the box.
        KeyAscii = Utils.SoNumeros(KeyAscii, "")

        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub codigoTextBox_TextChanged(
        sender As Object,
        e As EventArgs
    ) Handles codigoTextBox.TextChanged
        ' Runs on every keystroke and each assignment by code: the name is looked up again and the
        ' grid emptied, so earlier results do not stay beside a changed code.
        descricaoTextBox.Text = New FuncionarioBusiness().GetNome(codigoTextBox.Text)
        consultaGridControl.DataSource = Nothing
        If codigoTextBox.Text = "" Then
            consultaGridControl.DataSource = Nothing
            Limpar()
        End If
    End Sub

    ''' <summary>
    ''' Loads the employee in codigoTextBox: reruns the update routine for the current type, then
    ''' fills service time, the employee record, leave and warning lists and the Covid-period label.
    ''' Any exception, including CDbl on a non-numeric or empty type prefix, is shown in a message
    ''' box, and steps already done stay applied.
    ''' </summary>
    Function BuscaNome()

        Try

            IDTipoCalculo = Mid(tipoCalculoComboBox.Text, 1, 2)

            If (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 10) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 11) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 12) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 13) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 40) Then
                TipoCalc = "M"
            ElseIf (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 20) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 21) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 22) Then
                TipoCalc = "D"
            ElseIf (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 30) Or (CDbl(Mid(tipoCalculoComboBox.Text, 1, 2)) = 31) Then
                TipoCalc = "REC"
            Else

            End If

            ' At most one of ATUALIZA, ATUALIZA_REC or ATUALIZA_13 runs per call; an unmapped code
            ' keeps the previous TipoCalc and so reruns the previous routine.
            If TipoCalc = "M" Then
                ATUALIZA()
            End If
            If TipoCalc = "REC" Then
                ATUALIZA_REC()
            End If
            If TipoCalc = "D" Then
                ATUALIZA_13()
            End If

            ' This local auxi is a string and hides the form's auxi counter, which stays unchanged
            ' here.
            Dim auxi As String = TempoServico(codigoTextBox.Text)

            tempoServicoLabel.Text = "Tempo de Contribuição: " & auxi

            funcionario = New FuncionarioBusiness().GetFuncionario(codigoTextBox.Text)
            ' funcionarioList always holds exactly one element, which is Nothing when no employee
            ' matches.
            funcionarioList = New List(Of Funcionario) From {funcionario}

            ' Empty lists replace the old ones when no employee is found, so the previous
            ' employee's leave and warnings are not kept.
            If (funcionario IsNot Nothing) Then
                afastamentoList = New AfastamentoBusiness().List(funcionario.Codigo)
                advertenciasList = New AdvertenciasBusiness().List(funcionario.Codigo)

            Else
                afastamentoList = New List(Of Afastamento)
                advertenciasList = New List(Of Advertencias)

            End If

            ' When no employee is found, the Covid label is left without a value.
            If funcionario IsNot Nothing Then
                Dim tempo = Tempo_ServicoCovid(funcionario, funcionario.DataAdmissao, "")
                tempoServicoCovidLabel.Text = "Tempo Serviço período Covid19 : " & tempo
            Else
                tempoServicoCovidLabel.Text = "Tempo Serviço período Covid19 : "
            End If
        Catch ex As Exception
            MsgBox("Erro ao buscar funcionário: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Function


#End Region

End Class

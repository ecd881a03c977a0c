Imports System.Windows
Imports Business
Public Class ExclusaoCalculoForm
#Region "Variáveis Básicas"

#End Region

#Region "Metodos de Oferta do Objeto"
    ''' <summary>
    ''' Set by the caller before showing the form. UserGrupo feeds the access lookups in
    ''' controluserformcontrol. A nonzero IDTipoCal limits the combo to that calculation type and
    ''' preselects it, while zero lists every type found for the period.
    ''' </summary>
    Public UserGrupo As Integer
    Public IDTipoCal As Integer
#End Region

#Region "Variáveis que auxiliam no scopo do processamento do form"
    ''' <summary>
    ''' IDTipoCalculo holds the numeric prefix of the selected combo entry and goes to every
    ''' business call. TipoCalc is "M", "D", "REC" or "" and selects the delete family. Bloqueado
    ''' keeps the employee exclusion clause when the user chooses to keep altered calculations.
    ''' </summary>
    Private IDTipoCalculo As Integer
    Private TipoCalc
    Private Bloqueado As String

#End Region

    ''' <summary>
    ''' Accumulates " and Chapa &lt;&gt; n" fragments that are passed to the delete and update
    ''' calls.
    ''' </summary>
    Dim Sql As String = ""
    ''' <summary>
    ''' Category passed to VerificaAlteraçãoCalculo: "Mensal", "D" or "REC".
    ''' </summary>
    Private CAlterado As String = ""
    Private result As Object
    ''' <summary>
    ''' Row count returned by the delete call; it decides which message branch runs.
    ''' </summary>
    Private contar As Integer
    ''' <summary>
    ''' AlimentaTipocalculo fills the combo only when this value is greater than zero, so Load must
    ''' set it before calling that method.
    ''' </summary>
    Dim ExisteIDTipoCal As Integer

    ''' <summary>
    ''' Returns True when an instance of this form is already among the open forms, so a caller can
    ''' avoid opening a second one.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of ExclusaoCalculoForm).Any() Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub ExclusaoCalculoForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState() = FormWindowState.Normal
        ' Centers the form in the primary screen's working area. For example, a working width of
        ' 1366 and a form width of 800 give X = 283.
        Me.Location = New System.Drawing.Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        'Verificar se existe movimento com este ID
        If IDTipoCal <> 0 Then
            ExisteIDTipoCal = New MovimentoBusiness().VerificaMovimento(CStr(IDTipoCal))
        Else
            ExisteIDTipoCal = New MovimentoBusiness().VerificaMovimentoID
        End If

        codigoTextBox.Focus()
        AlimentaTipocalculo()
        If IDTipoCal <> 0 Then
            ' With a specific IDTipoCal, an empty combo means the type has no calculation in the
            ' period, so Load stops before the commitment check.
            If tipoCalculoComboBox.SelectedIndex = -1 Then
                MsgBox("Calculo não encontrado!", MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim cont As Integer = tipoCalculoComboBox.Items.Count
            ' Each SelectedIndex assignment raises SelectedIndexChanged, so IDTipoCalculo and
            ' TipoCalc follow the current item. The loop stops when the numeric prefix equals
            ' IDTipoCal; if no item matches, the last item stays selected.
            For t As Integer = 0 To cont - 1
                tipoCalculoComboBox.SelectedIndex = t
                If IDTipoCal = Mid(tipoCalculoComboBox.Text, 1, 2) Then
                    Exit For
                End If
            Next
        Else
            If tipoCalculoComboBox.SelectedIndex = -1 Then
                tipoCalculoComboBox.Text = ""
            Else
                tipoCalculoComboBox.SelectedIndex = 0
            End If
        End If
        ' The ID is the text before the first hyphen, trimmed. For example, "4 - 13 SALARIO 1
        ' PARCELA (4)" gives "4".
        Dim s() As String = Split(tipoCalculoComboBox.Text, "-")
        Dim idcal As String = s(0)
        idcal = idcal.Trim
        Dim Retorno = New MovimentoBusiness().VerificaEmpenhoCalculo(idcal)
        If Not Retorno Is Nothing Then
            ' A date in GerouEmpenho means commitments already exist for this type, so the whole
            ' panel is disabled and nothing can be deleted.
            If IsDate(Retorno.GerouEmpenho) Then
                MsgBox("Empenho gerado para este tipo de cálculo.  " & vbNewLine & vbNewLine & _
                 " Não é possível efetuar a operação.", MsgBoxStyle.Information, "Folha de Pagamento")
                principalPanel.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a two-column DataTable: id is the first two characters of each entry and descricao is
    ''' the full text. Its view is then bound to the combo, and binding a non-empty view selects its
    ''' first row.
    ''' </summary>
    Private Sub AlimentaTipocalculo()
        'PREENCHE COMBO ONDE ESTÃO TODOS OS TIPOS DE CALCULO
        Try

            ' Clearing the code fires TextChanged, which switches the form to all-workers mode.
            Me.codigoTextBox.Clear()
            'TRECHO PARA SEPARAR OS TIPOS DE CALCULOS
            'JÁ QUE NO COMBO ESTA ID-DESCRIÇÃO. MAS SÓ QUE A COLUNA DESCRIÇÃO SEPARA AS INFORMACOES EM DUAS.
            'EX: TIPOS DE FCALCULOS: 4 - 13 SALARIO 1 PARCELA ------- PRIMEIRA COLUNA E CODIGO DO CALCU E SEGUNDA ---- DESCRICAO 4 - 13 SALARIO 1 PARCELA ( 4 )
            If ExisteIDTipoCal > 0 Then
                Dim tipocalc2
                If IDTipoCal <> 0 Then
                    tipocalc2 = New MovimentoBusiness().VerificaTipoCalculoID([Shared].Ano, [Shared].Mes, IDTipoCal)
                Else
                    tipocalc2 = New MovimentoBusiness().VerificaTipoCalculo([Shared].Ano, [Shared].Mes)
                End If

                Dim tipos As New List(Of String)
                Dim c
                tipos.Clear()
                For Each c In tipocalc2
                    ' Entry format is type ID, " - ", description and the record Id in
                    ' parentheses. For example, IdTipoCalculo 10, Descricao "MENSAL" and Id 7 give
                    ' "10 - MENSAL (7)".
                    tipos.Add(c.IdTipoCalculo & " - " & c.Descricao & " (" & c.Id & ")")
                Next
                Dim tabela As New DataTable()
                tabela.Columns.Add("id", Type.GetType("System.String"))
                tabela.Columns.Add("descricao", Type.GetType("System.String"))
                For Each item As String In tipos
                    ' Mid takes exactly two characters, so a one-digit ID yields "4 " with a
                    ' trailing space. Code that reads it converts it to a number.
                    tabela.Rows.Add(New Object() {Mid(item, 1, 2), item})
                Next
                Dim ds As New DataSet
                ds.Tables.Add(tabela)

                If Not tipocalc2 Is Nothing Then
                    tipoCalculoComboBox.DisplayMember = "descricao"
                    tipoCalculoComboBox.ValueMember = "id"
                    tipoCalculoComboBox.DataSource = ds.Tables(0).DefaultView
                End If
            End If
        Catch ex As Exception
            ' Any failure in the lookup or the binding is only shown; the combo keeps whatever it
            ' had before.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Each keystroke queries the employee name. An empty code turns on "all" mode, and any code
    ''' turns it off, which also disables naoExcluirCheckBox through its CheckedChanged handler.
    ''' </summary>
    Private Sub codigoTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles codigoTextBox.TextChanged
        'VERIFICA SE EXISTE FUNCIONARIO PARA O CODIGO DIGITADO E PREENCHE O NOME
        Me.nomeTextBox.Text = New FuncionarioBusiness().GetNome(codigoTextBox.Text)
        If codigoTextBox.Text = "" Then
            nomeTextBox.Text = ""
            todosCheckBox.CheckState = CheckState.Checked
        Else
            todosCheckBox.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub codigoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        ' Enter on an empty code opens the employee search, filtered by calculation kind and
        ' period. The chosen code is written back, which fires TextChanged and fills the name.
        If (e.KeyCode = Keys.Enter) Then
            If Me.codigoTextBox.Text = "" Then

                If tipoCalculoComboBox.SelectedIndex = -1 Then
                    MsgBox("Selecione Tipo de Calculo!", MsgBoxStyle.Information)
                    Exit Sub
                End If
                IDTipoCalculo = Mid(tipoCalculoComboBox.Text, 1, 2)

                ' Uses the same mapping as the combo handler: 10–13 and 40 are "M", 20–22 are "D",
                ' 30–31 are "REC". With no Else branch, an unmatched ID keeps the previous
                ' TipoCalc.
                If Mid(tipoCalculoComboBox.Text, 1, 2) = 10 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 11 Or _
                   Mid(tipoCalculoComboBox.Text, 1, 2) = 12 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 13 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 40 Then
                    TipoCalc = "M"
                ElseIf Mid(tipoCalculoComboBox.Text, 1, 2) = 20 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 21 Or _
                        Mid(tipoCalculoComboBox.Text, 1, 2) = 22 Then
                    TipoCalc = "D"
                ElseIf Mid(tipoCalculoComboBox.Text, 1, 2) = 30 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 31 Then
                    TipoCalc = "REC"
                End If

                Dim resultado As New PesquisaFuncionarioForm
                resultado.TipoCalc = TipoCalc
                resultado.Ano = [Shared].Ano
                resultado.Mes = [Shared].Mes
                Dim resp As DialogResult = resultado.ShowDialog
                codigoTextBox.Text = resultado.codigo
                resultado.Dispose()
            End If


            ' Moves focus to the confirm button once the code is filled.
            If e.KeyCode = Keys.Enter Then
                Me.botoesToolStrip.Focus()
                Me.confirmaButton.Select()
            End If

        End If
    End Sub
    ''' <summary>
    ''' A zero from Utils.SoNumeros marks the key as rejected, and setting Handled swallows it.
    ''' </summary>
    Private Sub codigoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress
        Dim key As Short = Asc(e.KeyChar)
        key = Utils.SoNumeros(key, "")
        If (key = 0) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Clearing the code puts the form back in all-workers mode. For example, "21 - ..." gives
    ''' IDTipoCalculo 21 and TipoCalc "D", while a prefix outside the listed sets gives "", which
    ''' confirmaButton_Click rejects.
    ''' </summary>
    Private Sub tipoCalculoComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipoCalculoComboBox.SelectedIndexChanged
        'VERIFICA O TIPO DE CALCULO
        Me.codigoTextBox.Clear()
        codigoTextBox.Focus()
        IDTipoCalculo = Mid(tipoCalculoComboBox.Text, 1, 2)

        If Mid(tipoCalculoComboBox.Text, 1, 2) = 10 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 11 Or _
           Mid(tipoCalculoComboBox.Text, 1, 2) = 12 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 13 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 40 Then
            TipoCalc = "M"
        ElseIf Mid(tipoCalculoComboBox.Text, 1, 2) = 20 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 21 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 22 Then
            TipoCalc = "D"
        ElseIf Mid(tipoCalculoComboBox.Text, 1, 2) = 30 Or Mid(tipoCalculoComboBox.Text, 1, 2) = 31 Then
            TipoCalc = "REC"
        Else
            TipoCalc = ""
        End If
    End Sub

    Private Sub confirmaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles confirmaButton.Click
        Dim DISSLOC As Integer = 0
        ' Single-worker mode needs a name that GetNome resolved from the typed code.
        If todosCheckBox.CheckState = CheckState.Unchecked And nomeTextBox.Text = "" Then
            MsgBox("Favor selecionar funcionário!", MsgBoxStyle.Information)
            Exit Sub
        End If

        'VERIFICA SE OS MOVIMENTOS JÁ FORAM ENVIADOS P/ PESSOAL
        Dim MovEmpenho
        ' Uses IDTipoCalculo from the last selection. A date result stops the deletion before
        ' anything is changed.
        MovEmpenho = New MovimentoBusiness().MovEmpenho(IDTipoCalculo)
        If IsDate(MovEmpenho) Then
            MsgBox("Os empenhos já foram gerados para este tipo de cálculo no movimento. " & vbNewLine & vbNewLine & _
                 " Não é possível efetuar a operação.", MsgBoxStyle.Information, "Folha de Pagamento")
            Exit Sub
        End If

        'SE O CALCULO É MENSAL ESTÁ VERIFICANDO SE TEM ALGUM FUNCIONÁRIO QUE AINDA NÃO FOI SETADA A PARTIR DA DATA PARA SER RODADO. EX: DEMITIDO AP 1 DO MES. AFASTADOS ETC.
        Sql = " and mantercalculo = 'N'"
        'Se marcado não excluir demitidos
        If naoExcluirCheckBox.CheckState = CheckState.Checked Then
            Sql = " and mantercalculo = 'S'"
        End If

        Sql = ""
        Bloqueado = ""
        If TipoCalc = "M" Then
            CAlterado = "Mensal"
        ElseIf TipoCalc = "D" Then
            CAlterado = "D"
        ElseIf TipoCalc = "REC" Then
            CAlterado = "REC"
        Else
            MsgBox("Tipo de Calculo não encontrado!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Employees whose calculation was altered in this category. The user decides whether their
        ' results are deleted too.
        Dim calculos = New FuncionarioBusiness().VerificaAlteraçãoCalculo(CAlterado)
        If Not calculos Is Nothing Then
            If calculos.Count > 0 Then
                ' Answering No excludes every listed employee from the bulk delete. For example,
                ' calculos {123, 456} gives " and Chapa <> 123 and Chapa <> 456".
                If MsgBox("Deseja excluir cálculo dos funcionários que sofreram alteração de cálculo? As alterações serão perdidas.", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Dim p
                    For Each p In calculos
                        Dim CodFun = p
                        Sql = Sql & " and Chapa <> " & CodFun & ""
                    Next
                    Bloqueado = Sql
                End If
            End If
        End If

        ' Answering anything but Yes here discards the exclusion clause built above.
        If MsgBox("Confirma a exclusão do cálculo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Folha") <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        'VERIFICA SE É FERIAS OU RESCISAO E PEGA O DISSLOC
        Dim dissidio As Integer = New MovimentoBusiness().VerificaDissidioColetivo(IDTipoCalculo)
        If dissidio > 0 Then
            DISSLOC = 1
        End If

        Dim resultado As Integer
        ' All-workers mode clears the alteration flags through AlteracaoCalculoExclusao only when
        ' no employee was kept. It then runs the delete for TipoCalc and removes the bases for the
        ' type.
        If todosCheckBox.CheckState = CheckState.Checked Then

            If Bloqueado = "" Then
                Dim resultado1 As Boolean = New FuncionarioBusiness().AlteracaoCalculoExclusao()
            End If
            'APAGA APÓS CONFIRMAR EXCLUSÃO
            If TipoCalc = "D" Then
                contar = New ExclusaoCalculoBusiness().ExclusaoDeleta13(Bloqueado)
            End If


            If TipoCalc = "M" Then
                contar = New ExclusaoCalculoBusiness().ExclusaoDeletaMensal(Sql, Bloqueado, DISSLOC)
            End If


            If TipoCalc = "REC" Then
                contar = New ExclusaoCalculoBusiness().ExclusaoDeletaRecisao(Sql, Bloqueado, IDTipoCalculo)
            End If
            Dim basesDeletada = New ExclusaoCalculoBusiness().ExclusaoDeletaBases(IDTipoCalculo)
        Else
            'ATUALIZA FUNCIONÁRIO QUE TEVE ALGUM CALCULO ALTERADO. AFINAL ESTE FUNCIONÁRIO TODOS OS HISTÓRICOS SERÃO APAGADOS.
            Dim resultado1 As Boolean = New FuncionarioBusiness().AlteracaoCalculoExclusaoCodigo(CInt(Me.codigoTextBox.Text))

            If TipoCalc = "D" Then
                contar = New ExclusaoCalculoBusiness().ExclusaoDeleta13Codigo(CInt(Me.codigoTextBox.Text))
            End If
            If TipoCalc = "M" Then
                contar = New ExclusaoCalculoBusiness().ExclusaoDeletaMensalCodigo(CInt(Me.codigoTextBox.Text), DISSLOC)
            End If
            If TipoCalc = "REC" Then
                contar = New ExclusaoCalculoBusiness().ExclusaoDeletaRecisaoCodigo(CInt(Me.codigoTextBox.Text), IDTipoCalculo)
            End If

            Dim data = New ExclusaoCalculoBusiness().ExclusaoDeletaBasesCodigo(CInt(Me.codigoTextBox.Text), IDTipoCalculo)
        End If
        'ATUALIZA FUNCIONÁRIO QUE TEVE ALGUM CALCULO ALTERADO. AFINAL ESTE FUNCIONÁRIO TODOS OS HISTÓRICOS SERÃO APAGADOS.
        If contar > 0 Then
            Dim resultado1 As Integer = New ExclusaoCalculoBusiness().AtualizaTrabalhadores(TipoCalc, Sql, IDTipoCalculo)
            Me.codigoTextBox.Text = ""
        Else
            Dim resultado1 As Integer = New ExclusaoCalculoBusiness().AtualizaTrabalhadores(TipoCalc, Sql, IDTipoCalculo)
            MsgBox("Cálculo não encontrado!", MsgBoxStyle.Information)
            Me.codigoTextBox.Text = ""
            Exit Sub
        End If
        'ATUALIZA FUNCIONÁRIO QUE TEVE ALGUM CALCULO ALTERADO. AFINAL ESTE FUNCIONÁRIO TODOS OS HISTÓRICOS SERÃO APAGADOS.
        resultado = New ExclusaoCalculoBusiness().AtualizaTrabalhadoresCombo(TipoCalc, Sql, IDTipoCalculo)

        If resultado = 0 Then
            MsgBox("Foram excluídos todos os Calculos para " & vbNewLine & tipoCalculoComboBox.Text & _
              " no total de: " & contar & " item(s)!", MsgBoxStyle.Information)
            Me.Close()

        Else
            MsgBox("Foram excluídos " & contar & " item(s).", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' All mode enables naoExcluirCheckBox and single-worker mode disables it; both reset it to
    ''' unchecked.
    ''' </summary>
    Private Sub todosCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles todosCheckBox.CheckedChanged
        If todosCheckBox.CheckState = CheckState.Checked Then
            codigoTextBox.Text = ""
            naoExcluirCheckBox.CheckState = CheckState.Unchecked
            naoExcluirCheckBox.Enabled = True
        Else
            naoExcluirCheckBox.CheckState = CheckState.Unchecked
            naoExcluirCheckBox.Enabled = False
        End If
    End Sub

    Sub controluserformcontrol(ByVal Frm As String)
        ' Any error raised by the access lookups below jumps to L0 and its description is shown.
        On Error GoTo L0
        If Not IsNothing(UserGrupo) Then
            Dim Acesso = New ExclusaoCalculoBusiness().VerificaUsuario(UserGrupo, Frm)

            If Acesso.Count > 0 Then
                For Each a In Me.Controls
                    Dim Acesso2 = New ExclusaoCalculoBusiness().VerificaUsuarioBloqueado(UserGrupo, Frm)

                Next
            End If
        End If
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

End Class

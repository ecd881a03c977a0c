Imports Business

''' <summary>
''' The absences register: browsing and deleting over FaltasBusiness, the employee's grid, the
''' entry chain of the absence's fields and the report flyout.
''' </summary>
Partial Public Class LancamentosFaltasForm

#Region "Barra principal"

    ''' <summary>
    ''' Moves the focus to the toolbar once the form is on screen, so the keyboard starts on the
    ''' buttons instead of the first text box.
    ''' </summary>
    Private Sub LancamentosFaltasForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
    End Sub

    ' Shows a stored absence, first in the employee's grid, and goes back to browsing.
    Private Sub Mostrar(registro As Faltas)
        ' A Nothing result, such as an empty table or the end of the navigation, leaves the
        ' current record and mode unchanged.
        If registro Is Nothing Then Exit Sub
        faltas = registro
        ' Carregar focuses this row handle after rebinding the grid; 0 is the first row, which
        ' holds the newest start date after Carregar's sort.
        RANDLE = 0
        Carregar(faltas)
        ' Leaving edit mode and resetting Funcionario to 0 means a later New click takes the
        ' ordinary path instead of the employee-first one.
        operacao = OperacaoNet.Nenhum
        Funcionario = 0
        funcionarioButton.Enabled = True
        principalFrame.Enabled = True
        principalFrame2.Enabled = False
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(sender As Object, e As EventArgs) Handles primeiroButton.Click
        Mostrar((New FaltasBusiness).GetFirst())
    End Sub

    Private Sub anteriorButton_Click(sender As Object, e As EventArgs) Handles anteriorButton.Click
        ' Only the employee code is passed. Val turns an empty or non-numeric box into 0 instead
        ' of throwing.
        Mostrar((New FaltasBusiness).GetPrevious(CInt(Val(codigoTextBox.Text))))
    End Sub

    Private Sub proximoButton_Click(sender As Object, e As EventArgs) Handles proximoButton.Click
        Mostrar((New FaltasBusiness).GetNext(CInt(Val(codigoTextBox.Text))))
    End Sub

    Private Sub ultimoButton_Click(sender As Object, e As EventArgs) Handles ultimoButton.Click
        Mostrar((New FaltasBusiness).Getlast())
    End Sub

    Private Sub cancelarButton_Click(sender As Object, e As EventArgs) Handles cancelarButton.Click
        ' Cancel goes back to the record that was loaded before editing, or to the first stored
        ' one. If there is none, Limpar is needed because Carregar does nothing with Nothing.
        Dim atual = If(faltas Is Nothing, (New FaltasBusiness).GetFirst(), faltas)
        If atual Is Nothing Then Limpar()
        operacao = OperacaoNet.Nenhum
        Funcionario = 0
        funcionarioButton.Enabled = True
        principalFrame.Enabled = True
        principalFrame2.Enabled = False
        Carregar(atual)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub excluirButton_Click(sender As Object, e As EventArgs) Handles excluirButton.Click
        ' The record to delete is rebuilt from the screen, so it needs a code and a start date
        ' that parses as a date.
        If codigoTextBox.Text = "" Or Not IsDate(dataInicioTextBox.Text) Then
            MsgBox("Selecione uma falta para excluir!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
        If MsgBox("Confirma a exclusão da falta?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub
        Dim registro As Faltas = AlimentaObjeto()
        If Not (New FaltasBusiness).Delete(registro) Then
            MsgBox("Erro ao excluir!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The days an unjustified absence or DSR posted to the month go with it.
        If registro.TIPOFALTA = "2" Or registro.TIPOFALTA = "8" Then
            ' TIPOFALTA holds the 1-based combo position as text. Month and year come from the
            ' start date only, so only the start month's posted days are removed.
            Call (New LancamentoMensalBusiness).DeleteFaltas(registro.Codigo, CInt(registro.TIPOFALTA), Year(registro.INICIO), Month(registro.INICIO))
        End If
        ' After a delete the form stays on the same employee when other absences remain. Otherwise
        ' it clears, and Mostrar ignores a Nothing first record, which leaves the form empty.
        Dim resto = (New FaltasBusiness).GetFaltas(registro.Codigo)
        If resto IsNot Nothing AndAlso resto.Count > 0 Then
            Mostrar(resto.First)
        Else
            Limpar()
            codigoTextBox.Text = ""
            lancamentoGridControl.DataSource = Nothing
            Mostrar((New FaltasBusiness).GetFirst())
        End If
    End Sub

    Private Sub pesquisarButton_Click(sender As Object, e As EventArgs) Handles pesquisarButton.Click
        Dim pesquisa As New PesquisaFuncionarioForm
        pesquisa.Ano = [Shared].Ano
        pesquisa.Mes = [Shared].Mes
        pesquisa.ShowDialog()
        pesquisa.Dispose()
        ' A closed search with no code chosen leaves the form as it was.
        If pesquisa.codigo Is Nothing OrElse pesquisa.codigo = "" Then Exit Sub
        Dim lista = (New FaltasBusiness).GetFaltas(CInt(pesquisa.codigo))
        If lista Is Nothing OrElse lista.Count = 0 Then
            MsgBox("Nenhuma falta lançada para o funcionário!", MsgBoxStyle.Information)
        Else
            Mostrar(lista.First)
        End If
    End Sub

    Private Sub funcionarioButton_Click(sender As Object, e As EventArgs) Handles funcionarioButton.Click
        ' A new absence for another employee: the code comes first, then the absence.
        Funcionario = 1
        ' PerformClick runs novoButton_Click with Funcionario = 1, which clears the panel and grid
        ' and enables only the header. Mostrar or Cancel resets the flag.
        novoButton.PerformClick()
    End Sub

    Private Sub lancamentoGridView_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles lancamentoGridView.RowCellClick
        ' Grid clicks are ignored while a record is new or being edited, so the entry on screen is
        ' not replaced.
        If operacao <> OperacaoNet.Nenhum Then Exit Sub
        ' Any row that is not a Faltas object is skipped.
        Dim linha = TryCast(lancamentoGridView.GetRow(e.RowHandle), Faltas)
        If linha Is Nothing Then Exit Sub
        faltas = linha
        ' Keeping the clicked handle makes Carregar refocus the same row after it rebinds and
        ' re-sorts the grid.
        RANDLE = e.RowHandle
        Carregar(faltas)
    End Sub

#End Region

#Region "Campos"

    Private Sub codigoTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoTextBox.TextChanged
        ' The name is looked up on every change; an empty code clears it.
        nomeTextBox.Text = If(codigoTextBox.Text = "", "", (New FuncionarioBusiness).GetNome(codigoTextBox.Text))
    End Sub

    Private Sub codigoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' With no code, Enter opens the employee search. Setting the text raises TextChanged,
        ' which fills nomeTextBox before the check below.
        If codigoTextBox.Text = "" Then
            Dim pesquisa As New PesquisaFuncionarioForm
            pesquisa.Ano = [Shared].Ano
            pesquisa.Mes = [Shared].Mes
            pesquisa.ShowDialog()
            If pesquisa.codigo IsNot Nothing Then codigoTextBox.Text = pesquisa.codigo
            pesquisa.Dispose()
        End If
        ' An empty name means no employee was found for the code, so nothing else is enabled.
        If nomeTextBox.Text = "" Then Exit Sub
        Dim funcionarioAtual = (New FuncionarioBusiness).GetFuncionario(codigoTextBox.Text)
        ' Digito is taken from the employee record so AlimentaObjeto and the monthly entries use
        ' it.
        If funcionarioAtual IsNot Nothing Then Digito = funcionarioAtual.Digito
        ' The employee's absences are shown while the new one is typed.
        faltasList = (New FaltasBusiness).GetFaltas(CInt(codigoTextBox.Text))
        lancamentoGridControl.DataSource = faltasList
        principalFrame.Enabled = True
        dataInicioTextBox.Focus()
    End Sub

    Private Sub Numeros_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoTextBox.KeyPress, diasTextBox.KeyPress, medicoTextBox.KeyPress, funcionarioInicialTextBox.KeyPress, funcionarioFinalTextBox.KeyPress
        ' SoNumeros returning 0 rejects the key; Handled = True drops it from the box. The
        ' report's employee range boxes share this rule.
        If SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Datas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataInicioTextBox.KeyPress, dataRetornoTextBox.KeyPress, DatainiTextBox.KeyPress, DataFimTextBox.KeyPress
        ' SoData receives the box itself as well as the key code, and 0 rejects the key.
        If SoData(sender, Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub Datas_TextChanged(sender As Object, e As EventArgs) Handles dataInicioTextBox.TextChanged, dataRetornoTextBox.TextChanged, DatainiTextBox.TextChanged, DataFimTextBox.TextChanged
        TextBoxData(sender)
    End Sub

    Private Sub Datas_LostFocus(sender As Object, e As EventArgs) Handles dataInicioTextBox.LostFocus, dataRetornoTextBox.LostFocus, DatainiTextBox.LostFocus, DataFimTextBox.LostFocus
        Dim caixa As TextBox = CType(sender, TextBox)
        ' An empty date is allowed. An unparsable one is cleared and gets the focus back.
        If caixa.Text = "" Then Exit Sub
        If Not IsDate(caixa.Text) Then
            MsgBox("Data inválida!", MsgBoxStyle.Information)
            caixa.Text = ""
            caixa.Focus()
            Exit Sub
        End If
        ' The days of the absence count both ends: 10/03 to 12/03 is 3 days.
        If (caixa Is dataInicioTextBox Or caixa Is dataRetornoTextBox) AndAlso IsDate(dataInicioTextBox.Text) AndAlso IsDate(dataRetornoTextBox.Text) AndAlso operacao <> OperacaoNet.Nenhum Then
            If CDate(dataRetornoTextBox.Text) >= CDate(dataInicioTextBox.Text) Then diasTextBox.Text = DateDiff(DateInterval.Day, CDate(dataInicioTextBox.Text), CDate(dataRetornoTextBox.Text)) + 1
        End If
    End Sub

    Private Sub diasTextBox_TextChanged(sender As Object, e As EventArgs) Handles diasTextBox.TextChanged
        ' An absence of 0 days is counted in hours, which then become required.
        Dim horas As Boolean = (diasTextBox.Text = "0")
        ' Unlike Carregar, the asterisks here depend only on days being "0", whatever the hour
        ' boxes hold.
        horaInicioLabel.Text = "Hora Início" & If(horas, "*", "")
        horaRetornoLabel.Text = "Hora Retorno" & If(horas, "*", "")
    End Sub

    Private Sub Horas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles horaInicioTextBox.KeyPress, horaRetornoTextBox.KeyPress
        ' SoHora also gets the box's current text, so it can judge the next key against what is
        ' already typed.
        If SoHora(Asc(e.KeyChar), CType(sender, TextBox).Text) = 0 Then e.Handled = True
    End Sub

    Private Sub Horas_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles horaInicioTextBox.Validating, horaRetornoTextBox.Validating
        ' When FormatTime rejects the text, e.Cancel keeps the focus in the box.
        If Not FormatTime(CType(sender, TextBox)) Then
            MsgBox("Hora inválida!", MsgBoxStyle.Information)
            e.Cancel = True
            Exit Sub
        End If
        ' The hours absent, from start to return ("08:00" to "10:30" is "02:30").
        If horaInicioTextBox.Text <> "" And horaRetornoTextBox.Text <> "" Then
            ' Both hours are read as times of the same day. For example, 22:00 to 01:00 gives
            ' -1260 minutes, so horaTextBox is left unchanged.
            Dim minutos As Integer = DateDiff(DateInterval.Minute, CDate(horaInicioTextBox.Text), CDate(horaRetornoTextBox.Text))
            ' Integer division splits the minutes: 150 gives "02" and "30".
            If minutos > 0 Then horaTextBox.Text = (minutos \ 60).ToString("00") & ":" & (minutos Mod 60).ToString("00")
        End If
    End Sub

    Private Sub tipoFaltaComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tipoFaltaComboBox.SelectedIndexChanged
        ' Index changes made while browsing, including those Carregar makes, do not touch the four
        ' combos.
        If operacao = OperacaoNet.Nenhum Or tipoFaltaComboBox.SelectedIndex < 0 Then Exit Sub
        ' An unjustified absence (2), a DSR (8) or a suspension (13) is discounted everywhere by
        ' default; any other type is not. Choices already made stay.
        Dim desconta As Boolean = {1, 7, 12}.Contains(tipoFaltaComboBox.SelectedIndex)
        ' Only combos with no selection get a default. Index 1 is stored as 2 and index 0 as 1 by
        ' AlimentaObjeto.
        For Each combo In {feriasComboBox, licencaPremioComboBox, salarioComboBox, tempoServicoComboBox}
            If combo.SelectedIndex = -1 Then combo.SelectedIndex = If(desconta, 1, 0)
        Next
    End Sub

    Private Sub medicoTextBox_TextChanged(sender As Object, e As EventArgs) Handles medicoTextBox.TextChanged
        ' The doctor's name follows the id as it is typed; an empty id clears it.
        descricaoMedicoTextBox.Text = If(medicoTextBox.Text = "", "", (New ProfissionalSaudeBusiness).GetNome(medicoTextBox.Text))
    End Sub

    Private Sub Cid_TextChanged(sender As Object, e As EventArgs) Handles codigoPrimarioTextBox.TextChanged, codigoSecundarioTextBox.TextChanged
        Dim caixa As TextBox = CType(sender, TextBox)
        ' One handler serves both CID boxes and writes to the description beside the box that
        ' changed.
        Dim descricao As TextBox = If(caixa Is codigoPrimarioTextBox, descricaoPrimarioTextBox, descricaoSecundarioTextBox)
        ' Only the CIDs that fit the employee's sex are offered.
        Dim sexo As String = If(faltas Is Nothing OrElse faltas.Codigo <> Val(codigoTextBox.Text), Nothing, faltas.SEXO)
        ' When the loaded record belongs to another employee, such as a newly typed code, the sex
        ' comes from the employee record. It stays Nothing if no employee is found.
        If sexo Is Nothing And codigoTextBox.Text <> "" Then
            Dim f = (New FuncionarioBusiness).GetFuncionario(codigoTextBox.Text)
            If f IsNot Nothing Then sexo = f.Sexo
        End If
        ' Concatenating "" turns a Nothing description into an empty string.
        descricao.Text = If(caixa.Text = "", "", (New CidBusiness).GetCidFaltas(caixa.Text, sexo) & "")
    End Sub

    Private Sub Pesquisa_KeyDown(sender As Object, e As KeyEventArgs) Handles medicoTextBox.KeyDown, codigoPrimarioTextBox.KeyDown, codigoSecundarioTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim caixa As TextBox = CType(sender, TextBox)
        ' An empty doctor or CID box opens its own search on Enter. In every case the focus then
        ' moves on.
        If caixa.Text = "" Then
            If caixa Is medicoTextBox Then
                Dim pesquisa As New PesquisaProfissionalSaudeForm
                pesquisa.ShowDialog()
                If pesquisa.codigo IsNot Nothing Then caixa.Text = pesquisa.codigo
                pesquisa.Dispose()
            Else
                Dim pesquisa As New PesquisaCidForm
                pesquisa.ShowDialog()
                If pesquisa.codigo IsNot Nothing Then caixa.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
        End If
        ' The arguments mean forward, tab stops only, nested controls included and wrap around.
        SelectNextControl(caixa, True, True, True, True)
    End Sub

    Private Sub Campos_KeyDown(sender As Object, e As KeyEventArgs) Handles dataInicioTextBox.KeyDown, dataRetornoTextBox.KeyDown, diasTextBox.KeyDown, horaInicioTextBox.KeyDown, horaRetornoTextBox.KeyDown, tipoFaltaComboBox.KeyDown, especificacaoComboBox.KeyDown, feriasComboBox.KeyDown, licencaPremioComboBox.KeyDown, salarioComboBox.KeyDown, DatainiTextBox.KeyDown
        ' Enter acts like Tab along the entry chain. The report's start date is also in this
        ' chain.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub tempoServicoComboBox_KeyDown(sender As Object, e As KeyEventArgs) Handles tempoServicoComboBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The toolbar takes the focus first so Select lands on its Save button. The
            ' length-of-service combo is the last field of the chain.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

#End Region

#Region "Relatório"

    Private Sub imprimirButton_Click(sender As Object, e As EventArgs) Handles imprimirButton.Click
        ' Report options open in the flyout, with the cursor on the start date.
        FlyoutPanel1.ShowPopup()
        DatainiTextBox.Focus()
    End Sub

    Private Sub cancelarRelatorioButton_Click(sender As Object, e As EventArgs) Handles cancelarRelatorioButton.Click
        FlyoutPanel1.HidePopup()
    End Sub

    Private Sub selecaoButton_Click(sender As Object, e As EventArgs) Handles selecaoButton.Click
        Dim fr As New SelecaoForm
        ' The form name tells SelecaoForm which screen the selection belongs to. Its lists are
        ' read after the dialog closes and before Dispose.
        fr.gbtela = Me.Name
        fr.ShowDialog()
        funcionariosNaoSelecionadosList = fr.funcionariosNaoSelecionadosList
        secoesNaoSelecionadosList = fr.secoesNaoSelecionadosList
        fr.Dispose()
    End Sub

    Private Sub Funcionarios_TextChanged(sender As Object, e As EventArgs) Handles funcionarioInicialTextBox.TextChanged, funcionarioFinalTextBox.TextChanged
        Dim caixa As TextBox = CType(sender, TextBox)
        Dim nome As TextBox = If(caixa Is funcionarioInicialTextBox, descricaoInicialTextBox, descricaoFinalTextBox)
        ' Each range box shows the name of the employee whose code it holds.
        nome.Text = If(caixa.Text = "", "", (New FuncionarioBusiness).GetNome(caixa.Text))
    End Sub

    Private Sub Funcionarios_KeyDown(sender As Object, e As KeyEventArgs) Handles funcionarioInicialTextBox.KeyDown, funcionarioFinalTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim caixa As TextBox = CType(sender, TextBox)
        If caixa.Text = "" Then
            Dim pesquisa As New PesquisaFuncionarioForm
            pesquisa.Ano = [Shared].Ano
            pesquisa.Mes = [Shared].Mes
            pesquisa.ShowDialog()
            If pesquisa.codigo IsNot Nothing Then caixa.Text = pesquisa.codigo
            pesquisa.Dispose()
        End If
        ' Enter moves from the initial employee to the final one, then to the print button.
        If caixa Is funcionarioInicialTextBox Then
            funcionarioFinalTextBox.Focus()
        Else
            imprimirToolStrip.Focus()
            imprimirRelatorioButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Both Click and CheckedChanged are handled. Unchecking the other box raises its
    ''' CheckedChanged, which then does nothing because that box is unchecked.
    ''' </summary>
    Private Sub Agrupar_CheckedChanged(sender As Object, e As EventArgs) Handles secaoCheckBox.CheckedChanged, secaoCheckBox.Click, funcaoCheckBox.CheckedChanged, funcaoCheckBox.Click
        ' The report groups by section or by function, not both.
        If sender Is secaoCheckBox And secaoCheckBox.Checked Then funcaoCheckBox.Checked = False
        If sender Is funcaoCheckBox And funcaoCheckBox.Checked Then secaoCheckBox.Checked = False
    End Sub

    Private Sub imprimirRelatorioButton_Click(sender As Object, e As EventArgs) Handles imprimirRelatorioButton.Click
        ' The <> between two Booleans works as exclusive or. A start date without an end date
        ' gives True <> False, so each range must be filled at both ends or at neither.
        If (DatainiTextBox.Text = "") <> (DataFimTextBox.Text = "") Or (funcionarioInicialTextBox.Text = "") <> (funcionarioFinalTextBox.Text = "") Then
            MsgBox("Escolha um intervalo válido.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim sql As String = ""
        ' The date filter applies only when both boxes hold valid dates, and the end may not come
        ' before the start.
        If IsDate(DatainiTextBox.Text) And IsDate(DataFimTextBox.Text) Then
            If CDate(DataFimTextBox.Text) < CDate(DatainiTextBox.Text) Then
                MsgBox("Data final não pode ser menor que a data inicial!", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' The dates are written as dd/MM/yyyy, and CONVERT style 103 reads that format, so the
            ' filter does not depend on the server's date setting. Both ends are inclusive on
            ' F.INICIO.
            sql &= " AND F.INICIO >= CONVERT(DATETIME, '" & CDate(DatainiTextBox.Text).ToString("dd/MM/yyyy") & "', 103) AND F.INICIO <= CONVERT(DATETIME, '" & CDate(DataFimTextBox.Text).ToString("dd/MM/yyyy") & "', 103)"
        End If
        ' Val makes the employee bounds numeric, and both ends are inclusive.
        If funcionarioInicialTextBox.Text <> "" Then sql &= " AND F.CHAPA >= " & Val(funcionarioInicialTextBox.Text) & " AND F.CHAPA <= " & Val(funcionarioFinalTextBox.Text)
        ' Each condition starts with AND, so an empty string asks ListRelatorio for all absences.
        ' A Nothing result stops without a message.
        faltasRelatorioList = (New FaltasBusiness).ListRelatorio(sql)
        If faltasRelatorioList Is Nothing Then Exit Sub
        ' An employee selection saved under this form's name narrows the list, and an empty
        ' selection keeps every employee.
        Dim selecao = (New SelecaoFuncionarioBusiness).List(Me.Name).Select(Function(x) x.Codigo).ToList()
        If selecao.Count > 0 Then faltasRelatorioList = faltasRelatorioList.Where(Function(x) selecao.Contains(x.Codigo)).ToList
        If faltasRelatorioList.Count = 0 Then
            MsgBox("Nenhum registro encontrado!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Rows are ordered by name or by code, then by start date within each employee.
        If alfabeticaRadioButton.Checked Then
            faltasRelatorioList = faltasRelatorioList.OrderBy(Function(x) x.NOME).ThenBy(Function(x) x.INICIO).ToList
        Else
            faltasRelatorioList = faltasRelatorioList.OrderBy(Function(x) x.Codigo).ThenBy(Function(x) x.INICIO).ToList
        End If
        Dim report As New Stimulsoft.Report.StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Faltas.mrt")
        ' The template's own connections are cleared, so the report reads only the data registered
        ' below.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        ' The grouping is passed as "Seção", "Função" or empty; the two boxes are kept mutually
        ' exclusive.
        report.Dictionary.Variables("Agrupamento").Value = If(secaoCheckBox.Checked, "Seção", If(funcaoCheckBox.Checked, "Função", ""))
        report.RegData("Firma", (New FirmaBusiness).GetFirma())
        report.RegData("Faltas", faltasRelatorioList)
        ' The report must be compiled before Show, and the flyout closes once the report is
        ' displayed.
        report.Compile()
        report.Show()
        FlyoutPanel1.HidePopup()
    End Sub

#End Region

End Class

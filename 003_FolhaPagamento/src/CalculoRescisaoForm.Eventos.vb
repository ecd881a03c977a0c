Imports Business

''' <summary>
''' The termination screen's entry: the employee's code loads his data and the choices saved for
''' him, the calculation type and dates are checked as on the monthly calculation, the base boxes
''' take amounts, and the print menu hands the calculated termination to its report.
''' </summary>
Partial Public Class CalculoRescisaoForm

#Region "Funcionário"

    ''' <summary>
    ''' Each change of the code reloads the screen: name, check digit, warnings and the bases grid
    ''' are cleared first. When no employee is found, the method exits before any lookup below, so
    ''' the screen is left blank.
    ''' </summary>
    Private Sub codigoTextBox_TextChanged(sender As Object, e As EventArgs) Handles codigoTextBox.TextChanged
        ' An empty box skips the lookup. Any other text goes to GetFuncionario exactly as typed.
        Dim funcionario = If(codigoTextBox.Text = "", Nothing, (New FuncionarioBusiness).GetFuncionario(codigoTextBox.Text))
        nomeTextBox.Text = If(funcionario Is Nothing, "", funcionario.Nome)
        digitoTextBox.Text = If(funcionario Is Nothing, "", funcionario.Digito)
        avisoTextBox.Text = ""
        baseGridControl.DataSource = Nothing
        If funcionario Is Nothing Then Exit Sub
        ' The items the checks of Verificando and CalculaValores look for.
        If itemList.Count = 0 Then itemList = If((New ItemBusiness).List(), New List(Of Item))

        ' Warnings only: they do not stop the calculation.
        Dim avisos As New List(Of String)
        ' A warning is added when there is no dismissal date, or when its month or year differs
        ' from [Shared].Mes and [Shared].Ano. For example, a dismissal in month 2 with competence
        ' month 3 is reported as out of competence.
        If Not funcionario.DataDemissao.HasValue Then
            avisos.Add("Funcionário sem data de demissão.")
        ElseIf funcionario.DataDemissao.Value.Month <> [Shared].Mes Or funcionario.DataDemissao.Value.Year <> [Shared].Ano Then
            avisos.Add("Data de demissão (" & funcionario.DataDemissao.Value.ToString("dd/MM/yyyy") & ") fora da competência.")
        End If
        If funcionario.DataAvisoPrevio.HasValue Then avisos.Add("Aviso prévio em " & funcionario.DataAvisoPrevio.Value.ToString("dd/MM/yyyy") & ".")
        ' The digit box was just filled from the employee. Val turns an empty or non-numeric digit
        ' into 0 before CInt.
        Dim calculo = (New CalculoBusiness).VerificaCalculoRescisao(codigoTextBox.Text, CInt(Val(digitoTextBox.Text)))
        If calculo IsNot Nothing Then avisos.Add("Rescisão já calculada na competência " & calculo.Mes.ToString.PadLeft(2, "0") & "/" & calculo.Ano & ".")
        ' Warnings are shown one per line. With no warnings the box stays empty.
        avisoTextBox.Text = String.Join(vbCrLf, avisos)

        ' The choices saved at the last calculation, else the base kept for the competence.
        Dim salva As MarcacaoCalculoRescisorio = Nothing
        ' A failure reading the saved choices is shown and then treated as having none, so the
        ' Else branch below loads the bases instead.
        Try
            salva = (New MarcacaoCalculoRescisorioBusiness).GetMarcacao(CInt(codigoTextBox.Text))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        If salva IsNot Nothing Then
            ' Keeping the loaded record in marcacao lets GravaMarcacao refill this same object
            ' before inserting or updating it.
            marcacao = salva
            ' A box is checked only when the stored value is exactly 1. Nothing, 0 or any other
            ' number leaves it unchecked.
            Dim marca = Sub(c As CheckBox, v As Integer?) c.Checked = (v.GetValueOrDefault = 1)
            marca(dataDesligamentoTrabCheckBox, salva.C1)
            marca(salarioProporcionalCheckBox, salva.SalarioProporcional)
            marca(feriasProporcionaisCheckBox, salva.FeriasProporcionais)
            marca(sobreFeriasPropCheckBox, salva.SobreFeriasProp)
            marca(feriasVencidasCheckBox, salva.FeriasVencidas)
            marca(sobreFeriasVencidasCheckBox, salva.SobreFeriasVencidas)
            marca(licencaPremioCheckBox, salva.LicencaPremio)
            marca(ferias13sobreAvisoPrevioCheckBox, salva.Ferias13sobreAvisoPrevio)
            marca(avisoPrevioIndeEmpreCheckBox, salva.AvisoPrevioIndeEmpre)
            marca(feriasVencidasDobroCheckBox, salva.FeriasVencidasDobro)
            marca(sobreFeriasVencidasDobroCheckBox, salva.SobreFeriasVencidasDobro)
            marca(salarioAvisoPrevioIndenizadoCheckBox, salva.SalarioAvisoPrevioIndenizado)
            marca(dataAvisoPrevioCheckBox, salva.DataAvisoPrevio)
            marca(manterCalculoMesCheckBox, salva.ManterCalculoMes)
            marca(media13CheckBox, salva.Media13)
            marca(rescisaoProfessorEventualCheckBox, salva.RescisaoProfessorEventual)
            ' Stored values 1, 2 and 3 select one term layout. GravaMarcacao stores 0 when no
            ' option is checked, and 0 or Nothing leaves the radio buttons as they were.
            Select Case salva.TermoDeRescisao.GetValueOrDefault
                Case 1 : anexoRadioButton.Checked = True
                Case 2 : anexoIRadioButton.Checked = True
                Case 3 : anexoIPortariaRadioButton.Checked = True
            End Select
            ' Each saved amount is shown with two decimals in the base boxes.
            baseCalculoFinsRescTextBox.Text = FormatDecimal(salva.BaseCalculoFinsResc, 2)
            baseCalculoFeriasPropTextBox.Text = FormatDecimal(salva.BaseCalculoFeriasProp, 2)
            baseCalculo13TextBox.Text = FormatDecimal(salva.BaseCalculo13, 2)
            basePrev13TextBox.Text = FormatDecimal(salva.B4, 2)
            baseCalculadaTextBox.Text = FormatDecimal(salva.BaseCalculada, 2)
            remMesAntAfastTextBox.Text = FormatDecimal(salva.RemMesAntAfast, 2)
            baseCalculoLicPreTextBox.Text = FormatDecimal(salva.BaseCalculoLicPre, 2)
        Else
            ' Without saved choices, all seven boxes restart at zero. Only the calculated base and
            ' the previous month's remuneration come from VerificaBaseCalculo, and only when it
            ' returns a row.
            Dim tb = (New TbRescisaoBusiness).VerificaBaseCalculo(CInt(codigoTextBox.Text))
            For Each caixa In {baseCalculoFinsRescTextBox, baseCalculoFeriasPropTextBox, baseCalculo13TextBox, basePrev13TextBox, baseCalculadaTextBox, remMesAntAfastTextBox, baseCalculoLicPreTextBox}
                caixa.Text = "0,00"
            Next
            If tb IsNot Nothing Then
                baseCalculadaTextBox.Text = FormatDecimal(tb.BaseCalculo, 2)
                remMesAntAfastTextBox.Text = FormatDecimal(tb.RemMesAnt, 2)
            End If
        End If
        ' The grid list is kept in baseCalculoRescisorioList because the BaseCalculo13 report
        ' registers this same list.
        baseCalculoRescisorioList = (New BaseCalculoRescisorioBusiness).List(funcionario.Codigo, CInt(Val(funcionario.Digito)))
        baseGridControl.DataSource = baseCalculoRescisorioList
    End Sub

    Private Sub codigoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoTextBox.KeyDown
        ' Only Enter is handled here; every other key is ignored.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Enter on an empty code opens the search dialog for the current competence. When nothing
        ' is chosen there, focus stays on the code box.
        If codigoTextBox.Text = "" Then
            Dim pesquisa As New PesquisaFuncionarioForm With {.Ano = [Shared].Ano, .Mes = [Shared].Mes}
            pesquisa.ShowDialog()
            ' Setting Text raises codigoTextBox_TextChanged at once, so the employee is loaded
            ' before focus moves on.
            If pesquisa.codigo IsNot Nothing Then codigoTextBox.Text = pesquisa.codigo
            pesquisa.Dispose()
        End If
        If codigoTextBox.Text <> "" Then tipoCalculoTextBox.Focus()
    End Sub

    Private Sub Numeros_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoTextBox.KeyPress, tipoCalculoTextBox.KeyPress
        ' When SoNumeros returns 0, Handled keeps the typed character out of the box.
        If SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub desmarcarTodosCheckBox_CheckStateChanged(sender As Object, e As EventArgs) Handles desmarcarTodosCheckBox.CheckStateChanged
        ' Marks or clears every parcel the screen shows.
        For Each c As Control In Frame2.Controls
            ' Only direct children of Frame2 are visited, and the master box itself is skipped.
            ' Hidden boxes keep their current state.
            If TypeOf c Is CheckBox AndAlso c IsNot desmarcarTodosCheckBox AndAlso c.Visible Then CType(c, CheckBox).Checked = desmarcarTodosCheckBox.Checked
        Next
    End Sub

#End Region

#Region "Tipo de cálculo e datas"

    Private Sub tipoCalculoTextBox_TextChanged(sender As Object, e As EventArgs) Handles tipoCalculoTextBox.TextChanged
        ' Only the termination types (30, 31) are calculated here.
        tipoCalculoDescricaoTextBox.Text = If(tipoCalculoTextBox.Text = "", "", (New TipoCalculoBusiness).GetDescricao(tipoCalculoTextBox.Text, " And (Id = 30 Or Id = 31)") & "")
        ' The extra filter limits GetDescricao to ids 30 and 31, and & "" turns a missing
        ' description into an empty string. An invalid code therefore leaves IdTipoCalculo at its
        ' previous value.
        If tipoCalculoDescricaoTextBox.Text <> "" Then IdTipoCalculo = CInt(tipoCalculoTextBox.Text)
    End Sub

    Private Sub tipoCalculoTextBox_LostFocus(sender As Object, e As EventArgs) Handles tipoCalculoTextBox.LostFocus
        ' Load writes 0 when the movement has no termination type yet: the box is then just empty.
        If Val(tipoCalculoTextBox.Text) = 0 Then
            tipoCalculoTextBox.Text = ""
        ElseIf tipoCalculoDescricaoTextBox.Text = "" Then
            ' A nonzero code with no description is rejected. Clearing the box raises TextChanged,
            ' which blanks the description too.
            MsgBox("Tipo de cálculo inválido.", MsgBoxStyle.Information)
            tipoCalculoTextBox.Text = ""
        End If
    End Sub

    Private Sub tipoCalculoTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles tipoCalculoTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Enter on an empty type opens the search through the button. Focus moves to the payment
        ' date only once a type is set.
        If tipoCalculoTextBox.Text = "" Then tipoCalculoButton.PerformClick()
        If tipoCalculoTextBox.Text <> "" Then dataPagamentoTextBox.Focus()
    End Sub

    Private Sub tipoCalculoButton_Click(sender As Object, e As EventArgs) Handles tipoCalculoButton.Click
        Dim tela As New PesquisaTipoCalculoForm
        tela.ShowDialog()
        ' The chosen code is written only when the dialog returns one.
        If tela.Codigo IsNot Nothing AndAlso tela.Codigo <> "" Then tipoCalculoTextBox.Text = tela.Codigo
        tela.Dispose()
        ' Focus stays on the type box while no type has been chosen.
        If tipoCalculoTextBox.Text = "" Then tipoCalculoTextBox.Focus()
    End Sub

    Private Sub Datas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataPagamentoTextBox.KeyPress, dataFechamentoTextBox.KeyPress
        ' SoData receives the box itself along with the key code. A result of 0 drops the
        ' keystroke.
        If SoData(sender, Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub Datas_KeyDown(sender As Object, e As KeyEventArgs) Handles dataPagamentoTextBox.KeyDown, dataFechamentoTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Enter moves from the payment date to the closing date, and from the closing date to the
        ' first base box.
        If sender Is dataPagamentoTextBox Then
            dataFechamentoTextBox.Focus()
        Else
            baseCalculoFinsRescTextBox.Focus()
        End If
    End Sub

    Private Sub Datas_LostFocus(sender As Object, e As EventArgs) Handles dataPagamentoTextBox.LostFocus, dataFechamentoTextBox.LostFocus
        Dim caixa As TextBox = CType(sender, TextBox)
        ' An empty date is accepted, so leaving the box blank raises no message.
        If caixa.Text = "" Then Exit Sub
        Dim nome As String = If(caixa Is dataPagamentoTextBox, "Pagamento", "Fechamento")
        ' As on the monthly calculation, the dates fall in the competence.
        If Not IsDate(caixa.Text) Then
            MsgBox("Data de " & nome & " Inválida!", vbInformation)
            caixa.Text = ""
        ElseIf Month(CDate(caixa.Text)) <> [Shared].Mes Or Year(CDate(caixa.Text)) <> [Shared].Ano Then
            MsgBox("Favor preencher a data do " & nome & " referente à competência " & [Shared].Mes & "/" & [Shared].Ano & " !", vbInformation)
            caixa.Text = ""
        End If
    End Sub

#End Region

#Region "Bases"

    Private Sub Bases_TextChanged(sender As Object, e As EventArgs) Handles baseCalculoFinsRescTextBox.TextChanged, baseCalculoFeriasPropTextBox.TextChanged, baseCalculo13TextBox.TextChanged, baseCalculoLicPreTextBox.TextChanged, remMesAntAfastTextBox.TextChanged
        ' Typed digits fill the amount from the cents up ("12345" shows "123,45").
        If CType(sender, TextBox).Focused Then Utils.TextBoxMoeda(sender)
    End Sub

    Private Sub Bases_KeyPress(sender As Object, e As KeyPressEventArgs) Handles baseCalculoFinsRescTextBox.KeyPress, baseCalculoFeriasPropTextBox.KeyPress, baseCalculo13TextBox.KeyPress, baseCalculoLicPreTextBox.KeyPress, remMesAntAfastTextBox.KeyPress, basePrev13TextBox.KeyPress
        If SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Bases_Click(sender As Object, e As EventArgs) Handles baseCalculoFinsRescTextBox.Click, baseCalculoFeriasPropTextBox.Click, baseCalculo13TextBox.Click, baseCalculoLicPreTextBox.Click, remMesAntAfastTextBox.Click
        ' The caret is put at the end so that new digits are appended on the cents side.
        CType(sender, TextBox).SelectionStart = CType(sender, TextBox).Text.Length
    End Sub

    Private Sub Bases_KeyDown(sender As Object, e As KeyEventArgs) Handles baseCalculoFinsRescTextBox.KeyDown, baseCalculoFeriasPropTextBox.KeyDown, baseCalculo13TextBox.KeyDown, baseCalculoLicPreTextBox.KeyDown, remMesAntAfastTextBox.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Enter on the last base box moves to the toolbar and selects the calculate button. The
        ' other boxes move forward in tab order and wrap around at the end.
        If sender Is remMesAntAfastTextBox Then
            botoesToolStrip.Focus()
            calcularButton.Select()
        Else
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region

#Region "Impressão"

    Private Sub Termos_Click(sender As Object, e As EventArgs) Handles termoRescisaoToolStripMenuItem.Click, termoHomologacaoToolStripMenuItem.Click, termoQuitacaoToolStripMenuItem.Click, demonstrativoLiquidacaoToolStripMenuItem.Click, baseCalculo13ToolStripMenuItem.Click
        ' Every report needs an employee code before anything is fetched.
        If codigoTextBox.Text = "" Then
            MsgBox("Selecione o funcionário(a)!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        Dim itens = (New CalculoBusiness).VerificaItemRescisao(codigoTextBox.Text, [Shared].Ano, [Shared].Mes)
        ' The termination terms need calculated items for the competence. The 13th-salary base
        ' report prints the grid's list instead, so it runs even without them.
        If sender IsNot baseCalculo13ToolStripMenuItem AndAlso (itens Is Nothing OrElse itens.Count = 0) Then
            MsgBox("Cálculo para funcionário(a) não efetuado!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim menu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        ' The report file name is built from the menu item and, for the termination term, from the
        ' layout radios. For example, anexoIRadioButton gives "TermoRescisaoAnexoI", and when
        ' neither anexoRadioButton nor anexoIRadioButton is checked the name ends in
        ' "AnexoIPortaria".
        Dim modelo As String = If(sender Is termoRescisaoToolStripMenuItem, "TermoRescisao" & If(anexoRadioButton.Checked, "", If(anexoIRadioButton.Checked, "AnexoI", "AnexoIPortaria")),
                               If(sender Is termoHomologacaoToolStripMenuItem, "TermoHomologacao", If(sender Is termoQuitacaoToolStripMenuItem, "TermoQuitacao", If(sender Is demonstrativoLiquidacaoToolStripMenuItem, "DemonstrativoLiquidacao", "BaseCalculo13"))))
        Dim report As New Stimulsoft.Report.StiReport
        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_" & modelo & ".mrt")
        ' Clearing the report's own databases makes it read only the data registered below.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        ' The menu caption becomes the title with its access-key ampersands removed.
        report.Dictionary.Variables("Titulo").Value = menu.Text.Replace("&", "")
        report.RegData("Firma", (New FirmaBusiness).GetFirma())
        ' The employee is read again from the code box, so the report shows the current record.
        report.RegData("Funcionario", New List(Of Funcionario) From {(New FuncionarioBusiness).GetFuncionario(codigoTextBox.Text)})
        If sender Is baseCalculo13ToolStripMenuItem Then
            report.RegData("BaseCalculo", baseCalculoRescisorioList)
        Else
            report.RegData("Rescisao", itens)
        End If
        ' The report is compiled after all data is registered and before it is shown.
        report.Compile()
        report.Show()
    End Sub

#End Region

End Class

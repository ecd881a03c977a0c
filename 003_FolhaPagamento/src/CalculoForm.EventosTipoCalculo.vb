' Drives the calculation-type part of the payroll calculation form: key filters and date masks on
' its text boxes, links between checkboxes, and the lookup that runs when a calculation type code
' is typed or picked. Entering a type validates it (type 21 only in December, no recalculation
' after an empenho, no duplicate calculation via MovimentoVerificaTipoCalculo), then TrataSSTab1
' shows only the tab page and options that fit that type. ValoresMediosFerias_calcular and
' AuxilioAlimentacao work through fields shared with the rest of the partial class (Total, Base,
' HRAS, Horas, ValorMediaFerias), so what they produce is read from those fields afterwards.
' Option Strict Off lets text be compared with numbers and lets untyped query results be read by
' property name.
Option Strict Off
Option Explicit On

Imports Business
Imports FolhaPagamento.Framework
Imports DevExpress.XtraEditors


Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Social security can only be calculated together with variable entries. Unchecking variable
    ''' entries therefore forces previdência off and locks it, and checking them again only unlocks
    ''' it, leaving it unchecked.
    ''' </summary>
    Private Sub lancamentosVariaveisCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lancamentosVariaveisCheckBox.CheckedChanged

        If Not lancamentosVariaveisCheckBox.Checked Then
            calcularPrevidenciaCheckBox.Checked = False
            calcularPrevidenciaCheckBox.Enabled = False
        Else
            calcularPrevidenciaCheckBox.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Birthday selection works by month, so checking it enables the month list and clears any
    ''' single employee code typed before.
    ''' </summary>
    Private Sub aniversariantesCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aniversariantesCheckBox.CheckedChanged
        If Not aniversariantesCheckBox.Checked Then
            mesComboBox.Enabled = False
        Else
            mesComboBox.Enabled = True
            funcionarioTextBox.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Shared by the employee and month boxes. Any key that Utils.SoNumeros turns into 0 is
    ''' swallowed, so only the characters it accepts reach the box.
    ''' </summary>
    Private Sub funcionarioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionarioTextBox.KeyPress, mesTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter pattern, but SoDecimal also receives the box itself.
    ''' </summary>
    Private Sub porcentagemTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles porcentagemTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Recomputes ValorMediaFerias from zero for one employee, looking only at items flagged "V"
    ''' (averaged values) or "H" (averaged hours).
    ''' </summary>
    Sub ValoresMediosFerias_calcular(ByVal funcionarioAtual As Funcionario)
        Me.ValorMediaFerias = 0


        Dim itemAtualVariavelFerias As List(Of Item) = itemList.Where(Function(x) x.VariavelFerias = "V" Or x.VariavelFerias = "H").ToList()
        For Each itemAtual As Item In itemAtualVariavelFerias
            Select Case itemAtual.VariavelFerias
                Case "V"

                    'Verifica se existe calculos anuais
                    Dim calculoAnualList As List(Of Calculo) = New CalculoBusiness().GetCalculoAnualCalcular(funcionarioAtual.Codigo, itemAtual.Codigo, Nothing)

                    ' An employee with no annual calculations for the item sums to zero, so the
                    ' item is skipped and nothing is saved for it.
                    Dim CTAcumulador As Decimal? = calculoAnualList.Sum(Function(x) x.Valor)
                    If CTAcumulador IsNot Nothing AndAlso CTAcumulador > 0 Then

                        ' The monthly average is the yearly total over 12, rounded to 2 places.
                        ' For example, 2400 accumulated gives 200.00.
                        Dim MediaAcumulada As String = FormatNumber(CTAcumulador / 12, 2)

                        ' This adds to the total, so figures left by earlier items are kept.
                        ValorMediaFerias += FormatNumber(CTAcumulador / 12, 2)

                        ' Dias is the sum of Horas from this employee's monthly entries in the
                        ' current movimento.
                        Dim Dias As Decimal = lancamentoMensalList.Where(Function(y) y.Funcionario = funcionarioAtual.Codigo And y.Movimento = Business.Shared.Movimento).Sum(Function(x) x.Horas)

                        ' Prorates the monthly average over a 30-day month. For example, 200.00 /
                        ' 30 * 15 days = 100.00. Only this prorated figure is saved, while
                        ' ValorMediaFerias received the full monthly average.
                        MediaAcumulada = (MediaAcumulada / 30) * Dias


                        'Grava as constantes do calculo
                        Dim mediaFeriasBusiness As New Business.MediaFeriasBusiness
                        result = mediaFeriasBusiness.Insert(funcionarioAtual, itemAtual, 0, MediaAcumulada, Business.Shared.Movimento)

                    End If

                ' Hour-based items average last year's hours (Ano - 1) plus last year's sick-leave
                ' hours, then turn them into money at the employee's hourly rate. Nothing is saved
                ' here; the result only goes into Total and ValorMediaFerias.
                Case "H"
                    'Verifica se existe calculos anuais
                    Dim calculoAnualList As List(Of Calculo) = New CalculoBusiness().GetCalculoAnualCalcular(funcionarioAtual.Codigo, itemAtual.Codigo, (Business.Shared.Ano - 1))
                    Dim HorasAcumulador As Decimal? = calculoAnualList.Sum(Function(x) x.Horas)
                    Dim auxSoma As Decimal? = New AuxilioDoencaBusiness().GetCalcularAnual(funcionarioAtual.Codigo, itemAtual.Codigo, (Business.Shared.Ano - 1)).Sum(Function(x) x.Horas)

                    ' A Nothing total compares as not true, so it is skipped the same way as zero.
                    If HorasAcumulador > 0 Then
                        Dim SomaAcumulada As Decimal = 0
                        If auxSoma IsNot Nothing Then SomaAcumulada = auxSoma
                        ' Example: 240 calculated hours plus 0 sick-leave hours gives 240 / 12 =
                        ' 20 average hours. The -1 digit count uses the regional default.
                        Dim Soma As String = FormatNumber((HorasAcumulador + SomaAcumulada) / 12, -1)
                        ' Base and HRAS are read right after these two calls, so the calls must
                        ' run first to set them for this employee and item.
                        base_de_calculo(funcionarioAtual, itemAtual)
                        fun_horas(itemAtual, funcionarioAtual, Nothing)
                        If HRAS <> 0 Then
                            ' Hourly rate times average hours. For example, Base 3000 and HRAS 200
                            ' give 15 per hour, and 15 * 20 = 300. A zero HRAS yields 0 instead of
                            ' dividing.
                            Total = (Base / HRAS) * Soma
                        Else
                            Total = 0
                        End If
                        ValorMediaFerias += Total
                    End If

            End Select
        Next
    End Sub

    Private Sub mesTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mesTextBox.TextChanged


    End Sub

    ''' <summary>
    ''' Grants the meal allowance only for items with Lancamento "F" and Geral "D" that have both a
    ''' salary ceiling and a value set. Base must already hold the employee's calculation base.
    ''' </summary>
    Public Sub AuxilioAlimentacao(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        If itemAtual.Lancamento = "F" And itemAtual.Geral = "D" Then
            If itemAtual.ReferenciaSalarial > 0 And itemAtual.ValorReferencia > 0 Then
                ' A CodFuncao missing from funcaoList gives no Provimento, which is not "3".
                Dim provimento As String = funcaoList.Where(Function(x) x.Codigo = CodFuncao).FirstOrDefault()?.Provimento
                ' Functions whose Provimento is "3" never receive the allowance through this path.
                If provimento <> "3" Then
                    Total = itemAtual.ValorReferencia.Value
                    ' Paid only below the ceiling. For example, with ReferenciaSalarial 2000 and
                    ' ValorReferencia 300, Base 1800 records 300. Base 2500 leaves Total at 0 and
                    ' exits before Grava12, so nothing is recorded.
                    If Base < itemAtual.ReferenciaSalarial Then
                        Total = itemAtual.ValorReferencia.Value
                    Else
                        Total = 0
                        Exit Sub
                    End If
                    ' Horas is cleared so Grava12 records a value with no hours.
                    Horas = 0
                    Grava12(funcionarioAtual, itemAtual)
                End If
            End If
        End If
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        ' An empty calculation box is taken to mean no calculation has been run in this session
        ' yet, so there is nothing to summarise.
        If calculoTextBox.Text = "" Then
            MsgBox("Efetue o cálculo para gerar um resumo!", MsgBoxStyle.Information, "Resumo do Cálculo")
            Exit Sub
        End If

        RelatorioCalculo()

    End Sub


    Private Sub tipoCalculoTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tipoCalculoTextBox.KeyDown
        ' Enter on an empty box opens the type search. A chosen code is written into the box,
        ' which fires TextChanged and its whole validation.
        If e.KeyCode = Keys.Enter Then
            If tipoCalculoTextBox.Text = "" Then

                Dim f = New PesquisaTipoCalculoForm
                Dim result = f.ShowDialog()
                If f.Codigo IsNot Nothing AndAlso f.Codigo <> "" Then
                    tipoCalculoTextBox.Text = f.Codigo
                End If
                f.Dispose()
            End If
        End If
        ' Runs on the same Enter press after any search, so focus jumps straight on once a type
        ' was picked. It goes to the payment date if that is empty, otherwise to the calculate
        ' button.
        If e.KeyCode = Keys.Enter Then
            If tipoCalculoTextBox.Text = "" Then
                tipoCalculoTextBox.Focus()
                Exit Sub
            Else
                If dataPagamentoTextBox.Text = "" Then
                    dataPagamentoTextBox.Focus()
                Else
                    botoesToolStrip.Focus()
                    calcularButton.Select()

                End If
            End If
        End If
    End Sub

    Private Sub tipoCalculoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tipoCalculoTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Every change of the type code revalidates it. Clearing the box re-enters this handler and
    ''' stops at the empty check, which keeps the resets inside it from recursing.
    ''' </summary>
    Private Sub tipoCalculoTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles tipoCalculoTextBox.TextChanged
        If tipoCalculoTextBox.Text = "" Then Exit Sub
        Dim filtro As String = ""
        ' The filter text is appended to the description query. Movimento 99 only accepts types
        ' 10, 20 and 21, and any other movimento rejects 10, 30 and 31. A rejected or unknown code
        ' returns no description and takes the Else branch.
        If [Shared].Movimento = 99 Then
            filtro = " And (Id = 10 Or ID = 20 Or ID = 21)"
        Else
            filtro = " And Id <> 10 And ID <> 30 And Id <> 31"
        End If

        If tipoCalculoTextBox.Text.Trim = "21" Then

            ' Leaves before any lookup, so the description, dates and tabs from the previous code
            ' stay on screen.
            If [Shared].Mes <> 12 Then
                MsgBox("O tipo de cálculo 21 - 13º Fechamento só pode ser calculado na competência de dezembro.", MsgBoxStyle.Exclamation, "Competência inválida")
                Exit Sub
            End If
        End If

        Dim descricao As String = New TipoCalculoBusiness().GetDescricao(tipoCalculoTextBox.Text, filtro)
        If descricao IsNot Nothing Then
            tipoCalculoDescricaoTextBox.Text = descricao

            ' Text is compared with 12 as a number under Option Strict Off. Retroactive payments
            ' are offered, and pre-checked, only for type 12 in movimento 19.
            If [Shared].Movimento = 19 AndAlso tipoCalculoTextBox.Text = 12 Then
                pagamentosRetroativoCheckBox.Enabled = True
                pagamentosRetroativoCheckBox.CheckState = CheckState.Checked
            Else
                pagamentosRetroativoCheckBox.Enabled = False
                pagamentosRetroativoCheckBox.CheckState = CheckState.Unchecked
            End If

            Dim movimento As Object = New MovimentoBusiness().VerificaEmpenhoCalculo(tipoCalculoTextBox.Text)
            If movimento IsNot Nothing Then

                ' The rescission screen skips the empenho block but still copies the dates below.
                If gbtela_aux = "calculorescisao" Then

                Else
                    ' A recorded empenho date means this type was already committed, so
                    ' recalculation is refused and the form is reset through limpar, with the code
                    ' left in the box.
                    If IsDate(movimento.GerouEmpenho) Then
                        MsgBox("Empenho gerado para este tipo de cálculo. Não é possível calcular novamente.", vbInformation)
                        GoTo limpar
                    End If
                End If

                If movimento.Pagamento IsNot Nothing Then dataPagamentoTextBox.Text = CDate(movimento.Pagamento)
                If movimento.Fechamento IsNot Nothing Then dataFechamentoTextBox.Text = CDate(movimento.Fechamento)
            End If

            If tipoCalculoTextBox.Text <> "" Then
                ' A blocked type is cleared so the user must choose again, and the Exit Sub skips
                ' TrataSSTab1.
                Dim VerificaCalculo As Boolean = MovimentoVerificaTipoCalculo(tipoCalculoTextBox.Text)

                If VerificaCalculo Then
                    tipoCalculoTextBox.Text = ""
                    If tipoCalculoTextBox.Enabled Then
                        tipoCalculoTextBox.Focus()
                    End If

                    Exit Sub
                End If
            End If
        Else
            tipoCalculoDescricaoTextBox.Text = ""
            dataFechamentoTextBox.Text = ""
            dataPagamentoTextBox.Text = ""
            aniversariantesCheckBox.CheckState = CheckState.Unchecked
            ' Same retroactive-payment rule as above, applied even when the code was not found.
            If [Shared].Movimento = 19 AndAlso tipoCalculoTextBox.Text = 12 Then
                pagamentosRetroativoCheckBox.Enabled = True
                pagamentosRetroativoCheckBox.CheckState = CheckState.Checked
            Else
                pagamentosRetroativoCheckBox.Enabled = False
                pagamentosRetroativoCheckBox.CheckState = CheckState.Unchecked
            End If

        End If

        TrataSSTab1()
        Exit Sub

' Reached only from the empenho check. It clears the fields and puts all three tab pages back,
' disabled, so no calculation options stay usable.
limpar:
        tipoCalculoDescricaoTextBox.Text = ""
        dataFechamentoTextBox.Text = ""
        dataPagamentoTextBox.Text = ""
        aniversariantesCheckBox.CheckState = CheckState.Unchecked


        TabControl.Enabled = False
        TabPage1.Parent = TabControl
        TabPage1.Enabled = False
        TabPage2.Parent = TabControl
        TabPage2.Enabled = False
        TabPage3.Parent = TabControl
        TabPage3.Enabled = False

        ' The index is counted back from the end of the tab collection.
        TabControl.SelectTab(TabControl.TabCount - 3)
        tipoCalculoTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Returns True when the type is blocked, after telling the user why. Any exception is
    ''' reported and treated as blocked.
    ''' </summary>
    Function MovimentoVerificaTipoCalculo(ByVal TipoCalculo As Integer) As Boolean

        Try

            Dim MovimentoObj As Movimento = New MovimentoBusiness().VerificaCalculo(TipoCalculo)

            If MovimentoObj IsNot Nothing Then
                MsgBox("Já existe neste movimento cálculo para o tipo: " & MovimentoObj.ID & " - " & MovimentoObj.Descricao & "." & vbCrLf & vbCrLf & "Selecione outro movimento ou altere o tipo de cálculo.", MsgBoxStyle.Information, "Folha de Pagamento")
                Return True
            End If

            If TipoCalculo = 40 Then
                'Tipo 40 pode de pende do REGIME
                Dim MovimentoObj1 As Movimento = New MovimentoBusiness().VerificaTipoCalculo40(TipoCalculo)
                If MovimentoObj1 IsNot Nothing Then
                    MsgBox("Já existe neste movimento calculo para o tipo: " & MovimentoObj1.ID & " - " & MovimentoObj1.Descricao & "  para prosseguir com este calculo por favor escolha outro movimento ou altere o tipo de cálculo.", MsgBoxStyle.Information, "Folha de Pagamento")
                    Return True
                End If
            End If

            ' Mid turns the number into text, so this catches every type whose first digit is 1.
            ' For example, 12 gives "1" and is checked, while 21 gives "2" and is not.
            If Mid(TipoCalculo, 1, 1) = 1 Then

                'Verificando para não ter cálculo de complementação da pensão alimentícia mais de 1 vez no mesmo Movimento

                Dim MovimentoObj2 As Movimento = New MovimentoBusiness().VerificaTipoCalculo1()
                If MovimentoObj2 IsNot Nothing Then
                    MsgBox("Já existe neste movimento calculo para o tipo: " & MovimentoObj2.ID & " - " & MovimentoObj2.Descricao & "  para prosseguir com este calculo por favor escolha outro movimento ou altere o tipo de cálculo.", MsgBoxStyle.Information, "Folha de Pagamento")
                    Return True
                End If
            End If

            Return False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Folha de Pagamento")
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Resets the shared options, then shows just the tab page that matches the type. Type 11 shows
    ''' page 1, type 12 shows page 2, and types 20, 21 and 22 show page 3. Type 40, and any other
    ''' code, leaves the tabs disabled. Types 11, 12 and 40 only take effect outside movimento 99.
    ''' </summary>
    Function TrataSSTab1()

        Try

            aniversariantesCheckBox.CheckState = CheckState.Unchecked
            obrigacoesPatronaisCheckBox.CheckState = CheckState.Checked
            obrigacoesPatronaisCheckBox.Enabled = True
            itemAdiantamentoTextBox.Text = ""

            ' Text is converted to a number for each comparison, and any conversion or control
            ' error is swallowed by the Catch below.
            If tipoCalculoTextBox.Text = 11 And [Shared].Movimento <> 99 Then

                TabControl.Enabled = True
                TabPage1.Parent = TabControl
                TabPage1.Enabled = True
                TabPage2.Parent = Nothing
                TabPage3.Parent = Nothing
                TabControl.SelectTab(TabPage1)
                obrigacoesPatronaisCheckBox.CheckState = CheckState.Unchecked
                obrigacoesPatronaisCheckBox.Enabled = False
                adiantamentoSalarialButton.Enabled = True

                ' Pre-fills the advance item from the CODVENDES property of the returned record.
                ' Setting the text also fills its description through
                ' itemAdiantamentoTextBox_TextChanged.
                Dim itemFixoObj As Object = New ItemBusiness().VerificaItemCalculo
                If itemFixoObj IsNot Nothing Then
                    itemAdiantamentoTextBox.Text = itemFixoObj.CODVENDES
                End If


                funcionarioTextBox.Focus()

            ElseIf tipoCalculoTextBox.Text = 12 And [Shared].Movimento <> 99 Then

                TabControl.Enabled = True
                TabPage1.Parent = Nothing
                TabPage2.Parent = TabControl
                TabPage2.Enabled = True
                TabPage3.Parent = Nothing

                TabControl.SelectTab(TabControl.TabCount - 2)
                funcionarioTextBox.Focus()

            ElseIf tipoCalculoTextBox.Text = 20 Or tipoCalculoTextBox.Text = 21 Or tipoCalculoTextBox.Text = 22 Then

                TabControl.Enabled = True
                TabPage1.Parent = Nothing
                TabPage2.Parent = Nothing
                TabPage3.Parent = TabControl
                TabPage3.Enabled = True
                TabControl.SelectTab(TabControl.TabCount - 1)
                funcionarioTextBox.Focus()

                ' The 13th-salary closing (21) disables the birthday, month and percentage
                ' options, which stay available for 20 and 22.
                If tipoCalculoTextBox.Text = 21 Then
                    aniversariantesCheckBox.Enabled = False
                    mesTextBox.Enabled = False
                    porcentagemTextBox.Enabled = False
                    Label2.Enabled = False
                    Label3.Enabled = False
                Else
                    aniversariantesCheckBox.Enabled = True
                    mesTextBox.Enabled = True
                    porcentagemTextBox.Enabled = True
                    Label2.Enabled = True
                    Label3.Enabled = True
                End If

                ' Type 22 keeps page 3 attached, but in movimento 99 the tabs are disabled again
                ' and focus returns to the type code.
                If tipoCalculoTextBox.Text = 22 And [Shared].Movimento = 99 Then
                    TabControl.Enabled = False
                    tipoCalculoTextBox.Focus()
                End If


            ElseIf tipoCalculoTextBox.Text = 40 And [Shared].Movimento <> 99 Then
                ' Type 40 runs without employer obligations and without any tab page options.
                obrigacoesPatronaisCheckBox.CheckState = CheckState.Unchecked
                obrigacoesPatronaisCheckBox.Enabled = False
                TabControl.Enabled = False
                funcionarioTextBox.Focus()


            Else
                TabControl.Enabled = False
                TabPage1.Parent = TabControl
                TabPage1.Enabled = False
                TabPage2.Parent = TabControl
                TabPage2.Enabled = False
                TabPage3.Parent = TabControl
                TabPage3.Enabled = False
                TabControl.SelectTab(TabControl.TabCount - 3)
            End If
            If tipoCalculoTextBox.Text = 10 Then
                funcionarioTextBox.Focus()
            End If

        Catch ex As Exception
            ' Se der erro nem mostra
        End Try

    End Function

    Private Sub dataPagamentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataPagamentoTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True

        ' Acts as a dd/mm/yyyy mask. When the text is 2 or 5 characters long, a slash is appended
        ' before the accepted digit lands, so typing 1,5,0 gives "15/0". Backspace (8) and
        ' rejected keys add no slash.
        If (Len(dataPagamentoTextBox.Text) = 2 Or Len(dataPagamentoTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataPagamentoTextBox.Text = dataPagamentoTextBox.Text & "/"
            ' Moving the caret to the end makes the typed digit go after the inserted slash.
            dataPagamentoTextBox.SelectionStart = Len(dataPagamentoTextBox.Text) + 1
        End If
    End Sub

    Private Sub dataFechamentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataFechamentoTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True

        ' Same dd/mm/yyyy mask as the payment date box.
        If (Len(dataFechamentoTextBox.Text) = 2 Or Len(dataFechamentoTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataFechamentoTextBox.Text = dataFechamentoTextBox.Text & "/"
            dataFechamentoTextBox.SelectionStart = Len(dataFechamentoTextBox.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' Enter on an empty box opens the item search with this form's name in gbtela. A chosen code
    ''' is copied into the box, which fills its description.
    ''' </summary>
    Private Sub itemAdiantamentoTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles itemAdiantamentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If itemAdiantamentoTextBox.Text = "" Then

                Dim tela As String = "CalculoForm"
                Dim pesquisa As New PesquisaItemForm
                pesquisa.gbtela = tela
                Dim result As DialogResult = pesquisa.ShowDialog()
                pesquisa.Dispose()
                If pesquisa.Codigo IsNot Nothing AndAlso pesquisa.Codigo <> "" Then
                    itemAdiantamentoTextBox.Text = pesquisa.Codigo
                    Exit Sub
                End If
            End If
        End If
    End Sub

    Private Sub itemAdiantamentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles itemAdiantamentoTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Looks up the description on every change, including when the box is cleared.
    ''' </summary>
    Private Sub itemAdiantamentoTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles itemAdiantamentoTextBox.TextChanged
        itemAdiantamentoDescricaoTextBox.Text = New ItemBusiness().GetDescricao(itemAdiantamentoTextBox.Text)
    End Sub
End Class

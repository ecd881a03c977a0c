' Pulls the IRRF base, PREV1 and withheld IRRF from an employee's other bonds into the form's
' shared calculation state, and computes the vacation one-third and pecúnia items. It also runs
' the form's load, selection and employee-code entry handlers. Both calculation routines work only
' through form-level fields: Base, PREV1, IRRFMultiploVinc, GravaIRRFBase, Horas and Total. They
' take the current employee and item, and write results through BasesItem or Grava12.
' CalculoFerias clears Base before use, while MultiploVinculo only adds to or overwrites Base,
' PREV1 and IRRFMultiploVinc, so the caller must have them in the intended starting state.
Imports Business

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every other bond returned by GetMultiploVinculo and sorts each stored calculation row
    ''' into PREV1, the IRRF Base or IRRFMultiploVinc. The rule for each row depends on Tipo,
    ''' TipoCalc, the row's own item table and whether itemList contains table 21/95 items. Rows
    ''' that add to Base are written through BasesItem. The function has no declared type and
    ''' returns True on every path that completes.
    ''' </summary>
    Public Function MultiploVinculo(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item, Optional ByVal Tipo As String = "")
        Dim listF As List(Of Funcionario)
        Dim FuncionarioMultiploVinculo As Funcionario

        ' Starts at 0 and ends holding the code of the last bond processed. Because of the
        ' descending order, that is the lowest code; it stays 0 when no bond is found.
        ChapaMultVincIRRF = 0

        listF = New FuncionarioBusiness().GetMultiploVinculo(funcionarioAtual)

        ' The order matters because several IRRFMultiploVinc branches assign instead of adding, so
        ' among matching rows the last one processed wins.
        For Each FuncionarioMultiploVinculo In listF.OrderByDescending(Function(x) x.Codigo).ToList
            Dim calculoList As List(Of Calculo)
            Dim calculoMensalList As List(Of Calculo)
            Dim TipoCalcMultVinc As String

            ChapaMultVincIRRF = FuncionarioMultiploVinculo.Codigo

            calculoList = New List(Of Calculo)
            calculoMensalList = New List(Of Calculo)
            TipoCalcMultVinc = ""

            ' With no TipoCalc, monthly calculations are used. Only when a bond has none are its
            ' termination calculations read, and finding some marks that bond as "REC" so the
            ' termination rules further down apply to it alone.
            If TipoCalc = "" Then
                calculoMensalList = New CalculoBusiness().GetCalculoMensal(FuncionarioMultiploVinculo.Codigo, Nothing, True, True, 0, 0, 0, Nothing, Nothing)
                calculoList.AddRange(calculoMensalList)
                If calculoMensalList.Count = 0 Then
                    calculoMensalList = New CalculoBusiness().GetCalculoRescisorio(FuncionarioMultiploVinculo.Codigo, Nothing)
                    calculoList.AddRange(calculoMensalList)
                    If calculoMensalList.Count > 0 Then
                        TipoCalcMultVinc = "REC"
                    End If
                End If
            ElseIf TipoCalc = "D" Then
                calculoMensalList = New CalculoBusiness().GetCalculo13(FuncionarioMultiploVinculo.Codigo, Nothing)
                calculoList.AddRange(calculoMensalList)
            ElseIf TipoCalc = "REC" Then
                ' Here the list is replaced instead of extended, which gives the same result
                ' because it was just created empty.
                calculoList = New CalculoBusiness().GetCalculoRescisorio(FuncionarioMultiploVinculo.Codigo, Nothing)
            End If

            For Each calculo As Calculo In calculoList
                Dim contaMultVinc, MultVinc As Integer
                Dim itemAtualBase As Item

                ' contaMultVinc counts table 21/95 items in itemList and decides which of the two
                ' rule sets below applies. It does not depend on the row, so every row of every
                ' bond uses the same rule set.
                contaMultVinc = itemList.Where(Function(x) x.CodigoTabela = "21" Or x.CodigoTabela = "95").Count
                MultVinc = itemList.Where(Function(x) x.CodigoTabela = "23" Or x.CodigoTabela = "20" Or x.CodigoTabela = "93" Or x.CodigoTabela = "94").Count
                ' Every calculo.Item is expected to exist in itemList: FirstOrDefault returns
                ' Nothing otherwise, and the property reads that follow would throw.
                itemAtualBase = itemList.Where(Function(x) x.Codigo = calculo.Item).FirstOrDefault
                ' In the "13_rotinamensal" mode, PREV1 is overwritten by each table 20/23/93/94
                ' row instead of summed. Only table 04 items subject to IRRF reach the base.
                If Tipo = "13_rotinamensal" Then
                    If itemAtualBase.CodigoTabela = "20" Or itemAtualBase.CodigoTabela = "23" Or itemAtualBase.CodigoTabela = "93" Or itemAtualBase.CodigoTabela = "94" Then
                        PREV1 = calculo.Valor
                    ElseIf itemAtualBase.IncideIRRF = "S" And itemAtualBase.CodigoTabela = "04" Then
                        GravaIRRFBase = 1
                        ' Item codes below 500 add to Base and codes from 500 up subtract from it.
                        ' Example: item 120 worth 1000 and item 510 worth 200 leave Base 800
                        ' higher.
                        If calculo.Item < 500 Then
                            Base = Base + calculo.Valor
                        Else
                            Base = Base - calculo.Valor
                        End If

                    End If
                Else
                    ' Used when itemList has no table 21/95 items: table 11/14/15 rows add to
                    ' PREV1, and any other row subject to IRRF goes to the base.
                    If contaMultVinc = 0 Then
                        If itemAtualBase.CodigoTabela = "11" Or itemAtualBase.CodigoTabela = "14" Or itemAtualBase.CodigoTabela = "15" Then
                            PREV1 = PREV1 + calculo.Valor
                        Else
                            If itemAtualBase.IncideIRRF = "S" Then
                                GravaIRRFBase = 1
                                If calculo.Item < 500 Then
                                    Base = Base + calculo.Valor
                                Else
                                    Base = Base - calculo.Valor
                                End If
                            End If
                        End If
                        ' Outside 13th-salary runs, rows whose own table is 13 or whose item table
                        ' is 16 are summed. In a "D" run, the table 13 value replaces the total
                        ' instead.
                        If TipoCalc <> "D" Then
                            If calculo.CodigoTabela = "13" Or itemAtualBase.CodigoTabela = "16" Then
                                IRRFMultiploVinc = IRRFMultiploVinc + calculo.Valor
                            End If
                        Else
                            If itemAtualBase.CodigoTabela = "13" Then
                                IRRFMultiploVinc = calculo.Valor
                            End If
                        End If
                    Else
                        ' Used when itemList has table 21/95 items. If the item being calculated
                        ' is not 21/95, PREV1 takes table 11/14 rows; if it is 21/95, PREV1 takes
                        ' table 20/23 rows.
                        If (itemAtualBase.CodigoTabela = "11" Or itemAtualBase.CodigoTabela = "14") And itemAtual.CodigoTabela <> "21" And itemAtual.CodigoTabela <> "95" Then
                            PREV1 = PREV1 + calculo.Valor
                        ElseIf (itemAtual.CodigoTabela = "21" Or itemAtual.CodigoTabela = "95") And (itemAtualBase.CodigoTabela = "20" Or itemAtualBase.CodigoTabela = "23") Then
                            PREV1 = PREV1 + calculo.Valor
                        ElseIf itemAtualBase.IncideIRRF = "S" Then
                            ' In 13th-salary runs, every item subject to IRRF goes to the base
                            ' except the PREV1-type tables 20/23/93/94.
                            If TipoCalc = "D" Then
                                If itemAtualBase.CodigoTabela <> "20" And itemAtualBase.CodigoTabela <> "23" And itemAtualBase.CodigoTabela <> "94" And itemAtualBase.CodigoTabela <> "93" Then
                                    GravaIRRFBase = 1
                                    If calculo.Item < 500 Then
                                        Base = Base + calculo.Valor
                                    Else
                                        Base = Base - calculo.Valor
                                    End If
                                End If
                            ElseIf TipoCalc = "REC" Or TipoCalcMultVinc = "REC" Then
                                ' In termination runs, table 04 items count only when the item
                                ' being calculated is 21/95. Other items count only when the
                                ' current item is not 21/93/94/95 and the row's item table is not
                                ' 04/20/23.
                                If itemAtualBase.CodigoTabela = "04" And (itemAtual.CodigoTabela = "21" Or itemAtual.CodigoTabela = "95") Then
                                    GravaIRRFBase = 1
                                    If calculo.Item < 500 Then
                                        Base = Base + calculo.Valor
                                    Else
                                        Base = Base - calculo.Valor
                                    End If
                                ElseIf itemAtualBase.CodigoTabela <> "04" And itemAtualBase.CodigoTabela <> "20" And itemAtualBase.CodigoTabela <> "23" And itemAtual.CodigoTabela <> "21" And itemAtual.CodigoTabela <> "93" And itemAtual.CodigoTabela <> "94" And itemAtual.CodigoTabela <> "95" Then
                                    GravaIRRFBase = 1
                                    If calculo.Item < 500 Then

                                        Base = Base + calculo.Valor
                                    Else
                                        Base = Base - calculo.Valor
                                    End If
                                End If
                            Else
                                ' In the remaining run types, every item subject to IRRF reaches
                                ' the base except tables 04/20/23/93/94.
                                If itemAtualBase.CodigoTabela <> "04" And itemAtualBase.CodigoTabela <> "20" And itemAtualBase.CodigoTabela <> "23" And itemAtualBase.CodigoTabela <> "93" And itemAtualBase.CodigoTabela <> "94" Then
                                    GravaIRRFBase = 1
                                    If calculo.Item < 500 Then
                                        Base = Base + calculo.Valor
                                    Else
                                        Base = Base - calculo.Valor
                                    End If
                                End If
                            End If
                        End If

                        ' These branches assign instead of adding, so IRRFMultiploVinc ends with
                        ' the last matching row's value and not a sum.
                        If TipoCalc <> "D" Then
                            If calculo.CodigoTabela = "13" Then
                                IRRFMultiploVinc = calculo.Valor
                            End If
                            If TipoCalc = "REC" Or TipoCalcMultVinc = "REC" Then
                                If calculo.CodigoTabela = "21" And itemAtual.CodigoTabela = "21" Then
                                    IRRFMultiploVinc = calculo.Valor
                                End If
                            End If
                        Else
                            If itemAtualBase.CodigoTabela = "13" Or itemAtualBase.CodigoTabela = "21" Then
                                IRRFMultiploVinc = calculo.Valor
                            End If
                        End If
                    End If

                End If
                ' BasesItem is called only for rows that touched Base. Resetting the flag
                ' afterwards keeps one row's decision from carrying over to the next.
                If GravaIRRFBase = 1 Then
                    BasesItem(calculo.Item, calculo.Horas, calculo.Valor, GravaIRRFBase, funcionarioAtual, itemAtual)

                End If
                GravaIRRFBase = 0
            Next

            ' Lets the form repaint and handle input between bonds during long runs.
            Application.DoEvents()
            TipoCalcMultVinc = ""


        Next
        Return True
    End Function
    ''' <summary>
    ''' Computes vacation-related items from the current monthly entry. If lancamentoMensalAtual is
    ''' Nothing, nothing is written, though Base and ValorMediaFerias are still zeroed. A positive
    ''' entry value is recorded as given. Otherwise the average values and the calculation base are
    ''' combined, adjusted to a 30-day month, then split by item table: 29 for one third of
    ''' vacation, 30 for the remaining vacation installment and 31 for pecúnia.
    ''' </summary>
    Public Sub CalculoFerias(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Dim parcela As Decimal
        Base = 0
        ValorMediaFerias = 0
        If lancamentoMensalAtual IsNot Nothing Then
            'a regra abaixo foi implementada para as ocorrências geradas a partir da trava anual de férias semelhante a trava 29, neste caso não é
            'necessário calcular as férias
            If lancamentoMensalAtual.Valor > 0 Then
                ' An entry that already carries a value is written unchanged through Grava12, with
                ' its own hours, and no calculation is done.
                Horas = lancamentoMensalAtual.Horas
                Total = lancamentoMensalAtual.Valor
                Grava12(funcionarioAtual, itemAtual)
            Else
                ' For terminations with no days worked, gbtela is set to "calcular" only while the
                ' two helper calls run, then cleared again.
                If TipoCalc = "REC" And TRABALHOU = 0 Then
                    gbtela = "calcular"
                End If

                ValoresMediosFerias(funcionarioAtual, itemAtual)
                BASE_DE_CALCULO(funcionarioAtual, itemAtual)

                If TipoCalc = "REC" And TRABALHOU = 0 Then
                    gbtela = ""
                End If
                Total = 0

                ' Base after the two calls is added to the average vacation amount, so the later
                ' rules apply to both together.
                Base = Base + ValorMediaFerias

                ' One third of vacation is calculated only when the month's entries include a
                ' table 11 or 14 occurrence.
                If itemAtual.CodigoTabela = 29 Then
                    contar = lancamentoMensalList.Where(Function(x) x.CodigoTabela = "11" Or x.CodigoTabela = "14").Count
                    If contar > 0 Then
                        If TipoCalc = "REC" And TRABALHOU = 0 Then
                            'Não é necessário calcular as férias proporcionais a que o funcionário já tenha direito antes de ser dispensado da empresa,
                            'a legislação trabalhista somente admite a concessão de férias após um ano de trabalho prestado na empresa.
                        Else
                            ' With no worked, leave or maternity days at all, an inconsistency is
                            ' logged. The jump skips the zero-base check and the write for this
                            ' item, and goes straight to the table 30 rules.
                            If TRABALHOU = 0 And DiasAfast = 0 And DiasMaternidade = 0 And DiasProMaternidade = 0 Then
                                InconsistenciaCalculo += 1
                                calculoTextBox.Text = calculoTextBox.Text & vbCrLf & "Não será calculado 1/3 de férias para o funcionário " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & vbCrLf
                                GoTo cai
                            Else
                                ' Scaling to 30 days is skipped only when IdTipoCalculo is 40 and
                                ' the base check box is checked.
                                If IdTipoCalculo <> 40 Or baseCheckBox.Checked = False Then
                                    If DiasAfast = 0 And DiasMaternidade = 0 And DiasProMaternidade = 0 And itemAtual.ValorIntegral = False Then
                                        If TRABALHOU < 30 Then
                                            ' TRABALHOU cannot be 0 here, because that case with
                                            ' no leave days jumped away above. Example: Base 1500
                                            ' with 15 days worked becomes 1500 / 15 * 30 = 3000.
                                            Base = Base / TRABALHOU * 30
                                        End If
                                    Else
                                        If [Shared].Empresa <> 32 And [Shared].Empresa <> 72 Then
                                            'Inserido a pedido do cliente para não multiplicar a BASE de 1/3 PARA OS CASOS DE AFASTADOS PARA APOSENTADOS
                                            If TRABALHOU < 30 Then
                                                ' Leave and maternity days join the divisor, and
                                                ' companies 32 and 72 are not scaled. Example: Base
                                                ' 2000, 10 days worked and 10 days off gives 2000 /
                                                ' 20 * 30 = 3000.
                                                Base = Base / (TRABALHOU + DiasAfast + DiasMaternidade + DiasProMaternidade) * 30
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        If Base = 0 Then
                            InconsistenciaCalculo += 1
                            calculoTextBox.Text = calculoTextBox.Text & vbCrLf & "O item " & itemAtual.Codigo & " - " & itemAtual.DescricaoDetalhada & " está sem base de cálculo, o item não será calculado para o funcionário " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & "!" & vbCrLf
                        Else
                            Horas = lancamentoMensalAtual.Horas

                            ' One third of a per-day value times the entry's days. Example: Base
                            ' 3000 with 30 days gives 1000; with 15 days it gives 500.
                            Total = Base / 30 * Horas / 3
                            Grava12(funcionarioAtual, itemAtual)
                        End If
                    End If
                End If
cai:
                ' The first table 29 entry of the month supplies the day count of the installment,
                ' even when several exist.
                If itemAtual.CodigoTabela = 30 Then

                    'Pega o primeiro ocorrencia rescisao, mesmo que tenha parcela remanescente de férias ela sera unica para caclculo
                    Dim ocorrenciaAtual = lancamentoMensalList.FirstOrDefault(Function(x) x.CodigoTabela = "29")
                    If ocorrenciaAtual IsNot Nothing Then
                        If Base = 0 Then
                            InconsistenciaCalculo += 1
                            calculoTextBox.Text = calculoTextBox.Text & vbCrLf & "O item " & itemAtual.Codigo & " - " & itemAtual.DescricaoDetalhada & " está sem base de cálculo, o item não será calculado para o funcionário " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & "!" & vbCrLf
                        Else
                            If DiasAfast = 0 And DiasMaternidade = 0 And DiasProMaternidade = 0 And itemAtual.ValorIntegral = False Then

                                ' Here the divisor is the installment's days, not the days worked.
                                ' Example: Base 1200 over a 12-day installment becomes 3000. When
                                ' TRABALHOU plus rDiasFeriasPecunia reaches 30, Base is left
                                ' unscaled.
                                If TRABALHOU + rDiasFeriasPecunia < 30 Then
                                    Base = Base / ocorrenciaAtual.Horas * 30
                                ElseIf ocorrenciaAtual.Horas < 30 Then
                                    'N6 - de acordo com a MP 1.074  de 24.07.2021 o pagamento da parcela de remanescente não é mais integral
                                    'pode ser parcial, ou seja, proporcional ao período trabalhado antes da demisão
                                End If
                            Else
                                If [Shared].Empresa <> 32 And [Shared].Empresa <> 72 Then
                                    'Inserido a pedido do cliente para não multiplicar a BASE de 1/3 PARA OS CASOS DE AFASTADOS PARA APOSENTADOS
                                    If TRABALHOU + rDiasFeriasPecunia < 30 Then
                                        Base = Base / (TRABALHOU + rDiasFeriasPecunia + DiasAfast + DiasMaternidade + DiasProMaternidade) * 30
                                    End If
                                End If
                            End If

                            ' The installment days become Horas for the written record.
                            parcela = ocorrenciaAtual.Horas

                            ' With VariavelFormula 3, an installment shorter than 30 days still
                            ' gets a full third. Example: Base 3000 with 20 days gives 1000 under
                            ' formula 3, and 3000 / 30 * 20 / 3 = 666.67 otherwise.
                            If itemAtual.VariavelFormula = 3 And ocorrenciaAtual.Horas < 30 Then
                                Total = Base / 3
                            Else
                                Total = (Base / 30 * parcela) / 3
                            End If
                            Horas = parcela
                            Grava12(funcionarioAtual, itemAtual)
                        End If
                    End If
                End If

                'Ferias Pecunia
                If itemAtual.CodigoTabela = 31 Then
                    'Pega o primeiro ocorrencia rescisao, mesmo que tenha parcela remanescente de férias ela sera unica para caclculo
                    Dim ocorrenciaAtual = lancamentoMensalList.FirstOrDefault(Function(x) x.CodigoTabela = "19")
                    ' Pecúnia uses the first table 19 entry of the month for its day count and
                    ' follows the same zero-base logging and 30-day scaling as the items above.
                    If ocorrenciaAtual IsNot Nothing Then
                        If Base = 0 Then
                            InconsistenciaCalculo += 1
                            calculoTextBox.Text = calculoTextBox.Text & vbCrLf & "O item " & itemAtual.Codigo & " - " & itemAtual.DescricaoDetalhada & " está sem base de cálculo, o item não será calculado para o funcionário " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & "!" & vbCrLf
                        Else
                            If DiasAfast = 0 And DiasMaternidade = 0 And DiasProMaternidade = 0 And itemAtual.ValorIntegral = False Then
                                If TRABALHOU + rDiasFeriasPecunia < 30 Then
                                    ' The divisor is days worked plus pecúnia days. Example: Base
                                    ' 1000 with 10 + 5 days becomes 1000 / 15 * 30 = 2000.
                                    Base = Base / (TRABALHOU + rDiasFeriasPecunia) * 30
                                End If
                            Else
                                If [Shared].Empresa <> 32 And [Shared].Empresa <> 72 Then
                                    'Inserido a pedido do cliente para gerar 1/3 para os casos de afastados para aposentados
                                    If TRABALHOU + rDiasFeriasPecunia < 30 Then
                                        Base = Base / (TRABALHOU + rDiasFeriasPecunia + DiasAfast + DiasMaternidade + DiasProMaternidade) * 30

                                    End If
                                End If
                            End If
                            parcela = ocorrenciaAtual.Horas
                            ' No division by 3: pecúnia is the full per-day value times its days.
                            ' Example: Base 3000 with 10 days gives 1000.
                            Total = Base / 30 * parcela
                            Horas = parcela
                            Grava12(funcionarioAtual, itemAtual)
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Centers the form, prefills the employee and reference month from shared state, and sets the
    ''' defaults for employer obligations and the calculation type.
    ''' </summary>
    Private Sub CalculoForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Activate()


        calculandoLabel.Text = ""

        If chapa <> 0 Then
            funcionarioTextBox.Text = chapa
        End If
        AnoIncorpTextBox.Text = [Shared].Ano
        MesIncorpTextBox.Text = [Shared].Mes
        MvtoIncorpLabel.Visible = False
        MovtoIncorpTextBox.Visible = False

        ' The combo is indexed from 0, so Mes is expected to be 1 to 12. This statement runs
        ' before On Error takes effect, so an out-of-range month is not caught by the handler
        ' below.
        mesComboBox.SelectedIndex = [Shared].Mes - 1

        On Error GoTo ErrorHandler


        Dim local As Integer = 0


        ' Employer obligations start checked only for calculation type 12 or movement 99.
        If IDTipoCal = 12 Or [Shared].Movimento = 99 Then
            obrigacoesPatronaisCheckBox.CheckState = CheckState.Checked
        Else
            obrigacoesPatronaisCheckBox.CheckState = CheckState.Unchecked
        End If

        Bloqueado = ""

        If IDTipoCal > 0 Then
            tipoCalculoTextBox.Text = IDTipoCal
        Else
            tipoCalculoTextBox.Text = ""
        End If
        Return

' Reached only through On Error; it disables the three action buttons so no calculation can start
' from a half-loaded form.
ErrorHandler:

        selecaoButton.Enabled = False
        calcularButton.Enabled = False
        consultarButton.Enabled = False

        geraSaldoNegativo = New CalculoBusiness().GeraSaldoNegativo

    End Sub

    ''' <summary>
    ''' Opens the selection dialog modally, telling it which form called it. Unselected employees
    ''' are always copied back; section and item codes are replaced only when the dialog returned a
    ''' list, otherwise the earlier selection stays.
    ''' </summary>
    Private Sub selecaoButton_Click(sender As Object, e As EventArgs) Handles selecaoButton.Click

        Dim form = New SelecaoForm
        form.gbtela = Me.Name
        Dim dialog = form.ShowDialog()
        funcionariosNaoSelecionadosList = form.funcionariosNaoSelecionadosList

        If form.secaoList IsNot Nothing Then
            secoesSelecionadas = (From x In form.secaoList
                                  Where x.Selecionado = True
                                  Select x.Codigo).ToList
        End If

        If form.itemList IsNot Nothing Then
            itensSelecionados = (From x In form.itemList
                                 Where x.Selecionado = True
                                 Select x.Codigo).ToList
        End If
        form.Dispose()
    End Sub

    Private Sub funcionarioTextBox_TextChanged(sender As Object, e As EventArgs) Handles funcionarioTextBox.TextChanged
        ' An empty box or zeros of up to five digits count as starting from employee 0 and check
        ' "all employees". Any other code clears both check boxes and shows that code in the
        ' label.
        If funcionarioTextBox.Text = "" Or funcionarioTextBox.Text = "0" Or funcionarioTextBox.Text = "00" Or funcionarioTextBox.Text = "000" Or funcionarioTextBox.Text = "0000" Or funcionarioTextBox.Text = "00000" Then
            todosCheckBox.Text = "Todos os funcionários a partir do [0]"
            todosCheckBox.CheckState = CheckState.Checked
        Else
            aniversariantesCheckBox.CheckState = CheckState.Unchecked
            todosCheckBox.CheckState = CheckState.Unchecked
            todosCheckBox.Text = "Todos os funcionários a partir do [" & funcionarioTextBox.Text & "]"
        End If

        ' The name is looked up on every change, including an empty box.
        nomeTextBox.Text = New FuncionarioBusiness().GetNome(funcionarioTextBox.Text)
    End Sub
    ''' <summary>
    ''' Pressing Enter in an empty box opens the employee search, and a chosen code fills the box.
    ''' In every case focus then moves to the calculation type if it is blank, or to the calculate
    ''' button.
    ''' </summary>
    Private Sub funcionarioTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles funcionarioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If funcionarioTextBox.Text = "" Then
                Dim form = New PesquisaFuncionarioForm
                Dim dialog = form.ShowDialog()

                If form.codigo IsNot Nothing AndAlso form.codigo <> "" Then
                    funcionarioTextBox.Text = form.codigo

                    If tipoCalculoTextBox.Text = "" Then
                        tipoCalculoTextBox.Focus()
                    Else
                        botoesToolStrip.Focus()
                        calcularButton.Select()
                    End If
                End If
                form.Dispose()
            Else
                If tipoCalculoTextBox.Text = "" Then
                    tipoCalculoTextBox.Focus()
                Else
                    botoesToolStrip.Focus()
                    calcularButton.Select()
                End If
            End If
        End If
    End Sub
    Private Sub decimoTerceiroRadioButton_Click(sender As Object, e As EventArgs) Handles decimoTerceiroRadioButton.Click

    End Sub



End Class

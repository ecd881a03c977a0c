' Computes and records payroll items for the calculation form: the validation and dialog handlers
' for the salary advance, calculation type and payment/closing dates, and the overtime, weekly
' rest (DSR), thirteenth-salary DSR and municipal salary complement routines. The calculation
' routines share form state such as Base, HRAS, HMOVTO, Horas, Total, TipoCalc and TRABALHOU. They
' fill Base first, then set Horas and Total, and finally call Grava12 or Grava16, which take the
' result from those fields. Hour quantities are kept in an hours.minutes decimal format, where
' 2.30 means two hours thirty minutes, and are converted to minutes before any averaging.
Imports Business

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    Private Sub itemAdiantamentoTextBox_LostFocus(sender As Object, e As System.EventArgs) Handles itemAdiantamentoTextBox.LostFocus
        ' Checks only when both the item code and its description are filled. Any incidence flag
        ' on the item makes it unusable for the advance: REMUN counts for any value other than
        ' "N", and SalarioMaternidade counts only for the text "Sim".
        If Me.itemAdiantamentoTextBox.Text <> "" And Me.itemAdiantamentoDescricaoTextBox.Text <> "" Then
            Dim itemEncontrado As Object = New ItemBusiness().verificaIncidencias(itemAdiantamentoTextBox.Text)
            If Not itemEncontrado Is Nothing Then
                Dim incidencia As String = ""

                If itemEncontrado.INCINSS = "S" Then
                    incidencia = "S"
                End If

                If itemEncontrado.INCRPPS = "S" Then
                    incidencia = "S"
                End If

                If itemEncontrado.INCFGTS = "S" Then
                    incidencia = "S"
                End If

                If itemEncontrado.INCIRRF = "S" Then
                    incidencia = "S"
                End If

                If itemEncontrado.REMUN <> "N" Then
                    incidencia = "S"
                End If

                If itemEncontrado.Variavel = "S" Then
                    incidencia = "S"
                End If

                If itemEncontrado.VariavelFerias = "S" Then
                    incidencia = "S"
                End If

                If itemEncontrado.VariavelLP = "S" Then
                    incidencia = "S"
                End If

                If itemEncontrado.SalarioMaternidade = "Sim" Then
                    incidencia = "S"
                End If

                If itemEncontrado.TetoConstitucional <> ETetoConstitucional.Nao Then
                    incidencia = "S"
                End If

                ' When a flag is set, the user is warned and focus returns to the item field.
                ' gbtela is also set to "ccalculo".
                If incidencia = "S" Then
                    incidencia = ""
                    MsgBox("Para calcular corretamente o Adiantamento é necessário que na Aba Incidencias, no cadastro do item selecionado, esteja preenchido com Não em todos os campos.", vbInformation)
                    gbtela = "ccalculo"
                    itemAdiantamentoTextBox.Focus()

                Else
                    Exit Sub
                End If
            Else
                MsgBox("Ocorreu uma falha ao carregar o item selecionado. Tente novamente, se o problema persistir, contate o Suporte.", vbInformation)
                itemAdiantamentoTextBox.Focus()
            End If

        End If
    End Sub
    Private Sub adiantamentoSalarialButton_Click(sender As System.Object, e As System.EventArgs) Handles adiantamentoSalarialButton.Click
        ' Both the item code and its looked-up description must be present before the advance can
        ' be generated.
        If itemAdiantamentoTextBox.Text = "" Then
            MsgBox("Para prosseguir o campo Item de Adiantamento deve estar preenchido com um item de Classificação 19.", vbInformation)
            itemAdiantamentoTextBox.Focus()
            Exit Sub
        End If

        If itemAdiantamentoDescricaoTextBox.Text = "" Then
            MsgBox("Item de Adiantamento inválido.", vbInformation)
            itemAdiantamentoTextBox.Focus()
            Exit Sub
        End If

        ' A result of 0 from VerificaAdiantamento means the monthly payroll has not been
        ' calculated yet, so the advance dialog is not opened.
        Dim resultado As Integer = New CalculoBusiness().VerificaAdiantamento()
        If resultado = 0 Then
            MsgBox("Para geração do Adiantamento Salarial é necessário que a Folha Mensal tenha sido calculada.", vbInformation)
        Else
            ' Empty dates default to the first ten characters of the current date-time text, which
            ' is the date part when the short date format is ten characters long.
            If dataPagamentoTextBox.Text = "" Then
                dataPagamentoTextBox.Text = Mid(Now, 1, 10)
            End If
            If dataFechamentoTextBox.Text = "" Then
                dataFechamentoTextBox.Text = Mid(Now, 1, 10)
            End If
            ' The dialog is modal and is disposed by the Using block once it closes.
            Using adto As New AdiantamentoForm(dataPagamentoTextBox.Text, dataFechamentoTextBox.Text, tipoCalculoTextBox.Text, itemAdiantamentoTextBox.Text, itemAdiantamentoDescricaoTextBox.Text)
                adto.ShowDialog()
            End Using
        End If
    End Sub
    Private Sub baseCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles baseCheckBox.CheckedChanged
        If baseCheckBox.Checked = True Then
            ' TipoCalculoLista is filled with the same strings in the same order as the combo, so
            ' an index found in the list is also valid as the combo's SelectedIndex.
            Dim TipoCalculoLista = New ArrayList()
            Dim calculos = CObj(New MovimentoBusiness().VerificaTpCalcTodosMovimentos())
            Me.TipoCalculoComboBox.Items.Clear()
            For Each tp In calculos
                ' Each entry reads "IdTipoCalculo - Descricao (Id)", so its first two characters
                ' are the start of IdTipoCalculo.
                TipoCalculoLista.Add(tp.IdTipoCalculo & " - " & tp.Descricao & " (" & tp.Id & ")")
                Me.TipoCalculoComboBox.Items.Add(tp.IdTipoCalculo & " - " & tp.Descricao & " (" & tp.Id & ")")
            Next
            Me.TipoCalculoComboBox.Enabled = True
            Me.TipoCalculoComboBox.Focus()
            Me.TipoCalculoComboBox.DropDownStyle = ComboBoxStyle.DropDownList
            ' An existing calculation type other than "0" is preselected by matching the first two
            ' characters of each entry against the text box.
            If Me.tipoCalculoTextBox.Text <> "0" And Me.tipoCalculoTextBox.Text <> "" Then
                For c As Integer = 0 To TipoCalculoLista.Count - 1
                    Dim TipoLista As String
                    TipoLista = TipoCalculoLista(c).ToString
                    If Mid(TipoLista, 1, 2) = tipoCalculoTextBox.Text Then
                        Me.TipoCalculoComboBox.SelectedIndex = c
                        Exit For
                    End If
                Next
            Else
                'Se Zero Selecionar o Primeiro Tipo de Calculo da Lista
                If Me.TipoCalculoComboBox.Items.Count > 0 Then
                    Me.TipoCalculoComboBox.SelectedIndex = 0
                End If
            End If

            Exit Sub
        Else
            ' Unchecking disables the combo and clears its selection, but keeps its items.
            Me.TipoCalculoComboBox.Enabled = False
            Me.TipoCalculoComboBox.SelectedIndex = -1
        End If

    End Sub
    Private Sub consultarButton_Click(sender As System.Object, e As System.EventArgs) Handles consultarButton.Click
        ' IdTipoCalculo keeps its previous value when the text box is empty.
        If Me.tipoCalculoTextBox.Text <> "" Then
            IdTipoCalculo = Me.tipoCalculoTextBox.Text
        End If
        Dim consultaCalculoform As New ConsultaCalculoForm
        If funcionarioTextBox.Text <> "" Then
            consultaCalculoform.CodigoFuncionario = CInt(funcionarioTextBox.Text)
        End If
        consultaCalculoform.IDTipoCal = IdTipoCalculo
        ' Opened modeless with Show, so this form stays usable while the query is open.
        consultaCalculoform.Show()
    End Sub
    Private Sub dataPagamentoTextBox_Leave(sender As System.Object, e As System.EventArgs) Handles dataPagamentoTextBox.Leave
        ' The payment date must fall in the competence month and year held in [Shared]. A month
        ' mismatch clears the field, while a year mismatch keeps the text; both return focus to
        ' the field.
        If Not IsDate(dataPagamentoTextBox.Text) Then
            MsgBox("Data de Pagamento Inválida!", vbInformation)
            dataPagamentoTextBox.Focus()
        Else
            Dim Mês As Object
            Dim AnoPagamento As Object

            Mês = Month(CDate(dataPagamentoTextBox.Text))
            AnoPagamento = Year(CDate(dataPagamentoTextBox.Text))

            If Mês <> [Shared].Mes Then
                MsgBox("Favor preencher a data do Pagamento referente o mês : " & [Shared].Mes & " !", vbInformation)
                dataPagamentoTextBox.Clear()
                dataPagamentoTextBox.Focus()
            ElseIf AnoPagamento <> [Shared].Ano Then
                MsgBox("Favor preencher o Ano do Pagamento referente ao Ano Atual : " & [Shared].Ano & " !", vbInformation)
                dataPagamentoTextBox.Focus()
            Else
                Exit Sub
            End If
        End If
    End Sub
    Private Sub dataFechamentoTextBox_Leave(sender As System.Object, e As System.EventArgs) Handles dataFechamentoTextBox.Leave
        ' Applies the same month and year rule as the payment date to the closing date.
        If Not IsDate(dataFechamentoTextBox.Text) Then
            MsgBox("Data de Fechamento Inválida!", vbInformation)
            dataFechamentoTextBox.Focus()
        Else
            Dim Mês As Object
            Dim AnoFechamento As Object

            Mês = Month(CDate(dataFechamentoTextBox.Text))
            AnoFechamento = Year(CDate(dataFechamentoTextBox.Text))

            If Mês <> [Shared].Mes Then
                MsgBox("Favor preencher a data do Fechamento referente o mês : " & [Shared].Mes & " !", vbInformation)
                dataFechamentoTextBox.Clear()
                dataFechamentoTextBox.Focus()
            ElseIf AnoFechamento <> [Shared].Ano Then
                MsgBox("Favor preencher o Ano do Fechamento referente ao Ano Atual : " & [Shared].Ano & " !", vbInformation)
                dataFechamentoTextBox.Focus()
            Else
                Exit Sub
            End If
        End If
    End Sub
    Public Sub HoraExtra(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        ' _12_Sim is 1 when a monthly, fixed or (for rescission) rescission entry exists. For a
        ' rescission with no entry, it becomes the year's hours for this item divided by 12,
        ' assigned to an Integer. Zero means nothing is calculated.
        Dim _12_Sim As Integer = 0

        If Me.lancamentoMensalAtual IsNot Nothing Or Me.lancamentoFixoAtual IsNot Nothing OrElse (TipoCalc = "REC" And lancamentoRescisorioAtual IsNot Nothing) Then
            _12_Sim = 1
        End If

        If _12_Sim = 0 And TipoCalc = "REC" And itemAtual.Rescisao = "Sim" Then
            Dim calculo = New CalculoBusiness().GetCalculoAnual(funcionarioAtual.Codigo, itemAtual.Codigo)

            Dim Horas = calculo.Sum(Function(x) x.Horas)
            ' Example: 30 hours in the year gives 30/12 = 2.5, which is converted to the Integer 2
            ' on assignment.
            _12_Sim = Horas / 12
        End If

        If _12_Sim > 0 Then

            If TipoCalc = "REC" Then
                ' A rescission with no days worked takes its base from the previous month, so
                ' January wraps to December of the previous year.
                If TRABALHOU = 0 Then
                    If [Shared].Mes <> 1 Then
                        mes = [Shared].Mes - 1
                        ano = [Shared].Ano
                    Else
                        mes = 12
                        ano = [Shared].Ano - 1
                    End If
                    BASE_DE_CALCULOResc(funcionarioAtual, itemAtual, baseCalculoList, ano, mes)
                Else
                    BASE_DE_CALCULO(funcionarioAtual, itemAtual)
                End If
            Else
                BASE_DE_CALCULO(funcionarioAtual, itemAtual)
            End If
            ' Clears the results before the item-specific branch, so items that don't match it are
            ' recorded with zero hours and value.
            Horas = 0
            Total = 0

            If itemAtual.Lancamento = "H" And itemAtual.Geral = "V" Then
                ' An empty Operador leaves without recording anything.
                If itemAtual.Operador = "" Then
                    Exit Sub
                End If

                FUN_HORAS(itemAtual, funcionarioAtual, Nothing)

                HMOVTO = 0
                HORAS_MOVTO(funcionarioAtual, itemAtual)

                ' For a rescission with no hours in the movement, the annual monthly average from
                ' _12_Sim is used instead.
                If HMOVTO = 0 And _12_Sim <> 0 And TipoCalc = "REC" And itemAtual.Rescisao = "Sim" Then
                    HMOVTO = _12_Sim
                End If

                ' Guards the division by HRAS below.
                If HRAS = 0 Then
                    HRAS = 1
                End If
                If itemAtual.Porcentagem <> 0 Then
                    If itemAtual.Operador = "1" Then
                        ' HMOVTO is split into whole hours and minutes. Example: Base 2200, HRAS
                        ' 220 and Porcentagem 150 give ValorH 15; HMOVTO 2.30 gives 15*2 +
                        ' (15/60)*30 = 37.5.
                        Dim Txt As String() = Split(Format(HMOVTO, "0.00"), ",")
                        Dim Int As String = Txt(0)
                        Dim dec As String = Txt(1)
                        Dim ValorH As Double = (CDbl(Base / HRAS) * itemAtual.Porcentagem) / 100
                        Dim vl1 As Double = ValorH * Int
                        Dim vl2 As Double = (ValorH / 60) * dec
                        Total = vl1 + vl2
                        Horas = HMOVTO
                    End If
                End If
                Grava12(funcionarioAtual, itemAtual)
            End If
        End If
    End Sub
    Public Sub DSR(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        ' Only base items that are linked to this item and pass ItemIntegraBaseDeCalculo are
        ' counted, each code once. With none, nothing is recorded.
        Dim codigosItensBase As List(Of Integer) = baseCalculoList.Where(Function(x) x.Item = itemAtual.Codigo AndAlso CalculoBusiness.ItemIntegraBaseDeCalculo(funcionarioAtual, itemAtual, x.ItemBase)).Select(Function(x) x.ItemBase).Distinct().ToList()

        If Not codigosItensBase.Any() Then
            Exit Sub
        End If

        ' Thirteenth-salary calculations ("D") use the per-hour average in CalcularDSR13 instead
        ' of the per-day average below.
        If Me.TipoCalc = "D" Then
            CalcularDSR13(funcionarioAtual, itemAtual, codigosItensBase)
            Exit Sub
        End If

        Dim calculoNegocio As New CalculoBusiness()
        ' Gathers the year's calculations for every base item, keeping only entries with both a
        ' positive value and positive hours.
        Dim calculos As List(Of Calculo) = codigosItensBase.SelectMany(Function(x) calculoNegocio.GetCalculoAnual(funcionarioAtual.Codigo, x)).Where(Function(x) x.Valor > 0 AndAlso x.Horas > 0).ToList()

        If Not calculos.Any() Then
            Exit Sub
        End If

        Dim primeiroDia As DateTime = New DateTime([Shared].Ano, [Shared].Mes, 1)
        Dim ultimoDia As DateTime = primeiroDia.AddMonths(1).AddDays(-1)
        Dim feriados As List(Of DateTime) = New FeriadoBusiness().List().Where(Function(x) x.DataFeriado >= primeiroDia AndAlso x.DataFeriado <= ultimoDia).Select(Function(x) x.DataFeriado.Date).Distinct().ToList()
        Dim dias As Integer = 0
        Dim domingos As Integer = 0
        Dim datac As DateTime = primeiroDia

        ' Each day of the competence month counts as either a rest day (Sunday or a listed
        ' holiday) or a working day. A holiday that falls on a Sunday is counted once.
        While datac <= ultimoDia
            If datac.DayOfWeek = DayOfWeek.Sunday Then
                domingos += 1
            ElseIf feriados.Contains(datac.Date) Then
                domingos += 1
            Else
                dias += 1
            End If
            datac = datac.AddDays(1)
        End While

        If dias <= 0 Then
            Exit Sub
        End If

        ' Example: 25 working days, 5 rest days and 500 in values give 20 per day, so Total = 100.
        ' 630 minutes (10.30) give 630/25*5 = 126 minutes, so Horas = 2.06.
        Dim totalValores As Decimal = calculos.Sum(Function(x) x.Valor)
        Dim valorMedioPorDia As Decimal = totalValores / dias
        Me.Total = Math.Round(valorMedioPorDia * domingos, 2, MidpointRounding.AwayFromZero)
        Dim totalHoras As Decimal = calculos.Sum(Function(x) HoraMinutoParaMinutos(x.Horas))
        Dim quantidadeHoras As Decimal = (totalHoras / dias) * domingos
        Me.Horas = MinutosParaHoraMinuto(quantidadeHoras)

        Grava12(funcionarioAtual, itemAtual)
    End Sub
    ''' <summary>
    ''' Converts hours.minutes to whole minutes, carrying minute parts of 60 or more into hours. For
    ''' example, 1.75 becomes 2 hours 15 minutes, that is 135 minutes.
    ''' </summary>
    Private Function HoraMinutoParaMinutos(ByVal quantidade As Decimal) As Decimal
        Dim horasInteiras As Integer = Decimal.ToInt32(Decimal.Truncate(quantidade))
        Dim minutos As Integer = System.Convert.ToInt32(Math.Round((quantidade - horasInteiras) * 100, 0))
        If minutos >= 60 Then
            horasInteiras = horasInteiras + (minutos \ 60)
            minutos = minutos Mod 60
        End If
        Return (horasInteiras * 60D) + minutos
    End Function
    ''' <summary>
    ''' Reverses HoraMinutoParaMinutos after rounding to whole minutes, so 135 becomes 2.15.
    ''' </summary>
    Private Function MinutosParaHoraMinuto(ByVal totalMinutos As Decimal) As Decimal
        Dim minutos As Integer = System.Convert.ToInt32(Math.Round(totalMinutos, 0))
        Dim horasInteiras As Integer = minutos \ 60
        Dim minutosRestantes As Integer = minutos Mod 60
        Return horasInteiras + (minutosRestantes / 100D)
    End Function

    ''' <summary>
    ''' Values the thirteenth-salary DSR at the average value per minute of the base items times the
    ''' minutes of the current thirteenth entry. It leaves without recording when there is no entry,
    ''' no hours or no qualifying calculation.
    ''' </summary>
    Private Sub CalcularDSR13(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item, ByVal codigosItensBase As IEnumerable(Of Integer))
        If codigosItensBase Is Nothing Then
            Exit Sub
        End If

        If lancamento13Atual Is Nothing Then
            Exit Sub
        End If

        Dim horasBase As Decimal = HoraMinutoParaMinutos(lancamento13Atual.Horas)

        If horasBase <= 0 Then
            Exit Sub
        End If

        Dim calculoNegocio As New CalculoBusiness()
        Dim calculos As List(Of Calculo) = codigosItensBase.Distinct().SelectMany(Function(x) calculoNegocio.GetCalculoAnual(funcionarioAtual.Codigo, x)).Where(Function(x) x.Valor > 0 AndAlso x.Horas > 0).ToList()

        If Not calculos.Any() Then
            Exit Sub
        End If

        Dim totalValores As Decimal = calculos.Sum(Function(x) x.Valor)
        Dim totalHoras As Decimal = calculos.Sum(Function(x) HoraMinutoParaMinutos(x.Horas))

        If totalHoras <= 0 Then
            Exit Sub
        End If

        ' Example: 600 over 1200 minutes gives 0.5 per minute; an entry of 8.00 (480 minutes)
        ' gives Total 240. Horas keeps the entry's original hours.minutes value.
        Dim valorMedioPorHora As Decimal = totalValores / totalHoras
        Me.Total = Math.Round(valorMedioPorHora * horasBase, 2, MidpointRounding.AwayFromZero)
        Me.Horas = lancamento13Atual.Horas

        ' Recorded with Grava16, unlike the other routines here, which use Grava12.
        Grava16(funcionarioAtual, itemAtual)
    End Sub
    Public Sub ComplementoSalarioMunicipal(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        ' Applies only to fixed ("F") items with Geral "D" that have a reference value, and skips
        ' functions whose Provimento is "3".
        If itemAtual.Lancamento = "F" And itemAtual.Geral = "D" Then
            If itemAtual.ValorReferencia.HasValue Then
                Dim funcaoAtual As Funcao = funcaoList.FirstOrDefault(Function(x) x.Codigo = CodFuncao)
                If funcaoAtual.Provimento Is Nothing OrElse funcaoAtual.Provimento <> "3" Then
                    Total = itemAtual.ValorReferencia
                    ' A partial month's Base is scaled to 30 days before comparing. Example: Base
                    ' 600 for 15 days becomes 1200, so a reference of 1500 gives Total 300. A Base
                    ' at or above the reference exits with Total 0 and nothing recorded.
                    If TRABALHOU <> 30 And TRABALHOU <> 0 Then
                        Base = (Base / TRABALHOU) * 30
                    End If
                    If Total > Base Then
                        Total -= Base
                    Else
                        Total = 0
                        Exit Sub
                    End If
                    Horas = 0
                    Grava12(funcionarioAtual, itemAtual)
                End If
            End If
        End If
    End Sub
End Class

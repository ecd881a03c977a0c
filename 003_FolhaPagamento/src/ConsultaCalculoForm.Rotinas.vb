Imports Business

''' <summary>
''' The consultation's refresh of the grid for the chosen calculation (ATUALIZA monthly,
''' ATUALIZA_13 13th salary, ATUALIZA_REC termination), its clearing, and the service time in the
''' period frozen by the Covid law.
''' </summary>
Partial Public Class ConsultaCalculoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>The employee's monthly calculation of the chosen year, month and movement.</summary>
    Sub ATUALIZA()
        Dim movto As Integer = CInt(Val(Split(Convert.ToString(movimentoComboBox.SelectedValue) & "-", "-")(0)))
        If movto = 0 Then movto = [Shared].Movimento
        Preenche(New CalculoBusiness().GetCalculoMensal(CInt(Val(codigoTextBox.Text)), Nothing, True, False, Ano, Mes, movto, Ano, Mes))
        Bases(New ValoresBusiness().VerificaBaseValores(codigoTextBox.Text, Ano, Mes))
    End Sub

    ''' <summary>The employee's 13th-salary calculation of the current competence.</summary>
    Sub ATUALIZA_13()
        Preenche(New CalculoBusiness().GetCalculo13(CInt(Val(codigoTextBox.Text)), Nothing))
        Bases(New ValoresBusiness().VerificaBaseValores_13(codigoTextBox.Text, Ano, Mes))
    End Sub

    ''' <summary>The employee's termination calculation of the current competence.</summary>
    Sub ATUALIZA_REC()
        Preenche(New CalculoBusiness().GetCalculoRescisorio(CInt(Val(codigoTextBox.Text)), Nothing))
        Bases(New ValoresBusiness().VerificaBaseValoresRescisao(codigoTextBox.Text, Ano, Mes))
    End Sub

    ' The Bases panel from the employee's VALORES row of the calculation (zeros without one).
    Private Sub Bases(ByVal valores As Valores)
        If valores Is Nothing Then valores = New Valores
        baseIRRFTextBox.Text = FormatNumber(If(valores.BaseIR, 0), 2)
        baseFGTSTextBox.Text = FormatNumber(If(valores.BaseFGTS, 0), 2)
        valorFGTSTextBox.Text = FormatNumber(If(valores.FGTS, 0), 2)
        baseFuncionarioTextBox.Text = FormatNumber(If(valores.BasePrevidenciaFunc, 0), 2)
        basePatronalTextBox.Text = FormatNumber(If(valores.BasePrevidencia, 0), 2)
    End Sub

    ' One line per item (earnings below 500 in Vencimento, discounts in Desconto) and a total line
    ' with the net pay.
    Private Sub Preenche(ByVal calculos As List(Of Calculo))
        If Ano = 0 Then Ano = [Shared].Ano
        If Mes = 0 Then Mes = [Shared].Mes
        itemList = If(New ItemBusiness().List(Mes), New List(Of Item))
        consultaCalculoList = New List(Of ConsultaCalculo)
        Dim vencimentos, descontos As Decimal
        For Each c In If(calculos, New List(Of Calculo)).OrderBy(Function(x) x.Item)
            Dim itemCalculo = itemList.Where(Function(x) x.Codigo = c.Item).FirstOrDefault
            Dim linha As New ConsultaCalculo With {.Item = c.Item, .Horas = FormatNumber(c.Horas, 2),
                .Descricao = c.Item & " - " & If(itemCalculo Is Nothing, "", itemCalculo.Descricao), .CODTAB = c.CodigoTabela}
            If c.Item < 500 Then
                linha.Vencimento = FormatNumber(c.Valor, 2) : vencimentos += c.Valor
            Else
                linha.Desconto = FormatNumber(c.Valor, 2) : descontos += c.Valor
            End If
            consultaCalculoList.Add(linha)
        Next
        consultaCalculoList.Add(New ConsultaCalculo With {.Descricao = "TOTAL", .Vencimento = FormatNumber(vencimentos, 2),
            .Desconto = FormatNumber(descontos, 2), .Liquido = FormatNumber(vencimentos - descontos, 2)})
        consultaGridControl.DataSource = consultaCalculoList
    End Sub

    ''' <summary>Clears the employee and the grid.</summary>
    Sub Limpar()
        descricaoTextBox.Text = ""
        consultaCalculoList = New List(Of ConsultaCalculo)
        consultaGridControl.DataSource = Nothing
        tempoServicoLabel.Text = "Tempo de Contribuição: "
    End Sub

    ''' <summary>
    ''' The service time that fell in the period frozen by LC 173/2020 (28/05/2020 to 31/12/2021),
    ''' from the admission (or dataInicio) to the competence, as "N Anos, N Mês(es), N Dia(s)".
    ''' </summary>
    Function Tempo_ServicoCovid(ByVal funcionarioAtual As Funcionario, ByVal dataInicio As Date?, ByVal tipo As String) As String
        Dim inicio As Date = New Date(2020, 5, 28), fim As Date = New Date(2021, 12, 31)
        If dataInicio IsNot Nothing AndAlso dataInicio.Value > inicio Then inicio = dataInicio.Value
        Dim fimCompetencia As Date = DateSerial(If(Ano = 0, [Shared].Ano, Ano), If(Mes = 0, [Shared].Mes, Mes) + 1, 0)
        If fimCompetencia < fim Then fim = fimCompetencia
        ANO_TRABCovid = 0 : MES_TRABCovid = 0 : DIAS_TRABCovid = 0
        If fim >= inicio Then
            Dim ate As Date = fim.AddDays(1)
            Dim meses As Integer = CInt(DateDiff(DateInterval.Month, inicio, ate))
            If inicio.AddMonths(meses) > ate Then meses -= 1
            ANO_TRABCovid = meses \ 12
            MES_TRABCovid = meses Mod 12
            DIAS_TRABCovid = (ate - inicio.AddMonths(meses)).Days
        End If
        Return ANO_TRABCovid & " Anos, " & MES_TRABCovid & " Mês(es), " & DIAS_TRABCovid & " Dia(s)"
    End Function

End Class

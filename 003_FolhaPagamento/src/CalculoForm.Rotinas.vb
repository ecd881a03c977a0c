Imports Business

''' <summary>
''' The calculation's routines that the other pieces of CalculoForm call and no piece holds: the run
''' over the selected employees (BtCalculoClick), the item loop (ITEM_CODVENDES), the bases, hours and
''' service time the item routines read, the writes to the calculation tables (Grava12/16/20) and the
''' statutory deductions (INSS/RPPS, IRRF) computed from the company's tables.
''' </summary>
Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    ' The leave flags live in VariaveisGlobais, where BASE_DE_CALCULO_calcular and the other screens
    ' read them; these names let the pieces that do not import it use them unqualified.
    Property LicencaMaternidade As String
        Get
            Return VariaveisGlobais.LicencaMaternidade
        End Get
        Set(value As String)
            VariaveisGlobais.LicencaMaternidade = value
        End Set
    End Property
    Property AuxilioDoenca As String
        Get
            Return VariaveisGlobais.AuxilioDoenca
        End Get
        Set(value As String)
            VariaveisGlobais.AuxilioDoenca = value
        End Set
    End Property
    Dim LicencaSaude As String = ""
    ' The employee's notice type (AFPAI07.TipoAvisoPrevio), read by the termination items.
    Dim TipoAvisoPrevio As String = ""

#Region "Run"
    ''' <summary>
    ''' Calculates the competence for the employees the screen selects: opens or updates the
    ''' movement of the calculation type, loads the period's lists, and for each employee clears the
    ''' previous result, runs Calculo, checks negative pay and, with "Obrigações patronais", the
    ''' employer values. A summary goes to calculoTextBox.
    ''' </summary>
    Public Sub BtCalculoClick()
        Dim inicio As Date = Now
        canccalc = False
        InconsistenciaCalculo = 0
        If gbtela <> "calcular" Then calculoTextBox.Text = ""
        If IsNumeric(tipoCalculoTextBox.Text) Then IdTipoCalculo = CInt(tipoCalculoTextBox.Text)
        If TipoCalc <> "REC" Then
            TipoCalc = If(decimoTerceiroRadioButton.Checked Or (IdTipoCalculo >= 20 And IdTipoCalculo <= 22), "D", "")
        End If
        TipoCalculo = TipoCalc
        Calc13 = If(TipoCalc = "D", "S", "")

        empresa = New EmpresaBusiness().GetLast
        firma = New FirmaBusiness().GetFirma
        itemList = New ItemBusiness().List()
        CodigosDeTabela(itemList)
        lancamentoMensalList = New LancamentoMensalBusiness().List()
        lancamentoFixoList = New LancamentoFixoBusiness().List()
        faixaSalarialList = New FaixaSalarialBusiness().List()
        secaoList = New SecaoBusiness().List()
        funcaoList = New FuncaoBusiness().List()
        baseCalculoList = New BaseCalculoreciBusiness().List()
        afastamentoList = New AfastamentoBusiness().List()
        advertenciasList = New AdvertenciasBusiness().List()
        bloqueioList = New BloqueioBusiness().List()
        If geraSaldoNegativo Is Nothing Then geraSaldoNegativo = New CalculoBusiness().GeraSaldoNegativo

        funcionarioList = New FuncionarioBusiness().List(False)
        If funcionarioList Is Nothing Then funcionarioList = New List(Of Funcionario)
        If funcionarioTextBox.Text <> "" AndAlso IsNumeric(funcionarioTextBox.Text) Then
            Dim codigo As Integer = CInt(funcionarioTextBox.Text)
            funcionarioList = funcionarioList.Where(Function(x) If(todosCheckBox.Checked, x.Codigo >= codigo, x.Codigo = codigo)).ToList
        Else
            SelecaoFuncionarios()
        End If
        If aniversariantesCheckBox.Checked Then
            funcionarioList = funcionarioList.Where(Function(x) x.DataAdmissao IsNot Nothing AndAlso x.DataAdmissao.Value.Month = [Shared].Mes).ToList
        End If
        funcionarioList = funcionarioList.OrderBy(Function(x) x.Codigo).ToList

        If gbtela <> "calcular" Then
            If Not MovimentoCria(dataPagamentoTextBox.Text, dataFechamentoTextBox.Text, IdTipoCalculo, funcionarioList.Count) Then Exit Sub
        End If
        IdMovimento = New MovimentoBusiness().GetIdMovimento(IdTipoCalculo)

        Trava(True)
        funcionarioProgressBar.Properties.Maximum = Math.Max(funcionarioList.Count, 1)
        Dim calculados As Integer = 0
        For Each funcionarioAtual As Funcionario In funcionarioList
            If canccalc Then Exit For
            calculandoLabel.Text = "Calculando: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome
            Application.DoEvents()
            If gbtela <> "calcular" Then Call New CalculoBusiness().Deletar(TipoCalc, "", funcionarioAtual.Codigo, IdMovimento)
            LimparVariaveis()
            If Calculo(funcionarioAtual) Then
                calculados += 1
                If gbtela <> "calcular" Then
                    VerNegativo(funcionarioAtual)
                    If obrigacoesPatronaisCheckBox.Checked Then
                        Utils.CalculaValores(TipoCalc, funcionarioAtual, gbtela, firma, funcionarioList, inssAdiantadoCheckBox.Checked, rppsAdiantadoCheckBox.Checked, mesesProporcional13, baseCalculoList, funcaoList, empresa, itemList, IdTipoCalculo, CalculoRescisaoForm)
                    End If
                End If
            End If
            funcionarioProgressBar.Position += 1
        Next
        If gbtela <> "calcular" Then MovimentoCria(dataPagamentoTextBox.Text, dataFechamentoTextBox.Text, IdTipoCalculo, calculados)
        Trava(False)

        tempoDeCalculo = CDec((Now - inicio).TotalSeconds)
        tempoLabel.Text = (Now - inicio).ToString("hh\:mm\:ss")
        calculandoLabel.Text = "Cálculo efetuado: " & calculados & " de " & funcionarioList.Count & " funcionário(s)."
        ResumoCalculo = calculandoLabel.Text & IIf(InconsistenciaCalculo > 0, " Inconsistências: " & InconsistenciaCalculo, "")
        calculoTextBox.Text &= vbCrLf & ResumoCalculo
    End Sub

    ''' <summary>
    ''' Calculates every item marked for the employee (AFPAI03.CALCULAR99, set by
    ''' ALIMENTA_CALCULAR99): earnings and other items first, then the pension contribution
    ''' (tables 11/14, 13th 23/20), then the income tax (tables 13 and 21), each by its table's
    ''' routine; the termination parcels only in a termination, the other tables by OUTRAS_CLASSI.
    ''' Items blocked for the employee or the role, or filtered by the selection, are skipped.
    ''' </summary>
    Public Function ITEM_CODVENDES(ByVal funcionarioAtual As Funcionario) As Boolean
        itemList = New ItemBusiness().List()
        If itemList Is Nothing Then Return False
        CodigosDeTabela(itemList)
        TipoAvisoPrevio = Convert.ToString(funcionarioAtual.TipoAvisoPrevio)
        SelecaoItens()
        Dim itens = itemList.Where(Function(x) x.Calcular99 = 1 AndAlso (itensSelecionados Is Nothing OrElse Not itensSelecionados.Any() OrElse Not itensSelecionados.Contains(x.Codigo))) _
                            .OrderBy(Function(x) OrdemItem(x)).ThenBy(Function(x) If(x.Prioridade, 0)).ThenBy(Function(x) x.Codigo).ToList
        For Each itemAtual As Item In itens
            If canccalc Then Exit For
            If BloqueioItensFuncoes(itemAtual) Then Continue For
            If BloqueioGeral(itemAtual) Then Continue For
            Horas = 0
            Total = 0
            Base = 0
            CODIVENDES = itemAtual
            Try
                Select Case itemAtual.CodigoTabela
                    Case "01"
                        SALARIO_BASE(funcionarioAtual, itemAtual)
                    Case "03", "08"
                        ' The family allowance is monthly pay: not in a 13th-salary run.
                        If TipoCalc <> "D" Then SALARIO_FAMILIA(funcionarioAtual, itemAtual)
                    Case "05"
                        ADICIONAL_TEMPSERV(funcionarioAtual, itemAtual)
                    Case "10"
                        SALARIO_HORAS(funcionarioAtual, itemAtual)
                    Case "24", "40"
                        InseriMaternidade(funcionarioAtual)
                    Case "41"
                        InseriAuxilioDoenca(funcionarioAtual, itemAtual)
                    Case "29", "30", "31"
                        If TipoCalc = "" Then CalculoFerias(funcionarioAtual, itemAtual) Else OUTRAS_CLASSI(funcionarioAtual, itemAtual)
                    Case "11", "14", "13"
                        ' The monthly contribution and tax: not in a 13th-salary run.
                        If TipoCalc <> "D" Then If itemAtual.CodigoTabela = "13" Then CALCULA_IRRF(funcionarioAtual, itemAtual) Else CALCULA_PREVIDENCIA(funcionarioAtual, itemAtual)
                    Case "20", "23", "21"
                        ' The 13th salary's contribution and tax: in a 13th-salary run or a termination.
                        If TipoCalc <> "" Then If itemAtual.CodigoTabela = "21" Then CALCULA_IRRF(funcionarioAtual, itemAtual) Else CALCULA_PREVIDENCIA(funcionarioAtual, itemAtual)
                    Case "32", "35", "36", "37", "39", "67", "76", "77", "82", "87", "88", "89"
                        If TipoCalc = "REC" Then ItensRescisorios(funcionarioAtual, itemAtual)
                    Case Else
                        OUTRAS_CLASSI(funcionarioAtual, itemAtual)
                End Select
            Catch ex As Exception
                ' One item's failure is reported and the employee's other items still run.
                InconsistenciaCalculo += 1
                calculoTextBox.Text &= vbCrLf & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ", item " & itemAtual.Codigo & ": " & ex.Message & vbCrLf
            End Try
        Next
        Return True
    End Function

    ' Table codes are compared as two digits ("01", "03"); a numeric column gives "1", "3".
    Private Shared Sub CodigosDeTabela(ByVal itens As List(Of Item))
        For Each x In If(itens, New List(Of Item))
            If x.CodigoTabela IsNot Nothing AndAlso x.CodigoTabela.Length = 1 Then x.CodigoTabela = "0" & x.CodigoTabela
        Next
    End Sub

    ' 0: earnings and other items; 1: pension contribution; 2: income tax.
    Private Function OrdemItem(ByVal itemAtual As Item) As Integer
        Select Case itemAtual.CodigoTabela
            Case "11", "14", "20", "23" : Return 1
            Case "13", "21" : Return 2
            Case Else : Return 0
        End Select
    End Function
#End Region

#Region "Writes"
    ''' <summary>
    ''' Records Horas and Total for the item in the run's table: AFPAI12 (monthly), AFPAI16 (13th,
    ''' TipoCalc "D"), AFPAI20 (termination, "REC") or AFPAI12_calcular (gbtela "calcular"). A zero
    ''' Total removes the employee's row for the item.
    ''' </summary>
    Public Sub Grava12(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        If funcionarioAtual Is Nothing OrElse itemAtual Is Nothing Then Exit Sub
        If TipoCalc = "D" Then
            Grava16(funcionarioAtual, itemAtual)
        ElseIf TipoCalc = "REC" Then
            Grava20(funcionarioAtual, itemAtual)
        Else
            Dim negocio As New CalculoBusiness
            Total = Math.Round(Total, 2, MidpointRounding.AwayFromZero)
            If gbtela = "calcular" Then
                negocio.DeleteCalcular(funcionarioAtual, itemAtual)
                If Total <> 0 Then result = negocio.InsertCalcular(funcionarioAtual, itemAtual, Horas, Total, FXIRRF)
            ElseIf negocio.GetCalculoMensal(funcionarioAtual.Codigo, itemAtual.Codigo, True, True, 0, 0, 0, Nothing, Nothing).Count > 0 Then
                result = If(Total = 0, negocio.Delete(funcionarioAtual, itemAtual, ""), negocio.Update(funcionarioAtual, itemAtual, Horas, Total, FXIRRF))
            ElseIf Total <> 0 Then
                result = negocio.Insert(funcionarioAtual, itemAtual, Horas, Total, FXIRRF)
            End If
        End If
    End Sub

    Public Sub Grava16(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        If funcionarioAtual Is Nothing OrElse itemAtual Is Nothing Then Exit Sub
        Dim negocio As New CalculoBusiness
        Total = Math.Round(Total, 2, MidpointRounding.AwayFromZero)
        If negocio.GetCalculo13(funcionarioAtual.Codigo, itemAtual.Codigo).Count > 0 Then
            result = If(Total = 0, negocio.Delete13(funcionarioAtual, itemAtual, ""), negocio.Update13(funcionarioAtual, itemAtual, Horas, Total, FXIRRF))
        ElseIf Total <> 0 Then
            result = negocio.Insert13(funcionarioAtual, itemAtual, Horas, Total, FXIRRF)
        End If
    End Sub

    Public Sub Grava20(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        If funcionarioAtual Is Nothing OrElse itemAtual Is Nothing Then Exit Sub
        Dim negocio As New CalculoBusiness
        Total = Math.Round(Total, 2, MidpointRounding.AwayFromZero)
        If negocio.GetCalculoRescisorio(funcionarioAtual.Codigo, itemAtual.Codigo).Count > 0 Then
            result = If(Total = 0, negocio.DeleteRescisao(funcionarioAtual, itemAtual, ""), negocio.UpdateRescisao(funcionarioAtual, itemAtual, Horas, Total, FXIRRF))
        ElseIf Total <> 0 Then
            result = negocio.InsertRescisao(funcionarioAtual, itemAtual, Horas, Total, FXIRRF)
        End If
    End Sub

    ''' <summary>
    ''' Alimony: a pension item recorded for the provider is recorded with the same hours and amount
    ''' for each pensioner named on the provider's fixed entries of that item (CodigoPensao).
    ''' </summary>
    Public Sub ROTINA_PENSAO(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        If itemAtual Is Nothing OrElse Not itemAtual.ItemPensao OrElse CALCULANDOPENSAO = "S" Then Exit Sub
        CALCULANDOPENSAO = "S"
        For Each lancamento In lancamentoFixoList.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo AndAlso x.Item = itemAtual.Codigo AndAlso If(x.CodigoPensao, 0) <> 0).ToList
            Grava12(New Funcionario With {.Codigo = lancamento.CodigoPensao, .Digito = If(lancamento.DigitoPensao, 0), .Nome = lancamento.NomePencionista}, itemAtual)
        Next
        CALCULANDOPENSAO = ""
    End Sub

    ''' <summary>Maternity pay on the "calcular" screen: the maternity item (table 24 INSS, 40 RPPS) in AFPAI12_calcular.</summary>
    Public Sub InseriMaternidade_calcular(ByVal funcionarioAtual As Funcionario)
        If DiasMaternidade = 0 Then Exit Sub
        Dim sMat As Item = itemList.Where(Function(x) x.Codigo < 500 And x.CodigoTabela = If(funcionarioAtual.TipoPrevidencia = TipoPrevidencia.INSS, "24", "40")).FirstOrDefault
        If sMat Is Nothing Then Exit Sub
        Dim valorMaternidade As Decimal = New SalarioMaternidadeBusiness().GetCalcular(funcionarioAtual.Codigo).Where(Function(x) x.Item < 500).Sum(Function(x) x.Valor)
        Call New CalculoBusiness().DeleteCalcular(funcionarioAtual, sMat)
        If valorMaternidade > 0 Then result = New CalculoBusiness().InsertCalcular(funcionarioAtual, sMat, DiasMaternidade, valorMaternidade, 0)
        LicencaMaternidade = ""
    End Sub

    ''' <summary>Pre-maternity share of the item on the "calcular" screen, prorated by the pre-maternity days.</summary>
    Public Sub GravaProMaternidadeCalcular(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Dim dias As Integer = DiasProMaternidade + DiasMaternidade + TRABALHOU
        If dias > 30 Or dias = 0 Then dias = 30
        Dim valorAtual As Decimal = CDec(FormatNumber(Total / dias * DiasProMaternidade, 2))
        If New SalarioProMaternidadeBusiness().GetCalcular(funcionarioAtual.Codigo, itemAtual.Codigo).Count = 0 Then
            result = New SalarioProMaternidadeBusiness().InsertCalcular(funcionarioAtual, itemAtual, DiasProMaternidade, valorAtual)
        Else
            result = New SalarioProMaternidadeBusiness().UpdateCalcular(funcionarioAtual, itemAtual, DiasProMaternidade, valorAtual)
        End If
        Total -= valorAtual
        If Total < 0 Then Total = 0
        TotalAfastProMat = 0
    End Sub
#End Region

#Region "Bases and hours"
    ''' <summary>
    ''' The item's base: the employee's results of its base items (AFPAI50) for the run, or its
    ''' parameter formula; on the "calcular" screen the AFPAI12_calcular version.
    ''' </summary>
    Public Function BASE_DE_CALCULO(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item) As Decimal
        If gbtela = "calcular" Then
            BASE_DE_CALCULO_calcular(funcionarioAtual, itemAtual)
            Return Base
        End If
        Return RecalcularBase_De_Calculo(empresa, funcionarioAtual, itemAtual, False, itemAtual)
    End Function

    ''' <summary>An item's value recomputed for the employer base (items 27/55 with RecalcularBP): its base over 30 days times its days.</summary>
    Public Function RecalcularValorBP(ByVal funcionarioAtual As Funcionario, ByVal codigoItem As Integer, ByVal itemAtual As Item, ByVal recalcular As Boolean) As Decimal
        If itemList.Count = 0 Then itemList = New ItemBusiness().List()
        Dim calculo As Calculo = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, codigoItem, True, True, 0, 0, 0, Nothing, Nothing).FirstOrDefault
        If calculo Is Nothing Then Return 0
        If Not recalcular Then Return calculo.Valor
        Dim baseBP As Decimal = RecalcularBase_De_Calculo(New EmpresaBusiness().GetLast, funcionarioAtual, itemAtual, False, itemAtual)
        Return Math.Round(baseBP / 30 * calculo.Horas, 2)
    End Function

    ''' <summary>The hour divisor HRAS for hourly items: the employee's monthly hours (Divisor "M"), the formula value ("V") or the stated number.</summary>
    Public Sub FUN_HORAS(ByVal itemAtual As Item, ByVal funcionarioAtual As Funcionario, ByVal horasInformadas As Decimal?)
        If horasInformadas IsNot Nothing Then
            HRAS = horasInformadas
            Exit Sub
        End If
        Dim divisor As String = UCase(Trim(Convert.ToString(itemAtual.Divisor)))
        If divisor = "M" OrElse divisor = "H" Then
            HRAS = If(JORESP > 0, JORESP, If(empresa.HorasMensais, 0))
        ElseIf divisor = "D" Then
            HRAS = 30
        ElseIf divisor = "V" Then
            HRAS = Numero(itemAtual.VariavelFormula)
        Else
            HRAS = Numero(divisor)
        End If
    End Sub

    ''' <summary>The hours entered for the item in the run (HMOVTO): variable, 13th or termination entries, else the fixed entries' quantity.</summary>
    Public Sub HORAS_MOVTO(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        HMOVTO = 0
        If TipoCalc = "REC" Then
            Dim lancamento = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).FirstOrDefault
            If lancamento IsNot Nothing Then HMOVTO = lancamento.Horas
        ElseIf TipoCalc = "D" Then
            Dim lancamento = New Lancamento13Business().List(funcionarioAtual.Codigo, itemAtual.Codigo).FirstOrDefault
            If lancamento IsNot Nothing Then HMOVTO = lancamento.Horas
        End If
        If HMOVTO = 0 Then HMOVTO = lancamentoMensalList.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo AndAlso x.Item = itemAtual.Codigo).Sum(Function(x) x.Horas)
        If HMOVTO = 0 Then HMOVTO = lancamentoFixoList.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo AndAlso x.Item = itemAtual.Codigo).Sum(Function(x) If(x.Quantidade, 0))
    End Sub

    ''' <summary>The base when the item's own base is zero: its reference value, else the salary of the employee's band.</summary>
    Public Function VALORBASE(ByVal itemAtual As Item, ByVal baseAtual As Decimal, ByVal empresaAtual As Empresa, ByVal funcionarioAtual As Funcionario) As Decimal
        If baseAtual <> 0 Then Return baseAtual
        If itemAtual.ValorReferencia IsNot Nothing AndAlso itemAtual.ValorReferencia > 0 Then Return itemAtual.ValorReferencia
        Dim salario As Decimal = BuscaTabela("fxsal", funcionarioAtual, itemAtual)
        If salario = 0 Then salario = Numero(funcionarioAtual.Salario)
        Return salario
    End Function

    ''' <summary>A band value named in an item's formula: fxsal (the band in force), fxsalfuncaoini (the employee's own band), fxsalfuncaocomissao (the commission role's band), fxsalreaj (the adjusted salary).</summary>
    Public Function BuscaTabela(ByVal campo As String, ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item) As Decimal
        Dim codigo As String
        Select Case LCase(Trim(campo))
            Case "fxsalfuncaocomissao" : codigo = funcionarioAtual.FXSalFuncaoComissao
            Case "fxsalfuncaoini" : codigo = funcionarioAtual.FxsAL
            Case "fxsalreaj"
                If Numero(funcionarioAtual.ProximoSalario) > 0 Then Return Numero(funcionarioAtual.ProximoSalario)
                codigo = fxSal
            Case Else : codigo = If(String.IsNullOrEmpty(fxSal), funcionarioAtual.FxsAL, fxSal)
        End Select
        Dim faixa = faixaSalarialList.Where(Function(x) Trim(x.Codigo) = Trim(codigo)).FirstOrDefault
        If faixa Is Nothing Then Return 0
        Return Numero(faixa.Valor)
    End Function

    ''' <summary>The amount of an item already calculated for the employee in the run.</summary>
    Public Function ValorItem(ByVal codigoFuncionario As Integer, ByVal codigoItem As Integer) As Decimal
        Return CalculosDoItem(codigoFuncionario, codigoItem).Sum(Function(x) x.Valor)
    End Function

    ''' <summary>The hours of an item already calculated for the employee in the run.</summary>
    Public Function HorasItem(ByVal codigoFuncionario As Integer, ByVal codigoItem As Integer) As Decimal
        Return CalculosDoItem(codigoFuncionario, codigoItem).Sum(Function(x) x.Horas)
    End Function

    ' Numbers kept as text (bands, rates, percentages): "2793.88" as the database hands them back,
    ' or "2.793,88" as typed on the screens; empty or unreadable text is 0.
    Private Shared Function Numero(ByVal texto As Object) As Decimal
        Dim t As String = Trim(Convert.ToString(texto))
        If t.Contains(",") Then t = t.Replace(".", "").Replace(",", ".")
        Dim valor As Decimal
        If Decimal.TryParse(t, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, valor) Then Return valor
        Return 0
    End Function

    ' The run's results: 13th (AFPAI16), termination (AFPAI20), the "calcular" table or monthly (AFPAI12).
    Private Function CalculosDoItem(ByVal codigoFuncionario As Integer, ByVal codigoItem As Integer?) As List(Of Calculo)
        Dim negocio As New CalculoBusiness
        Dim lista As List(Of Calculo)
        If TipoCalc = "D" Then
            lista = negocio.GetCalculo13(codigoFuncionario, codigoItem)
        ElseIf TipoCalc = "REC" Then
            lista = negocio.GetCalculoRescisorio(codigoFuncionario, codigoItem)
        ElseIf gbtela = "calcular" Then
            lista = negocio.GetCalculoMensalCalcular(codigoFuncionario, codigoItem)
        Else
            lista = negocio.GetCalculoMensal(codigoFuncionario, codigoItem, True, True, 0, 0, 0, Nothing, Nothing)
        End If
        Return If(lista, New List(Of Calculo))
    End Function

    ''' <summary>The payroll month's days (wkDIA): the commercial month of 30 days.</summary>
    Public Sub DIAS_DO_MES()
        wkDIA = "30"
    End Sub
#End Region

#Region "Service time and additionals"
    ''' <summary>
    ''' Service time up to the end of the competence (or the dismissal) from dataInicio, or from the
    ''' admission, in ANO_TRAB/MES_TRAB/DIAS_TRAB; leaves that do not count for service time
    ''' (AdicionalTempoServico = 1) are taken off. Returns the whole years. Another screen (tipo,
    ''' its name) gets the employee's leaves read here.
    ''' </summary>
    Public Function TEMPO_SERVICO(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item, ByVal dataInicio As Date?, ByVal tipo As String) As Integer
        ANO_TRAB = 0 : MES_TRAB = 0 : DIAS_TRAB = 0
        Dim inicio As Date? = If(dataInicio, funcionarioAtual.DataAdmissao)
        If inicio Is Nothing Then Return 0
        Dim fim As Date = DateSerial([Shared].Ano, [Shared].Mes + 1, 0)
        If funcionarioAtual.DataDemissao IsNot Nothing AndAlso funcionarioAtual.DataDemissao.Value < fim Then fim = funcionarioAtual.DataDemissao.Value
        Dim afastamentos = If(String.IsNullOrEmpty(tipo), afastamentoList, New AfastamentoBusiness().List(funcionarioAtual.Codigo))
        For Each afastamento In afastamentos.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo AndAlso If(x.AdicionalTempoServico, 0) = 1 AndAlso x.Inicio <= fim)
            Dim retorno As Date = If(afastamento.Retorno IsNot Nothing AndAlso afastamento.Retorno.Value < fim, afastamento.Retorno.Value, fim)
            If retorno >= afastamento.Inicio Then fim = fim.AddDays(-((retorno - afastamento.Inicio).Days + 1))
        Next
        TempoEntre(inicio.Value, fim)
        Return ANO_TRAB
    End Function

    Private Sub TempoEntre(ByVal inicio As Date, ByVal fim As Date)
        Dim ate As Date = fim.AddDays(1)
        If ate <= inicio Then Exit Sub
        Dim meses As Integer = CInt(DateDiff(DateInterval.Month, inicio, ate))
        If inicio.AddMonths(meses) > ate Then meses -= 1
        ANO_TRAB = meses \ 12
        MES_TRAB = meses Mod 12
        DIAS_TRAB = (ate - inicio.AddMonths(meses)).Days
    End Sub

    ''' <summary>Service time for the band letter (company 43): from the admission, counting every day.</summary>
    Public Sub TEMPO_SERVICO_SALGADO(ByVal funcionarioAtual As Funcionario)
        ANO_TRAB = 0 : MES_TRAB = 0 : DIAS_TRAB = 0
        If funcionarioAtual.DataAdmissao Is Nothing Then Exit Sub
        Dim fim As Date = DateSerial([Shared].Ano, [Shared].Mes + 1, 0)
        If funcionarioAtual.DataDemissao IsNot Nothing AndAlso funcionarioAtual.DataDemissao.Value < fim Then fim = funcionarioAtual.DataDemissao.Value
        TempoEntre(funcionarioAtual.DataAdmissao.Value, fim)
    End Sub

    ''' <summary>Adds the employee's earlier service (TempoAnterior years and months) to ANO_TRAB/MES_TRAB.</summary>
    Public Sub TempoAnterior(ByVal codigoFuncionario As Integer, ByVal codigoTabela As String)
        For Each tempo In New TempoAnteriorBusiness().List(codigoFuncionario)
            ANO_TRAB += If(tempo.Ano, 0)
            MES_TRAB += If(tempo.Mes, 0)
        Next
        ANO_TRAB += MES_TRAB \ 12
        MES_TRAB = MES_TRAB Mod 12
    End Sub

    ''' <summary>Additional over the base, not compounded: QTD periods of FXPORC percent.</summary>
    Public Sub ADIC_SIMPLES(ByVal quantidade As Decimal)
        VALOR_ADICIONAL = Math.Round(Base * FXPORC * quantidade / 100, 2)
    End Sub

    ''' <summary>Additional over the base, compounded: each of the QTD periods adds FXPORC percent over the previous total.</summary>
    Public Sub ADIC_COMPOSTO(ByVal quantidade As Decimal)
        Dim valorComposto As Decimal = Base
        For i As Integer = 1 To CInt(quantidade)
            valorComposto += valorComposto * FXPORC / 100
        Next
        VALOR_ADICIONAL = Math.Round(valorComposto - Base, 2)
    End Sub

    ''' <summary>
    ''' Band progression by service time: when the employee's band names a years step (Anos) and the
    ''' service time reaches it, fxSal moves to the band that follows it (CodigoAnterior = fxSal).
    ''' </summary>
    Public Sub ADIC_VALOR_FAIXA(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item, ByVal funcaoAtual As Funcao)
        Dim faixaAtual = faixaSalarialList.Where(Function(x) Trim(x.Codigo) = Trim(fxSal)).FirstOrDefault
        If faixaAtual Is Nothing OrElse Numero(faixaAtual.Anos) <= 0 Then Exit Sub
        TEMPO_SERVICO(funcionarioAtual, itemAtual, Nothing, "")
        If ANO_TRAB < Numero(faixaAtual.Anos) Then Exit Sub
        Dim proxima = faixaSalarialList.Where(Function(x) Trim(Convert.ToString(x.CodigoAnterior)) = Trim(fxSal)).FirstOrDefault
        If proxima IsNot Nothing Then fxSal = Trim(proxima.Codigo)
    End Sub

    ' The entity-specific service-time additionals below apply the general rule of the employee's band
    ' (years step Anos and percentage Porcentagem) over the base, simple or compounded as the company
    ' sets (AdicionalSobrepoe), leaving the amount in VALOR_ADICIONAL.
    Private Sub AdicionalPelaFaixa(ByVal funcionarioAtual As Funcionario)
        Dim faixa = faixaSalarialList.Where(Function(x) Trim(x.Codigo) = Trim(If(fxSal, funcionarioAtual.FxsAL))).FirstOrDefault
        If faixa Is Nothing OrElse Numero(faixa.Anos) <= 0 Then Exit Sub
        FXPORC = Numero(faixa.Porcentagem)
        QTD = CInt(Int(ANO_TRAB / Numero(faixa.Anos)))
        If empresa.AdicionalSobrepoe = "S" Then ADIC_COMPOSTO(QTD) Else ADIC_SIMPLES(QTD)
    End Sub

    Public Sub ATS_TORRORIX(ByVal funcionarioAtual As Funcionario)
        TEMPO_SERVICO(funcionarioAtual, Nothing, Nothing, "")
        ADIC_VALOR_FAIXA(funcionarioAtual, Nothing, Nothing)
    End Sub
    Public Sub ATS_RALNOBEX(ByVal funcionarioAtual As Funcionario)
        AdicionalPelaFaixa(funcionarioAtual)
    End Sub
    Public Sub ADICIONAL_UNIAO2(ByVal funcionarioAtual As Funcionario)
        AdicionalPelaFaixa(funcionarioAtual)
    End Sub
    Public Sub ADICIONAL_JALLATEC(ByVal funcionarioAtual As Funcionario)
        AdicionalPelaFaixa(funcionarioAtual)
    End Sub
    Public Sub AdicionalPMGuarani(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        AdicionalPelaFaixa(funcionarioAtual)
    End Sub
    Public Sub AdicionalPMTorrorix(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        AdicionalPelaFaixa(funcionarioAtual)
        Horas = QTD
        Total = VALOR_ADICIONAL
        Grava12(funcionarioAtual, itemAtual)
        VALOR_ADICIONAL = 0
    End Sub
    Public Sub ADIC_VALOR_PLANALTO(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        AdicionalPelaFaixa(funcionarioAtual)
    End Sub
    ''' <summary>Where Law 191/2022 applies (lei = 1), the time frozen by the Covid law (LC 173/2020) is taken off the service time.</summary>
    Public Sub Adicional_Syvolin(ByVal lei As Integer, ByVal tempoCovid As Object, ByVal dataAdmissao As Date?)
        If lei <> 1 Then
            Dim covidInicio As New Date(2020, 5, 28), covidFim As New Date(2021, 12, 31)
            Dim fimCompetencia As Date = DateSerial([Shared].Ano, [Shared].Mes + 1, 0)
            If dataAdmissao IsNot Nothing AndAlso fimCompetencia > covidInicio Then
                Dim congelado As Integer = (If(fimCompetencia < covidFim, fimCompetencia, covidFim) - If(dataAdmissao.Value > covidInicio, dataAdmissao.Value, covidInicio)).Days + 1
                If congelado > 0 Then TempoEntre(dataAdmissao.Value, fimCompetencia.AddDays(-congelado))
            End If
        End If
    End Sub

    ''' <summary>Days of proportional vacation at termination: 30/12 per month (15 days or more count as a month) since the last vacation period began.</summary>
    Public Function RescisaoHorasFeriasProporcionais(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item) As Decimal
        If funcionarioAtual.DataAdmissao Is Nothing Then Return 0
        Dim fim As Date = If(funcionarioAtual.DataDemissao, DateSerial([Shared].Ano, [Shared].Mes + 1, 0))
        Dim inicio As Date = funcionarioAtual.DataAdmissao.Value
        While inicio.AddYears(1) <= fim
            inicio = inicio.AddYears(1)
        End While
        Dim meses As Integer = CInt(DateDiff(DateInterval.Month, inicio, fim))
        If inicio.AddMonths(meses) > fim Then meses -= 1
        If (fim - inicio.AddMonths(meses)).Days + 1 >= 15 Then meses += 1
        Return Math.Round(CDec(Math.Min(meses, 12)) * 30 / 12, 2)
    End Function
#End Region

#Region "Deductions"
    ''' <summary>
    ''' The employee's pension contribution: table 11 (INSS, 23 on the 13th) by the company's
    ''' progressive table (SMTAB/ALIQTAB), table 14 (RPPS, 20 on the 13th) at the item's percentage,
    ''' over the run's items that bear INSS or RPPS (earnings add, discounts subtract; the 13th salary's
    ''' items, tables 04/82/87, only for the 13th's tables), with other jobs' bases when the employee
    ''' has several (MultiploVinculo).
    ''' </summary>
    Public Sub CALCULA_PREVIDENCIA(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Dim rpps As Boolean = itemAtual.CodigoTabela = "14" Or itemAtual.CodigoTabela = "20"
        If rpps <> (funcionarioAtual.TipoPrevidencia = TipoPrevidencia.RPPS) Then Exit Sub
        Base = BaseIncidente(funcionarioAtual, itemAtual, Function(x) If(rpps, x.IncideRPPS, x.IncideINSS) = "S")
        PREV1 = 0
        If Convert.ToString(funcionarioAtual.MultiploVinculoPREV) = "S" Then MultiploVinculo(funcionarioAtual, itemAtual)
        If Base <= 0 Then Exit Sub
        If rpps Then
            Horas = Numero(itemAtual.Porcentagem)
            Total = Base * Horas / 100
        Else
            Dim limites() As String = {empresa.SMTAB_01, empresa.SMTAB_02, empresa.SMTAB_03, empresa.SMTAB_04}
            Dim aliquotas() As String = {empresa.ALIQTAB_01, empresa.ALIQTAB_02, empresa.ALIQTAB_03, empresa.ALIQTAB_04}
            Dim anterior As Decimal = 0
            FXINSS = 0
            For i As Integer = 0 To 3
                If Numero(limites(i)) <= anterior Then Exit For
                Dim ate As Decimal = Math.Min(Base, Numero(limites(i)))
                Total += (ate - anterior) * Numero(aliquotas(i)) / 100
                Horas = Numero(aliquotas(i))
                FXINSS = i + 1
                anterior = Numero(limites(i))
                If Base <= anterior Then Exit For
            Next
        End If
        Total = Math.Round(Total - PREV1, 2, MidpointRounding.AwayFromZero)
        If Total < 0 Then Total = 0
        Grava12(funcionarioAtual, itemAtual)
    End Sub

    ''' <summary>
    ''' Income tax (table 13, 21 on the 13th): over the run's items that bear IRRF, less the pension
    ''' contribution and DeducaoPorDependente per income-tax dependant, by the company's table
    ''' (FaixaIRRF/AliquotaIRRF/DeducaoIRRF); below MinimoIRRF nothing is withheld. The bracket goes
    ''' in the hours column (FXIRRF).
    ''' </summary>
    Public Sub CALCULA_IRRF(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Base = BaseIncidente(funcionarioAtual, itemAtual, Function(x) x.IncideIRRF = "S" AndAlso Not EhPrevidencia(x))
        Dim decimo As Boolean = itemAtual.CodigoTabela = "21"
        Dim contribuicao As Decimal = CalculosDoItem(funcionarioAtual.Codigo, Nothing).Where(Function(c) itemList.Any(Function(x) x.Codigo = c.Item AndAlso EhPrevidencia(x) AndAlso (x.CodigoTabela = "20" Or x.CodigoTabela = "23") = decimo)).Sum(Function(c) c.Valor)
        Base -= contribuicao
        Base -= New Utils().busca_dependente_qtd(funcionarioAtual.Codigo) * If(empresa.DeducaoPorDependente, 0)
        IRRFMultiploVinc = 0
        If Convert.ToString(funcionarioAtual.MultiploVinculoIRRF) = "S" Then MultiploVinculo(funcionarioAtual, itemAtual)
        FXIRRF = 0
        If Base <= 0 Then Exit Sub
        Dim faixas() As Decimal? = {empresa.FaixaIRRF01, empresa.FaixaIRRF02, empresa.FaixaIRRF03, empresa.FaixaIRRF04, empresa.FaixaIRRF05}
        Dim aliquotas() As Decimal? = {empresa.AliquotaIRRF01, empresa.AliquotaIRRF02, empresa.AliquotaIRRF03, empresa.AliquotaIRRF04, empresa.AliquotaIRRF05}
        Dim deducoes() As Decimal? = {empresa.DeducaoIRRF01, empresa.DeducaoIRRF02, empresa.DeducaoIRRF03, empresa.DeducaoIRRF04, empresa.DeducaoIRRF05}
        For i As Integer = 0 To 4
            If faixas(i) Is Nothing Then Exit For
            FXIRRF = i + 1
            Total = Base * If(aliquotas(i), 0) / 100 - If(deducoes(i), 0)
            If Base <= faixas(i) Then Exit For
        Next
        Total = Math.Round(Total - IRRFMultiploVinc, 2, MidpointRounding.AwayFromZero)
        If Total < If(empresa.MinimoIRRF, 0) OrElse Total < 0 Then Total = 0
        Horas = FXIRRF
        Grava12(funcionarioAtual, itemAtual)
    End Sub

    Private Function EhPrevidencia(ByVal itemAtual As Item) As Boolean
        Return itemAtual.CodigoTabela = "11" Or itemAtual.CodigoTabela = "14" Or itemAtual.CodigoTabela = "20" Or itemAtual.CodigoTabela = "23"
    End Function

    ' The run's results for the employee on the items that incide: earnings (< 500) add, discounts
    ' subtract. The 13th's tables (20, 21, 23) take the whole 13th-salary run, or in a termination the
    ' 13th salary's items (04, 82, 87); the monthly tables take the other items.
    Private Function BaseIncidente(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item, ByVal incide As Func(Of Item, Boolean)) As Decimal
        Dim decimo As Boolean = itemAtual.CodigoTabela = "20" Or itemAtual.CodigoTabela = "21" Or itemAtual.CodigoTabela = "23"
        Dim soma As Decimal = 0
        For Each calculo As Calculo In CalculosDoItem(funcionarioAtual.Codigo, Nothing)
            Dim itemCalculado As Item = itemList.Where(Function(x) x.Codigo = calculo.Item).FirstOrDefault
            If itemCalculado Is Nothing OrElse Not incide(itemCalculado) Then Continue For
            Dim doDecimo As Boolean = TipoCalc = "D" OrElse itemCalculado.CodigoTabela = "04" OrElse itemCalculado.CodigoTabela = "82" OrElse itemCalculado.CodigoTabela = "87"
            If doDecimo <> decimo Then Continue For
            soma += If(itemCalculado.Codigo < 500, calculo.Valor, -calculo.Valor)
        Next
        Return soma
    End Function
#End Region

End Class

''' <summary>Funcionario.Qualificacao (AFPAI09): 1 is the employee's own record (not a pensioner's).</summary>
Public Enum Qualificacao
    CodigoPessoal = 1
End Enum

''' <summary>LancamentoMensal.Monetario: whether a variable entry carries an amount.</summary>
Public Class Lancamento
    Public Enum MONETARIO
        NAO = 0
        SIM = 1
    End Enum
End Class

Public Module CompetenciaExtensions
    ''' <summary>The first day of a competence written "MM/yyyy" or "yyyyMM"; Date.MinValue when empty or unreadable.</summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function PrimeiraDataCompetencia(ByVal mesAno As String) As Date
        Dim texto As String = Trim(Convert.ToString(mesAno)).Replace("/", "")
        If texto.Length <> 6 OrElse Not IsNumeric(texto) Then Return Date.MinValue
        If CInt(Left(texto, 2)) <= 12 Then Return New Date(CInt(Right(texto, 4)), CInt(Left(texto, 2)), 1)
        Return New Date(CInt(Left(texto, 4)), CInt(Right(texto, 2)), 1)
    End Function
End Module
